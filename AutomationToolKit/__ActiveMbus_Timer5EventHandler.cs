/*
 * A parameterless delegate matching Timer5 on __ActiveMbus; COM does not see it.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __ActiveMbus_Timer5EventHandler();
}
