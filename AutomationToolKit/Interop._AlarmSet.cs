/*
 * Declares a COM interface that the runtime forwards to an external object, with four methods.
 * RaiseAlarm is the only one that takes a value, a short passed by reference.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType((short) 0x10d0), Guid("B2394FA0-69C1-49E8-A9E1-F56EA94DC641")]
    public interface _AlarmSet
    {
        [DispId(0x60030014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ClearAll();
        /// <summary>
        /// Because the short is passed by reference, a C# caller must pass a variable and not a
        /// literal, and the COM side may write a new value back into it.
        /// </summary>
        [DispId(0x60030016), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RaiseAlarm(ref short xAlarmNumber);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001e)]
        void SendToPrinter();
        [DispId(0x6003001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Refresh();
    }
}
