/*
 * A void delegate with an empty signature, matching Click on __Instrument; it is hidden from COM.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __Instrument_ClickEventHandler();
}
