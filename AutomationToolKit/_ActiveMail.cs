/*
 * Declares the hidden dual COM interface of a mail component, callable through its vtable or
 * late-bound by DispId. SendMail takes no arguments, and Add_AttachmentFile takes three strings.
 */
namespace AutomationToolKit
{
    /// <summary>
    /// All three parameters are ref BSTRs marked In and Out, so the component may write back into
    /// the caller's strings, and only ContentType is marked Optional. FNonExtensible declares that
    /// the dispatch interface gains no members at run time.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("3091DBB1-8636-42A2-AE19-A2354723ADCB")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _ActiveMail
    {
        
        // System.Void _ActiveMail.SendMail()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809360)]
        void SendMail();

        // System.Void _ActiveMail.Add_AttachmentFile(ref string AttachmentName, ref string FilePath, ref string ContentType)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809361)]
        void Add_AttachmentFile([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Out()] ref string AttachmentName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Out()] ref string FilePath, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] ref string ContentType);
    }
}
