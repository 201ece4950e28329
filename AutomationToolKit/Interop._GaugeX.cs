/*
 * Declares a COM interface for an object with six color properties, a font, a Refresh method and a
 * string Value. The runtime's COM interop layer carries every call to the object behind the
 * interface, so this side keeps no state. Colors and the font are exposed as get_ and set_ method
 * pairs; each pair shares one DispId, which is what makes the two methods one COM property.
 */
namespace AutomationToolKit
{
    using stdole;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the interface identifier the runtime uses when a COM object is cast to this
    /// type. Declaration order sets the vtable slots, so reordering or removing members would make
    /// calls land on the wrong native method.
    /// </summary>
    [ComImport, Guid("D7F01CBA-5665-4CFE-B951-0320A522DE41"), TypeLibType((short) 0x10d0)]
    public interface _GaugeX
    {
        /// <summary>
        /// The OLE_COLOR alias marks the uint as an OLE color value in the type library and not as
        /// a plain number.
        /// </summary>
        [DispId(0x68030013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_BackColor();
        /// <summary>
        /// The setter takes the new color by reference, so callers assign through a local variable.
        /// With In and Out, the callee may also change that variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x68030013)]
        void set_BackColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x68030012), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_FillBackColor();
        [DispId(0x68030012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_FillBackColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x68030011)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_FillForeColor();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030011)]
        void set_FillForeColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030010), SpecialName]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_FillMinAlertColor();
        [DispId(0x68030010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_FillMinAlertColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000f)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_FillMaxAlertColor();
        [DispId(0x6803000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        void set_FillMaxAlertColor([ComAliasName("stdole.OLE_COLOR"), In, Out] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x6803000e)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_TextColor();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x6803000e)]
        void set_TextColor([Out, In, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// The font is marshaled as a StdFont interface pointer, and the matching setter passes
        /// that pointer by reference.
        /// </summary>
        [DispId(0x6803000d), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdFont get_Font();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803000d)]
        void set_Font([Out, In, MarshalAs(UnmanagedType.Interface)] ref StdFont p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003001d)]
        void Refresh();
        /// <summary>
        /// Value is declared as an ordinary C# property, so callers use property syntax here, while
        /// the colors and font need explicit get_ and set_ calls.
        /// </summary>
        [DispId(0x68030014)]
        string Value { get; set; }
    }
}
