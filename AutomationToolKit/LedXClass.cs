/*
 * Wraps an ActiveX LED control for .NET callers. Each member is an extern stub, and the COM
 * interop layer forwards the call to the native object. Colors and the font are get_/set_ pairs
 * that share a DispId, and the on and off text colors are separate properties. SetState passes a
 * string by reference, LedOn and LedOff take no arguments, and Click is the only event this class
 * exposes accessors for.
 */
namespace AutomationToolKit
{
    /// <summary>
    /// The Guid selects which registered coclass gets instantiated, and creation fails if it is not
    /// registered. ComSourceInterfaces names __LedX as the event source. ClassInterfaceType.None
    /// leaves _LedX, LedX and __LedX_Event as the only ways in.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("EE47BAAB-319B-413B-8D69-ED4A4AD03581")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("AutomationToolKit.__LedX\0\0")]
    public class LedXClass : AutomationToolKit._LedX, AutomationToolKit.LedX, AutomationToolKit.__LedX_Event
    {
        
        /// <summary>
        /// Sharing a DispId with set_BackColor is what joins the two methods into one BackColor
        /// property for late-bound callers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027077)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_BackColor();
        
        /// <summary>
        /// The color is taken by reference with In and Out, so pass a local variable, not a
        /// property or literal. The control may hand back a value through that same variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027077)]
        public virtual extern void set_BackColor([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// Returns LightColorOn as a raw unsigned OLE_COLOR. ColorTranslator.FromOle can turn it
        /// into a System.Drawing.Color when managed drawing code needs one.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027076)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_LightColorOn();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027076)]
        public virtual extern void set_LightColorOn([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// TextColorOn and TextColorOff have distinct DispIds, so the text color for each state is
        /// set through its own property, and changing one does not pass through the other's
        /// accessors.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027074)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_TextColorOn();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027074)]
        public virtual extern void set_TextColorOn([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// The getter returns the raw OLE_COLOR, just as TextColorOn does; compare the two as
        /// unsigned integers, not as converted colors, when checking whether they match.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027073)]
        [return: System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_TextColorOff();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027073)]
        public virtual extern void set_TextColorOff([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("stdole.OLE_COLOR")] [System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// The font crosses as a COM interface pointer typed as stdole.StdFont, and managed code
        /// works with it only through that interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027072)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern stdole.StdFont get_Font();

        /// <summary>
        /// Because the font is passed by reference, the caller's variable may hold a different
        /// object on return, so read it again after the call instead of relying on a reference
        /// taken earlier.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispId(1745027072)]
        public virtual extern void set_Font([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.Out()] ref stdole.StdFont p0);
        
        // System.Void _LedX.SetState(ref string X)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        public virtual extern void SetState([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Out()] ref string X);
        
        // System.Void _LedX.LedOn()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809362)]
        public virtual extern void LedOn();
        
        // System.Void _LedX.LedOff()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809363)]
        public virtual extern void LedOff();

        /// <summary>
        /// Click handlers must be __LedX_ClickEventHandler delegates. This is a distinct type from
        /// the gauge's Click delegate, even though both controls name the event Click.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Click(AutomationToolKit.__LedX_ClickEventHandler value);
        /// <summary>
        /// Removing a handler goes through this accessor with the same delegate type, so pass the
        /// same handler that was added.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Click(AutomationToolKit.__LedX_ClickEventHandler value);
    }
}
