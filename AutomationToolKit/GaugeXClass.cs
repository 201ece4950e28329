/*
 * Exposes an ActiveX gauge control to .NET as a COM wrapper: every member is an extern
 * InternalCall stub, so the COM interop layer forwards each call to the native object that the
 * class Guid identifies, and no managed code runs. Colors and the font are read and written
 * through get_/set_ method pairs that share one DispId, which makes each pair a single COM
 * property, while Value is declared as an ordinary C# property. Refresh takes no arguments. The
 * add_/remove_ pairs attach and detach handlers for the UpdateSample and Click events, which are
 * raised through the source interface.
 */
namespace AutomationToolKit
{
    /// <summary>
    /// ComImport means the type has no managed body, so creating it asks COM for the coclass with
    /// this Guid, and construction fails if the control is not registered on the machine. FControl
    /// marks the type as an ActiveX control. ClassInterfaceType.None means callers reach the
    /// members only through _GaugeX, GaugeX and the event interface, never through a generated
    /// class interface. The event source list in ComSourceInterfaces is null-separated and ends
    /// with a double null.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ComSourceInterfaces("AutomationToolKit.__GaugeX\0\0")]
    [System.Runtime.InteropServices.Guid("B27B0C80-DF1A-4304-A40B-41B05DD3396C")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class GaugeXClass : AutomationToolKit._GaugeX, AutomationToolKit.GaugeX, AutomationToolKit.__GaugeX_Event
    {
        
        /// <summary>
        /// The color travels as a raw 32-bit OLE_COLOR value in the control's own encoding. Because
        /// this getter and set_BackColor share a DispId, late-bound callers see them as one
        /// BackColor property.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027091)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_BackColor();
        
        /// <summary>
        /// The argument is passed by reference with both In and Out, so callers must supply a
        /// variable rather than a literal, and the control may write a value back into that
        /// variable during the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027091)]
        public virtual extern void set_BackColor([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// FillBackColor follows the same shape as BackColor. If the getter and setter carried
        /// different DispIds, late-bound callers would see two separate members instead of one
        /// property.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027090)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_FillBackColor();
        
        /// <summary>
        /// A ref argument cannot be a property or a readonly field, so copy the color into a local
        /// before passing it here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027090)]
        public virtual extern void set_FillBackColor([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027089)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_FillForeColor();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027089)]
        public virtual extern void set_FillForeColor([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// The minimum and maximum alert fill colors are separate properties with their own
        /// DispIds, so each must be read and set on its own.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027088)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_FillMinAlertColor();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027088)]
        public virtual extern void set_FillMinAlertColor([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027087)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_FillMaxAlertColor();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027087)]
        public virtual extern void set_FillMaxAlertColor([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// TextColor comes back as the raw OLE_COLOR value, and any conversion is left to the
        /// caller, for example through ColorTranslator.FromOle into a System.Drawing.Color.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027086)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_TextColor();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027086)]
        public virtual extern void set_TextColor([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// MarshalAs Interface makes the font cross the boundary as a COM interface pointer typed
        /// as stdole.StdFont, so the stdole interop types must be referenced to compile against
        /// this member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027085)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern stdole.StdFont get_Font();

        /// <summary>
        /// The font is passed by reference, so the caller's variable can be overwritten on return;
        /// keep using that variable instead of an earlier reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027085)]
        public virtual extern void set_Font([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.Out()] ref stdole.StdFont p0);
        
        // System.Void _GaugeX.Refresh()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809373)]
        public virtual extern void Refresh();

        /// <summary>
        /// Subscribing to and unsubscribing from UpdateSample go through this pair. The
        /// __GaugeX_UpdateSampleEventHandler delegate type fixes the signature that every handler
        /// must have.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_UpdateSample(AutomationToolKit.__GaugeX_UpdateSampleEventHandler value);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_UpdateSample(AutomationToolKit.__GaugeX_UpdateSampleEventHandler value);
        /// <summary>
        /// The Click pair takes its own delegate type, and C# will not convert an UpdateSample
        /// handler to it even if the two signatures match.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Click(AutomationToolKit.__GaugeX_ClickEventHandler value);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Click(AutomationToolKit.__GaugeX_ClickEventHandler value);

        /// <summary>
        /// Unlike the other members, Value is a string property written in C# property syntax. Its
        /// accessors are still InternalCall stubs sharing one DispId, and an assigned string goes
        /// straight to the control with no managed checks.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027092)]
        public virtual extern string Value { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
    }
}
