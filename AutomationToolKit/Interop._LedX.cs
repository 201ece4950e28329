/*
 * Declares a COM interface for an object with four color properties and a font, plus three
 * methods: SetState, LedOn and LedOff. Each property is a get_ and set_ pair that shares one
 * DispId. Every call goes through the runtime to the COM object, and the interface holds no state
 * of its own.
 */
namespace AutomationToolKit
{
    using stdole;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Declaration order sets the vtable layout that the runtime relies on, so moving a member
    /// would shift the slots and call the wrong native method.
    /// </summary>
    [ComImport, Guid("DA1C95D5-8BD7-43CE-B579-AE0EAC44FAC3"), TypeLibType((short) 0x10d0)]
    public interface _LedX
    {
        /// <summary>
        /// Each color is an OLE_COLOR carried as a uint. The matching setter takes it by reference,
        /// so callers need a variable and not a literal.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030005)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_BackColor();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030005), SpecialName]
        void set_BackColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030004), SpecialName]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_LightColorOn();
        [SpecialName, DispId(0x68030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_LightColorOn([Out, In, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x68030002), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_TextColorOn();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030002)]
        void set_TextColorOn([Out, In, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [SpecialName, DispId(0x68030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_TextColorOff();
        [SpecialName, DispId(0x68030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_TextColorOff([Out, In, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030000)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdFont get_Font();
        [DispId(0x68030000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_Font([Out, In, MarshalAs(UnmanagedType.Interface)] ref StdFont p0);
        /// <summary>
        /// SetState marshals its string as a BSTR in both directions. After the call, the caller's
        /// variable holds whatever string the COM side left in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030011)]
        void SetState([MarshalAs(UnmanagedType.BStr), In, Out] ref string X);
        [DispId(0x60030012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LedOn();
        [DispId(0x60030013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LedOff();
    }
}
