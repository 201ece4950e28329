/*
 * A delegate with no arguments shaped like UpdateSample on __LCDPanel; it is hidden from COM.
 */
namespace AutomationToolKit
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __LCDPanel_UpdateSampleEventHandler();
}
