/*
 * Forwards every member to the trend chart COM object through InternalCall externs, with no
 * managed logic. The chart is driven only by methods: Cls, Refresh, ExportToTextFile and three
 * print methods, with DispIds between 1610809376 and 1610809383. PrintSamples takes six optional
 * by-ref BSTR strings, so callers pass locals, and any of them may come back altered.
 * ExportToTextFile likewise takes its file name by ref. Three events, PrintEvent, UpdateSample and
 * DblClick, are connected through add and remove accessor pairs tied to the __TrendX source
 * interface.
 */
namespace AutomationToolKit
{
    /// <summary>
    /// COM coclass for the trend chart. The GUID must match the registered control, and the
    /// double-null-terminated source string names the event interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ComSourceInterfaces("AutomationToolKit.__TrendX\0\0")]
    [System.Runtime.InteropServices.Guid("32D12E7D-E214-46AC-9689-0B9F00B7C261")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class TrendXClass : AutomationToolKit._TrendX, AutomationToolKit.TrendX, AutomationToolKit.__TrendX_Event
    {
        
        // System.Void _TrendX.Cls()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809376)]
        public virtual extern void Cls();
        
        // System.Void _TrendX.ExportToTextFile(ref string TxtFileName)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809377)]
        public virtual extern void ExportToTextFile([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Out()] ref string TxtFileName);
        
        // System.Void _TrendX.PrintSamples(ref string Y1, ref string Y2, ref string Y3, ref string Y4, ref string Y5, ref string Y6)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809378)]
        public virtual extern void PrintSamples([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Optional()] ref string Y1, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Optional()] ref string Y2, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Optional()] ref string Y3, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Optional()] ref string Y4, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Optional()] ref string Y5, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.Optional()] ref string Y6);
        
        // System.Void _TrendX.PrintStart()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809381)]
        public virtual extern void PrintStart();
        
        // System.Void _TrendX.PrintStop()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809382)]
        public virtual extern void PrintStop();
        
        // System.Void _TrendX.Refresh()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809383)]
        public virtual extern void Refresh();

        /// <summary>
        /// Attaches a PrintEvent handler. The delegate type __TrendX_PrintEventEventHandler fixes
        /// the signature, so a handler method must match it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_PrintEvent(AutomationToolKit.__TrendX_PrintEventEventHandler value);
        /// <summary>
        /// Detaches a PrintEvent handler. It must be the same delegate instance that was given to
        /// add_PrintEvent, or the original stays attached.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_PrintEvent(AutomationToolKit.__TrendX_PrintEventEventHandler value);
        /// <summary>
        /// GaugeXClass also has an UpdateSample event, but its delegate type is
        /// __GaugeX_UpdateSampleEventHandler, not this one. One handler method must be wrapped in
        /// the matching delegate type for each control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_UpdateSample(AutomationToolKit.__TrendX_UpdateSampleEventHandler value);
        /// <summary>
        /// Detaches an UpdateSample handler that was added on this class. A delegate added on a
        /// gauge cannot be removed here, because the delegate types differ.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_UpdateSample(AutomationToolKit.__TrendX_UpdateSampleEventHandler value);
        /// <summary>
        /// Attaches a double-click handler. This class has DblClick but no Click event, unlike the
        /// gauge, LED and button classes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_DblClick(AutomationToolKit.__TrendX_DblClickEventHandler value);
        /// <summary>
        /// Detaches a DblClick handler. Pair every add_DblClick with this call, using the same
        /// delegate, so the chart stops calling a handler that is no longer wanted.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_DblClick(AutomationToolKit.__TrendX_DblClickEventHandler value);
    }
}
