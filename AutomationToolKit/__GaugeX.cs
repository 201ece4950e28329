/*
 * Imports a hidden COM dispinterface with two parameterless void members, UpdateSample and Click,
 * which IDispatch reaches only by DispId.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), Guid("0D17BCF1-A254-4090-93E4-2C1CAEF61687"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __GaugeX
    {
        /// <summary>
        /// UpdateSample is DispId 1 and Click is DispId 2; both numbers must match the component's
        /// type library.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UpdateSample();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void Click();
    }
}
