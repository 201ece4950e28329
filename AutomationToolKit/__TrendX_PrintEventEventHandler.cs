/*
 * A delegate with no arguments shaped like PrintEvent on __TrendX; COM does not see it.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __TrendX_PrintEventEventHandler();    
}
