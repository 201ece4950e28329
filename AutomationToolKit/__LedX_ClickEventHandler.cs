/*
 * A parameterless void delegate matching Click on __LedX; COM does not see it.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __LedX_ClickEventHandler();
}
