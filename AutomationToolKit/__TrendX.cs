/*
 * Imports a hidden COM dispinterface with three parameterless void members, PrintEvent,
 * UpdateSample and DblClick, each reached through IDispatch by DispId rather than by position.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("67FFD0C2-A735-4BC0-BB9C-DE1100687126"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), ComImport, TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    public interface __TrendX
    {
        /// <summary>
        /// The DispIds are 1 for PrintEvent, 2 for UpdateSample and 3 for DblClick; they must match
        /// the registered component, or calls go to the wrong member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void PrintEvent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void UpdateSample();
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DblClick();
    }
}
