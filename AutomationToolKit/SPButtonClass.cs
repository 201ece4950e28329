/*
 * Binds the picture button control to managed code: each extern member is an InternalCall that the
 * runtime forwards to the COM object, so no logic runs in C#. Font goes through explicit get_Font
 * and set_Font methods, while every other setting is a C# property. The property DispIds run
 * without gaps from 1745027084 (Text) down to 1745027072 (Picture), with 1745027074 taken by Font.
 * The picture can be assigned either through the Picture property or through let_Picture, which
 * share DispId 1745027072. Click handlers are attached and detached through the add_Click and
 * remove_Click pair.
 */
namespace AutomationToolKit
{
    /// <summary>
    /// COM coclass for the picture button. The GUID must match the registered control, and the
    /// double-null-terminated source string names the event interface used for handlers.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ComSourceInterfaces("AutomationToolKit.__SPButton\0\0")]
    [System.Runtime.InteropServices.Guid("AA8FFA5D-8205-446A-98E3-048662415F1D")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class SPButtonClass : AutomationToolKit._SPButton, AutomationToolKit.SPButton, AutomationToolKit.__SPButton_Event
    {
        
        /// <summary>
        /// Shares its DispId with set_Font, so the two form one COM property.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027074)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern stdole.StdFont get_Font();

        /// <summary>
        /// The font is passed by In/Out ref as an interface and may be replaced by the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027074)]
        public virtual extern void set_Font([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.Out()] ref stdole.StdFont p0);
        
        /// <summary>
        /// A let-style property put that takes the picture by value as an interface; the Picture
        /// property reads it back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027072)]
        public virtual extern void let_Picture([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] stdole.StdPicture p0);

        /// <summary>
        /// Attaches a Click handler through the event interface named in ComSourceInterfaces, so
        /// the runtime routes the control's Click notifications to the delegate.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Click(AutomationToolKit.__SPButton_ClickEventHandler value);
        /// <summary>
        /// Detaches a handler. Pass the same delegate instance that was given to add_Click, because
        /// a new lambda with the same body is a different delegate and leaves the first one
        /// attached.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Click(AutomationToolKit.__SPButton_ClickEventHandler value);

        /// <summary>
        /// String property, marshalled as a BSTR by default. It is a value property, unlike the ref
        /// setters on the gauge and LED classes, so a literal can be assigned directly.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027084)]
        public virtual extern string Text { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// A separate string from Text, at DispId 1745027083, one below Text, and marshalled the
        /// same way.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027083)]
        public virtual extern string ToolTipTextX { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// OLE_COLOR carried as a uint. System.Drawing.ColorTranslator.ToOle returns an int that
        /// must be cast to uint before assigning, and FromOle takes an int back. Because this is a
        /// value property, a literal works here.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027082)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint TextColorOn { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Counterpart to TextColorOn, one DispId lower, and using the same OLE_COLOR uint
        /// encoding.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027081)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint TextColorOff { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// A value property here, unlike the ref-based get_BackColor and set_BackColor pair on
        /// GaugeXClass and LedXClass, so code shared across those controls has to call them
        /// differently.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027080)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint BackColor { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Exposed as bool; the runtime converts it to and from the COM VARIANT_BOOL the interface
        /// carries.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027079)]
        public virtual extern bool Enabled { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Typed as EnumStyle and marshalled as the enum's underlying integer. An integer cast to
        /// EnumStyle that matches none of its members is not rejected by C# and still reaches the
        /// control.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027078)]
        public virtual extern AutomationToolKit.EnumStyle Style { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Uses EnumBorder2, a different enum from Style's EnumStyle, so a value of one cannot be
        /// assigned to the other without a cast.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027077)]
        public virtual extern AutomationToolKit.EnumBorder2 BorderStyle { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Read-write bool at DispId 1745027076. Each read returns what the control reports at the
        /// time of the call, since nothing is cached on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027076)]
        public virtual extern bool StateOn { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Read-write bool at DispId 1745027075; each get or set is a separate call into the
        /// control.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027075)]
        public virtual extern bool ToggleMode { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Another OLE_COLOR uint, at 1745027073, directly below the Font DispId 1745027074.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027073)]
        [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint PanelColor { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Shares DispId 1745027072 with let_Picture. Both this property's setter and let_Picture
        /// write the picture, and only this property reads it back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027072)]
        public virtual extern stdole.StdPicture Picture { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
    }
}
