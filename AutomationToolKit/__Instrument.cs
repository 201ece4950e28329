/*
 * Imports a hidden COM dispinterface with the same UpdateSample and Click members as __GaugeX, but
 * a distinct Guid identifies it.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("5874AE46-8CE6-44A5-858C-56C63B55ECAA"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), ComImport]
    public interface __Instrument
    {
        /// <summary>
        /// Callers reach these members by DispId, 1 for UpdateSample and 2 for Click, so those
        /// values must match the registered component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void UpdateSample();
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
    }
}
