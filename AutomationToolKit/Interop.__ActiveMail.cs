/*
 * Declares a COM interface whose only method, ErrorSMTP, takes no arguments and returns nothing.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, InterfaceType((short) 2), Guid("99872E39-B41C-4915-9A8F-87318F758E5E"), TypeLibType((short) 0x1090)]
    public interface __ActiveMail
    {
        /// <summary>
        /// PreserveSig keeps the native signature instead of turning a failure result into an
        /// exception.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        void ErrorSMTP();
    }
}
