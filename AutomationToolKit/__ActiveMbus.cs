/*
 * Declares an imported COM interface that is reached only through IDispatch. It has five
 * parameterless void members, and callers find each one by its fixed DispId from 1 to 5, not by
 * its position in the declaration.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid has to match the interface the COM component registers, and FNonExtensible limits
    /// dispatch to the five members listed here.
    /// </summary>
    [Guid("F95DD727-D437-44E8-BA7B-18B28AA59B0A"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport]
    public interface __ActiveMbus
    {
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Timer1();
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Timer2();
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Timer3();
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Timer4();
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Timer5();
    }
}
