/*
 * A parameterless void delegate shaped like Timer1 on __ActiveNTocol; it is hidden from COM.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __ActiveNTocol_Timer1EventHandler();
}
