/*
 * The interface binds a COM button component into .NET, with each DispId tying a member to the
 * component's own member, so changing one breaks that link. The font is reached through explicit
 * get_ and set_ methods, while most other members are ordinary properties. The picture is
 * reachable two ways that share one DispId.
 */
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
        /// <summary>
        /// get_Font and set_Font share DispId 0x68030002 and together form one property, so both
        /// must be changed together.
        /// </summary>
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
        [DispId(0x6803000c)]
        string Text { get; set; }
        [DispId(0x6803000b)]
        string ToolTipTextX { get; set; }
        [DispId(0x6803000a), ComAliasName("stdole.OLE_COLOR")]
        uint TextColorOn { get; set; }
        [DispId(0x68030009), ComAliasName("stdole.OLE_COLOR")]
        uint TextColorOff { get; set; }
        [DispId(0x68030008), ComAliasName("stdole.OLE_COLOR")]
        uint BackColor { get; set; }
        [DispId(0x68030007)]
        bool Enabled { get; set; }
        [DispId(0x68030006)]
        EnumStyle Style { get; set; }
        [DispId(0x68030005)]
        EnumBorder2 BorderStyle { get; set; }
        [DispId(0x68030004)]
        bool StateOn { get; set; }
        [DispId(0x68030003)]
        bool ToggleMode { get; set; }
        [DispId(0x68030001), ComAliasName("stdole.OLE_COLOR")]
        uint PanelColor { get; set; }
        /// <summary>
        /// Picture shares DispId 0x68030000 with let_Picture above, so the property and the
        /// by-value let_ reach the same member and their DispIds must stay equal.
        /// </summary>
        [DispId(0x68030000)]
        StdPicture Picture { get; set; }
    }
}
