/*
 * Imports a hidden COM dispinterface whose single member, a parameterless void Click, is reached
 * through IDispatch by its DispId.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("4588ECCC-C447-4FE3-9096-AD20E707A99A"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible), ComImport]
    public interface __LedX
    {
        /// <summary>
        /// DispId 1 must stay as registered, or calls will not reach Click.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
    }
}
