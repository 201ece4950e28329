/*
 * Declares the managed view of a Modbus component driven through serial settings. Methods open and
 * close the port, read and write registers and coils by station number and address range, and
 * offer number-base helpers such as CDecToHex. Properties hold the line settings, CRC, status and
 * five timers. Reads come back as BSTR text or as VARIANT objects, and CstrToArray and
 * CArrayToString convert between such a string and a System.Array. Properties use DispIds
 * 1745027094 down to 1745027072 without gaps, and methods use 1610809378 to 1610809411, so a
 * DispId alone tells a property from a method.
 */
namespace AutomationToolKit
{
    /// <summary>
    /// Hidden dual interface for the Modbus component. It is non-extensible, and method order and
    /// DispIds must match the component, because vtable callers bind by slot. Almost every argument
    /// is passed by In/Out ref, so the component may write back into station numbers, addresses and
    /// strings. Pass locals rather than values you need unchanged.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("99403A4B-5F3E-4C4F-9CFE-19C1430095E7")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _ActiveMbus
    {
        
        // System.Void _ActiveMbus.OpenPort()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809378)]
        void OpenPort();
        
        // System.Void _ActiveMbus.ClosePort()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809379)]
        void ClosePort();
        
        // System.Boolean _ActiveMbus.IsValidPort(ref System.Int16 NumPortToCheck)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809380)]
        bool IsValidPort([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short NumPortToCheck);
        
        // System.Void _ActiveMbus.CstrToArray(string strResult, ref System.Array strArray)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809381)]
        void CstrToArray([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strResult, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref System.Array strArray);
        
        // System.String _ActiveMbus.CArrayToString(ref System.Array strArray)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809382)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string CArrayToString([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref System.Array strArray);
        
        /// <summary>
        /// Returns a VARIANT, marshalled as Struct, which arrives as object. The caller must check
        /// the runtime type before casting. DataType is a BSTR passed by ref, so it too may come
        /// back changed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809383)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object ReadIOWord([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string DataType, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int StartAddress, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int EndAddress);
        
        // System.String _ActiveMbus.ReadData(ref System.Int16 StationNumber, ref System.Int32 StartAddress, ref System.Int32 EndAddress)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809384)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ReadData([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int StartAddress, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] ref int EndAddress);
        
        // System.String _ActiveMbus.ReadIRegisters(ref System.Int16 StationNumber, ref System.Int32 StartAddress, ref System.Int32 EndAddress)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809385)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ReadIRegisters([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int StartAddress, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] ref int EndAddress);
        
        // System.Void _ActiveMbus.SetOneBit(ref System.Int16 StationNumber, ref System.Int32 CoilAddress, ref bool OnOffValue)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809386)]
        void SetOneBit([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int CoilAddress, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool OnOffValue);
        
        // System.Void _ActiveMbus.SetMultipleCoils(ref System.Int16 StationNumber, ref System.Int32 StartCoilAddress, ref System.Int32 EndCoilAddress, ref string StringHexValue)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809387)]
        void SetMultipleCoils([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int StartCoilAddress, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int EndCoilAddress, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string StringHexValue);
        
        // System.Object _ActiveMbus.WriteData(ref System.Int16 StationNumber, ref System.Int32 StartAddress, ref System.Int32 EndAddress, ref string StringDecValue)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809388)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object WriteData([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int StartAddress, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int EndAddress, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string StringDecValue);
        
        // System.String _ActiveMbus.SlaveInfo(ref System.Int16 StationNumber)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809389)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string SlaveInfo([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short StationNumber);
        
        // System.Void _ActiveMbus.ClearStatusText()
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809405)]
        void ClearStatusText();
        
        // System.String _ActiveMbus.CDecToHex(System.Int16 NumDec)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809406)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string CDecToHex([System.Runtime.InteropServices.In()] short NumDec);
        
        // System.Int32 _ActiveMbus.CHexToDec(string NumHex)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809407)]
        int CHexToDec([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NumHex);
        
        /// <summary>
        /// Both the input and the result are 32-bit ints, so no string is involved, unlike
        /// CDecToBin, which returns a string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809408)]
        int CBinToDec([System.Runtime.InteropServices.In()] int NumBin);
        
        // System.String _ActiveMbus.CDecToBin(System.Int32 NumDec)
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809409)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string CDecToBin([System.Runtime.InteropServices.In()] int NumDec);
        
        /// <summary>
        /// Takes and returns an int. Any formatting of the octal value is up to the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809410)]
        int COctToDec([System.Runtime.InteropServices.In()] int NumOct);
        
        /// <summary>
        /// Returns an int rather than a string, unlike CDecToHex and CDecToBin. The result must be
        /// read as a number, not as text.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809411)]
        int CDecToOct([System.Runtime.InteropServices.In()] int NumDec);

        /// <summary>
        /// Read-write bool at the top of the property DispId run (1745027094), marshalled as
        /// VARIANT_BOOL. Like every property here, its getter and setter each take their own vtable
        /// slot, so adding or dropping an accessor shifts every later member.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027094)]
        bool CRCOn { get; set; }

        /// <summary>
        /// Component-level Enabled flag, one DispId below CRCOn. It is a bool read and written
        /// through separate accessor calls.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027093)]
        bool Enabled { get; set; }

        /// <summary>
        /// Read-only 16-bit count. With no setter, assigning to it does not compile, so only the
        /// component sets it. A short covers -32768 to 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027092)]
        short AddressCount { get; }

        /// <summary>
        /// Read-only short status code. Its values are defined by the component, and nothing in
        /// this interface maps them to meanings.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027091)]
        short Status { get; }

        /// <summary>
        /// Read-only string marshalled as BSTR. Because it is get-only, managed code cannot assign
        /// it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027090)]
        string StatusText { get; }

        /// <summary>
        /// A short, the same type that IsValidPort takes by ref, so a candidate number can be
        /// checked with IsValidPort before it is assigned here. Pass IsValidPort a copy, since it
        /// may write back into its argument.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027089)]
        short SerialPort { get; set; }

        /// <summary>
        /// Read-write short. This interface does not fix its unit, and it cannot hold values above
        /// 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027088)]
        short TimeOut { get; set; }

        /// <summary>
        /// Read-write short for the stop-bit setting, one of the line parameters alongside
        /// BaudRate, Parity and BitDataLength.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027087)]
        short StopBit { get; set; }

        /// <summary>
        /// The only line setting typed as a string. Nothing here restricts which strings are
        /// accepted, so any check happens inside the component.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027086)]
        string Parity { get; set; }

        /// <summary>
        /// Held as a short like the other numeric line settings. A property setter passes by value,
        /// not by ref, so assigning it leaves the caller's variable unchanged, unlike the method
        /// arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027085)]
        short BaudRate { get; set; }

        /// <summary>
        /// Read-write short line setting, set alongside StopBit and Parity.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027084)]
        short BitDataLength { get; set; }

        /// <summary>
        /// Read-write bool that crosses as VARIANT_BOOL, like CRCOn and Enabled.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027083)]
        bool RTSEnabled { get; set; }

        /// <summary>
        /// Read-write short, while the address arguments of ReadData, WriteData and the coil
        /// methods are 32-bit ints. This value is limited to -32768..32767 even though those
        /// addresses are not.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027082)]
        short OffSetMemory { get; set; }

        /// <summary>
        /// Each timer's interval and enable flag sit five DispIds apart: TimerN_Interval is
        /// 1745027082 minus N, and TimerN_Enabled is 1745027077 minus N. For N=3 that gives
        /// 1745027079 and 1745027074, matching Timer3's two declarations below.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027081)]
        short Timer1_Interval { get; set; }

        /// <summary>
        /// Same short interval as Timer1, one DispId lower (1745027080). Its enable flag is
        /// Timer2_Enabled at 1745027075.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027080)]
        short Timer2_Interval { get; set; }

        /// <summary>
        /// Interval for Timer3 at 1745027079. As a short it tops out at 32767, whatever unit the
        /// component applies.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027079)]
        short Timer3_Interval { get; set; }

        /// <summary>
        /// Timer4's interval at 1745027078, paired with Timer4_Enabled at 1745027073.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027078)]
        short Timer4_Interval { get; set; }

        /// <summary>
        /// Last interval, at 1745027077. The five enable flags follow it in the same
        /// Timer1-to-Timer5 order.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027077)]
        short Timer5_Interval { get; set; }

        /// <summary>
        /// First of the five enable flags, at 1745027076. The interface ties no flag to another
        /// flag or to an interval value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027076)]
        bool Timer1_Enabled { get; set; }

        /// <summary>
        /// Enable flag for Timer2, paired with Timer2_Interval at 1745027080.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027075)]
        bool Timer2_Enabled { get; set; }

        /// <summary>
        /// Enable flag for Timer3 at 1745027074, the worked pair shown at Timer1_Interval.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027074)]
        bool Timer3_Enabled { get; set; }

        /// <summary>
        /// Enable flag for Timer4 at 1745027073, five below Timer4_Interval.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027073)]
        bool Timer4_Enabled { get; set; }

        /// <summary>
        /// Enable flag for Timer5 at 1745027072, the lowest DispId in the interface. It is the last
        /// declared member, so its setter holds the interface's final vtable slot.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027072)]
        bool Timer5_Enabled { get; set; }
    }
}
