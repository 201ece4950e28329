/*
 * Imports a hidden dispatch-only COM interface with two parameterless void members, UpdateSample
 * and Click, under its own Guid.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), ComImport, Guid("A064694B-BDA7-4BFA-B7DA-7B7B404C4215"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __LCDPanel
    {
        /// <summary>
        /// DispId 1 selects UpdateSample and DispId 2 selects Click; IDispatch uses these numbers,
        /// not the member order.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UpdateSample();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void Click();
    }
}
