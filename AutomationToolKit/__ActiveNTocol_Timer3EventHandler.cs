/*
 * A void delegate with an empty signature, matching Timer3 on __ActiveNTocol.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __ActiveNTocol_Timer3EventHandler();
}
