/*
 * A parameterless void delegate matching DblClick on __TrendX; ComVisible(false) hides it.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __TrendX_DblClickEventHandler();    
}
