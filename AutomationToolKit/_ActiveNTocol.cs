/*
 * Declares a COM interface that the runtime forwards to an external object. Its methods cover
 * opening and closing a port, reads and writes addressed by a station number and an address range,
 * single and mixed bit access, array and string transfers, and six small methods that each take
 * one number or string and return another. Most parameters are passed by reference, so callers
 * must pass variables, which the callee may update.
 */
namespace AutomationToolKit
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid identifies the interface when a COM object is cast to it. Member order fixes the
    /// vtable slots, so members must keep their positions.
    /// </summary>
    [ComImport, Guid("66C2417C-DDDD-456E-A189-CF3F666C922E"), TypeLibType((short) 0x10d0)]
    public interface _ActiveNTocol
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030025)]
        void OpenPort();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030026)]
        void ClosePort();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030027)]
        bool IsValidPort(ref short NumPortToCheck);
        /// <summary>
        /// The string goes in one way only. The result comes back through the Array reference,
        /// which is marshaled as a SAFEARRAY and can be replaced by a different array.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030028)]
        void CstrToArray([MarshalAs(UnmanagedType.BStr), In] string strResult, ref Array strArray);
        [DispId(0x60030029), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string CArrayToString(ref Array strArray);
        /// <summary>
        /// ReadData returns a BSTR string, while the next two read methods return object, marshaled
        /// from a VARIANT. Callers of those two must check or cast the runtime type of what comes
        /// back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003002a)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReadData(ref short StationNumber, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string DataType, ref short StartAddress, ref short EndAddress);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003002b)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ReadIOWord(ref short StationNumber, [MarshalAs(UnmanagedType.BStr), In, Out] ref string DataType, ref short StartWordAddress, ref short EndWordAddress);
        [DispId(0x6003002c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ReadTimerAndCount(ref short StationNumber, [MarshalAs(UnmanagedType.BStr), Out, In] ref string DataType, ref short StartAddress, ref short EndAddress);
        /// <summary>
        /// Like the reads, the write methods return a VARIANT-marshaled object. The value to write
        /// is a string passed by reference in both directions, so the caller's string may be
        /// changed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003002d)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteData(ref short StationNumber, ref short StartAddress, ref short EndAddress, [In, MarshalAs(UnmanagedType.BStr), Out] ref string StringDecValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003002e)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteWordRelay(ref short StationNumber, ref short StartWordAddress, ref short EndWordAddress, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string StringHexValue);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003002f)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object WriteTimerAndCount(ref short StationNumber, [Out, MarshalAs(UnmanagedType.BStr), In] ref string ValueType, ref short StartAddress, ref short EndAddress, [MarshalAs(UnmanagedType.BStr), Out, In] ref string StringDecValue);
        /// <summary>
        /// The bit state travels as a bool by reference, so the callee can write back into the
        /// caller's flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030030)]
        void SetOneBit(ref short StationNumber, [MarshalAs(UnmanagedType.BStr), Out, In] ref string BitType, ref short BitAddress, ref bool OnOffValue);
        /// <summary>
        /// ReadOneBit returns the bit as a BSTR string and not as a bool, so callers must interpret
        /// the text themselves.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030031)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReadOneBit(ref short StationNumber, [Out, MarshalAs(UnmanagedType.BStr), In] ref string BitType, ref short BitAddress);
        /// <summary>
        /// Both the short count and the string go in and out, and the result is a BSTR. This
        /// declaration does no checking, so any limit on the count is up to the COM object.
        /// </summary>
        [DispId(0x60030032), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ReadMixedBits(ref short StationNumber, [Out, In] ref short BitCuantityUpTo8, [Out, In, MarshalAs(UnmanagedType.BStr)] ref string strMixedBit);
        [DispId(0x60030033), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PLCInfo(ref short StationNumber);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003003f)]
        void ClearStatusText();
        /// <summary>
        /// The last six methods take plain In values and not references, so literals can be passed.
        /// CHexToDec takes a string, and the other five take numbers. CDecToHex and CDecToBin
        /// return BSTR strings, and the rest return int.
        /// </summary>
        [DispId(0x60030040), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string CDecToHex([In] short NumDec);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030041)]
        int CHexToDec([In, MarshalAs(UnmanagedType.BStr)] string NumHex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030042)]
        int CBinToDec([In] int NumBin);
        [DispId(0x60030043), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string CDecToBin([In] int NumDec);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030044)]
        int COctToDec([In] int NumOct);
        [DispId(0x60030045), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CDecToOct([In] int NumDec);
    }
}
