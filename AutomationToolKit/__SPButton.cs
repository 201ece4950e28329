/*
 * Imports a hidden COM dispinterface that exposes one parameterless void Click member, reached
 * through IDispatch by its DispId.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("F9009FCE-28C4-482B-9997-B87E0BEC600F"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), ComImport]
    public interface __SPButton
    {
        /// <summary>
        /// Click is found by DispId 1, which must match the component's type library.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
    }
}
