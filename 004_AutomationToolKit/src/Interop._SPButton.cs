namespace AutomationToolKit
{
    using stdole;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Button interface; DispIds must match the registered component.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10d0), Guid("45A04AE1-53B7-4A9C-9779-4D69A6E24C3F")]
    public interface _SPButton
    {
        [SpecialName, DispId(0x68030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdFont get_Font();
        [DispId(0x68030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_Font([In, Out, MarshalAs(UnmanagedType.Interface)] ref StdFont p0);
        /// <summary>
        /// let_ is a by-value property put, unlike the by-ref set_ of the font, so the picture is
        /// passed directly.
        /// </summary>
        [DispId(0x68030000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void let_Picture([MarshalAs(UnmanagedType.Interface), In] StdPicture p0);
    }
}
