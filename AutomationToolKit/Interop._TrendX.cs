/*
 * Declares a COM interface with six methods that the runtime dispatches to an external object. Two
 * of them take strings by reference as BSTRs, and the other four take no arguments.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType((short) 0x10d0), Guid("38142746-23D5-4AB7-B7F2-E1FD9FE175E7")]
    public interface _TrendX
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030020)]
        void Cls();
        /// <summary>
        /// The file name is passed by reference in both directions, so the callee can overwrite the
        /// caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030021)]
        void ExportToTextFile([MarshalAs(UnmanagedType.BStr), Out, In] ref string TxtFileName);
        /// <summary>
        /// All six strings are marked Optional and are passed by reference in both directions, so
        /// any string supplied may come back changed after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030022)]
        void PrintSamples([MarshalAs(UnmanagedType.BStr), Optional, In, Out] ref string Y1, [MarshalAs(UnmanagedType.BStr), Optional, In, Out] ref string Y2, [Optional, MarshalAs(UnmanagedType.BStr), Out, In] ref string Y3, [MarshalAs(UnmanagedType.BStr), In, Out, Optional] ref string Y4, [Out, MarshalAs(UnmanagedType.BStr), Optional, In] ref string Y5, [Optional, In, MarshalAs(UnmanagedType.BStr), Out] ref string Y6);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030025)]
        void PrintStart();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030026)]
        void PrintStop();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030027)]
        void Refresh();
    }
}
