/*
 * A parameterless void delegate shaped like Timer1 on __ActiveMbus; ComVisible(false) hides it
 * from COM.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __ActiveMbus_Timer1EventHandler();
}
