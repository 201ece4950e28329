/*
 * Binds four COM classes (a mail sender, two serial controllers and an alarm set) to managed types
 * whose members have no managed bodies. Each extern InternalCall member is forwarded by the
 * runtime to the COM object created from the class Guid. Each class implements its methods
 * interface, the matching coclass interface such as ActiveMail, and an event interface, so an
 * instance can be held through any of them. Events are reached through add_ and remove_ accessors
 * tied to the source interface that ComSourceInterfaces names in a null-separated,
 * double-null-terminated list. Both serial classes follow one pattern: open the port, read or
 * write by station number and address range, then close it.
 */
namespace AutomationToolKit {
    /// <summary>
    /// COM-imported mail control. Every member is implemented by the registered COM class and
    /// dispatched through the listed DispIds, so the ids must match the type library exactly.
    /// </summary>
    [System.Runtime.InteropServices.Guid("B00E79AE-2B71-46F9-AFAD-0790695C5CA2"), System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FControl), System.Runtime.InteropServices.ComSourceInterfaces("AutomationToolKit.__ActiveMail\0\0"), System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImport()]
    public class ActiveMailClass : AutomationToolKit._ActiveMail, AutomationToolKit.ActiveMail, AutomationToolKit.__ActiveMail_Event {
        /// <summary>
        /// Sends the message built up so far, including any attachments added before the call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809360), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendMail();
        /// <summary>
        /// All three strings are passed by reference in and out, so the COM side may overwrite the
        /// caller's variables. ContentType is optional and may be left out by late-bound callers.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809361), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Add_AttachmentFile([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string AttachmentName, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string FilePath, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string ContentType);

        /// <summary>
        /// This is the add accessor for the ErrorSMTP event, not a dispatch member, which is why it
        /// carries no DispId. A += on the event declared by __ActiveMail_Event arrives here with
        /// the handler delegate.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_ErrorSMTP(AutomationToolKit.__ActiveMail_ErrorSMTPEventHandler value);
        /// <summary>
        /// Pair this with add_ErrorSMTP and pass the delegate that was attached. A new delegate
        /// built over a different target or method does not compare equal, so passing one would
        /// leave the original handler in place.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_ErrorSMTP(AutomationToolKit.__ActiveMail_ErrorSMTPEventHandler value);
    }
    
    /// <summary>
    /// COM-imported serial controller class. Station numbers are 16-bit, while addresses here are
    /// 32-bit ints, unlike the short addresses used by ActiveNTocolClass.
    /// </summary>
    [System.Runtime.InteropServices.Guid("70BC59A4-2DA0-4653-BA1E-268B62A7161F"), System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FControl), System.Runtime.InteropServices.ComSourceInterfaces("AutomationToolKit.__ActiveMbus\0\0"), System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImport()]
    public class ActiveMbusClass : AutomationToolKit._ActiveMbus, AutomationToolKit.ActiveMbus, AutomationToolKit.__ActiveMbus_Event {
        /// <summary>
        /// Must succeed before any read or write call that talks to a station.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809378), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OpenPort();
        /// <summary>
        /// Counterpart to OpenPort. From OpenPort at 1610809378 through SlaveInfo at 1610809389,
        /// the ids rise by exactly one per method. A method added in this run would need an unused
        /// id, not a renumbering of its neighbours.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809379), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClosePort();
        /// <summary>
        /// The port number is passed by reference, so the COM side may change the caller's
        /// variable.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809380), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsValidPort([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short NumPortToCheck);
        /// <summary>
        /// Fills the caller's array in place from strResult. The array reference itself may be
        /// replaced on return.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809381), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void CstrToArray([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strResult, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref System.Array strArray);
        /// <summary>
        /// Works in the opposite direction to CstrToArray: an array goes in and one BSTR comes out.
        /// The array is still passed by reference with In and Out, so after the call the caller's
        /// Array variable may point at whatever the COM side left there. Keep a separate reference
        /// first if the original must survive.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809382), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string CArrayToString([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref System.Array strArray);
        /// <summary>
        /// Returns a VARIANT, so the result type depends on the COM side. Callers must test what
        /// comes back rather than assume an array or a string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809383), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ReadIOWord([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string DataType, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int StartAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int EndAddress);
        /// <summary>
        /// EndAddress is optional, so a late-bound caller may pass only a start address.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809384), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ReadData([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int StartAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional()] ref int EndAddress);
        /// <summary>
        /// Its signature is identical to ReadData's, including the optional EndAddress, with the
        /// next DispId. Swapping one call for the other still compiles, and only the returned text
        /// shows the difference. The string result can be handed to CstrToArray, whose first
        /// parameter takes a string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809385), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ReadIRegisters([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int StartAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional()] ref int EndAddress);
        /// <summary>
        /// Writes a single coil. OnOffValue is marshalled as a bool passed by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809386), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetOneBit([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int CoilAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool OnOffValue);
        /// <summary>
        /// The coil values from start to end are given as one hexadecimal string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809387), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetMultipleCoils([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int StartCoilAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int EndCoilAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string StringHexValue);
        /// <summary>
        /// Values are given as a decimal string covering StartAddress through EndAddress. The
        /// result comes back as a VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809388), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object WriteData([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int StartAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int EndAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string StringDecValue);
        /// <summary>
        /// Takes only a station number and hands a BSTR straight back. That differs from PLCInfo on
        /// ActiveNTocolClass, which returns nothing. StationNumber is in/out, so read the variable
        /// again after the call rather than assuming it kept its value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809389), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string SlaveInfo([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber);
        /// <summary>
        /// The DispIds jump here from 1610809389 to 1610809405. Ids are fixed by the type library
        /// and must not be renumbered to close the gap.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809405), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClearStatusText();
        /// <summary>
        /// Takes a short, so only values from -32768 to 32767 can be passed in.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809406), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string CDecToHex([System.Runtime.InteropServices.In()] short NumDec);
        /// <summary>
        /// Takes the hexadecimal digits as text and returns an int, so its result range is wider
        /// than the short that CDecToHex accepts. A result above 32767 cannot go back into
        /// CDecToHex without narrowing: (short)40000 wraps to -25536.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809407), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int CHexToDec([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NumHex);
        /// <summary>
        /// The binary number is passed as an int whose decimal digits are the binary digits, so 101
        /// means five. This limits the input to about ten digits.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809408), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int CBinToDec([System.Runtime.InteropServices.In()] int NumBin);
        /// <summary>
        /// Its types are the reverse of CBinToDec's: a full int goes in and a BSTR comes out.
        /// Feeding the returned text to CBinToDec through int.Parse overflows once the text passes
        /// ten digits, because int.MaxValue, 2147483647, has ten.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809409), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string CDecToBin([System.Runtime.InteropServices.In()] int NumDec);
        /// <summary>
        /// The octal value travels as an int of its digits, so 17 is read as octal 17, which is 15.
        /// The result of CDecToOct is encoded the same way.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809410), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int COctToDec([System.Runtime.InteropServices.In()] int NumOct);
        /// <summary>
        /// Returns an int, unlike CDecToHex and CDecToBin, which return strings. Leading zeros
        /// therefore cannot appear in the result, and the caller reads the returned int's decimal
        /// digits by the same rule COctToDec applies to its input.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809411), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int CDecToOct([System.Runtime.InteropServices.In()] int NumDec);

        /// <summary>
        /// Each property id lies in a range apart from the method ids. Counting down by exactly one
        /// from this id, 1745027094, to Timer5_Enabled at 1745027072 gives twenty-three properties
        /// with no gaps.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027094)]
        public virtual extern bool CRCOn { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// A read-write flag for the control as a whole. It is declared separately from the five
        /// TimerN_Enabled flags further down and shares no accessor with them.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027093)]
        public virtual extern bool Enabled { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Has only a getter, so assigning to it does not compile. As a short it can report at most
        /// 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027092)]
        public virtual extern short AddressCount { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// A get-only short. OpenPort, ClosePort, SetOneBit, SetMultipleCoils and ClearStatusText
        /// all return void, so this property and StatusText are where such calls can report back,
        /// if the COM side sets them.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027091)]
        public virtual extern short Status { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Has no setter, so managed code cannot reset it directly. ClearStatusText is the method
        /// in this class whose name targets it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027090)]
        public virtual extern string StatusText { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Holds a short port number, the same type IsValidPort takes. Checking a candidate with
        /// IsValidPort before assigning it here and calling OpenPort avoids opening a port that did
        /// not pass that check.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027089)]
        public virtual extern short SerialPort { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// A short, so values above 32767 need a cast that wraps them. For example, (short)50000
        /// becomes -15536, a negative timeout handed to the COM side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027088)]
        public virtual extern short TimeOut { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Typed as a plain short rather than an enum, so nothing on the managed side restricts the
        /// value. Any range check happens in the COM setter.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027087)]
        public virtual extern short StopBit { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Unlike the numeric serial settings around it, this one is a string. Which spellings
        /// count as valid is therefore decided entirely by the COM side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027086)]
        public virtual extern string Parity { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Another read-write short port setting. It lives on the control instance, so two
        /// instances of this class can hold different settings.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027085)]
        public virtual extern short BaudRate { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// A read-write short set next to StopBit and Parity. Like them, it is passed through
        /// unchecked by this declaration.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027084)]
        public virtual extern short BitDataLength { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// A read-write bool. Like CRCOn and Enabled, it is a flag rather than a numeric setting.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027083)]
        public virtual extern bool RTSEnabled { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        [System.Runtime.InteropServices.DispId(1745027082)]
        public virtual extern short OffSetMemory { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// First of five interval properties, Timer1 to Timer5. Each is a short, so an interval is
        /// capped at 32767 in whatever unit the COM side applies. The matching TimerN_Enabled flags
        /// and TimerN event accessors follow below.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027081)]
        public virtual extern short Timer1_Interval { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        [System.Runtime.InteropServices.DispId(1745027080)]
        public virtual extern short Timer2_Interval { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Interval properties sit at 1745027081 down to 1745027077, one id per timer in order.
        /// This one is the third.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027079)]
        public virtual extern short Timer3_Interval { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        [System.Runtime.InteropServices.DispId(1745027078)]
        public virtual extern short Timer4_Interval { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Last interval property, at 1745027077. The enabled flags continue the countdown directly
        /// from 1745027076.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027077)]
        public virtual extern short Timer5_Interval { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Matches Timer1_Interval and the add_Timer1 accessor by its number only; no attribute
        /// here links them.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027076)]
        public virtual extern bool Timer1_Enabled { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        [System.Runtime.InteropServices.DispId(1745027075)]
        public virtual extern bool Timer2_Enabled { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// A read-write bool, the third of the five enabled flags, declared in the same order as
        /// the intervals.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027074)]
        public virtual extern bool Timer3_Enabled { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        [System.Runtime.InteropServices.DispId(1745027073)]
        public virtual extern bool Timer4_Enabled { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The lowest property id in the class. A new property needs an id not already used between
        /// 1745027072 and 1745027094.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027072)]
        public virtual extern bool Timer5_Enabled { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// Each timer has its own delegate type. A __ActiveMbus_Timer1EventHandler cannot be passed
        /// to add_Timer2 even when the target method fits both; wrap the method in a new delegate
        /// of the right type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer1(AutomationToolKit.__ActiveMbus_Timer1EventHandler value);
        /// <summary>
        /// Pass the delegate that was given to add_Timer1. A handler left attached stays referenced
        /// by the subscription for as long as it is attached.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer1(AutomationToolKit.__ActiveMbus_Timer1EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer2(AutomationToolKit.__ActiveMbus_Timer2EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer2(AutomationToolKit.__ActiveMbus_Timer2EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer3(AutomationToolKit.__ActiveMbus_Timer3EventHandler value);
        /// <summary>
        /// Like every remove_ accessor here, it takes the same handler type as its add_ partner, so
        /// a mismatched pair fails at compile time rather than at run time.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer3(AutomationToolKit.__ActiveMbus_Timer3EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer4(AutomationToolKit.__ActiveMbus_Timer4EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer4(AutomationToolKit.__ActiveMbus_Timer4EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer5(AutomationToolKit.__ActiveMbus_Timer5EventHandler value);
        /// <summary>
        /// The five add/remove pairs differ only in timer number and handler type. Keep each add_
        /// matched with the remove_ of the same number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer5(AutomationToolKit.__ActiveMbus_Timer5EventHandler value);
    }
    
    /// <summary>
    /// COM-imported controller class. Unlike ActiveMbusClass, all addresses are shorts, and reads
    /// and writes take a DataType or BitType string to select the memory area.
    /// </summary>
    [System.Runtime.InteropServices.Guid("3CFC1436-22DC-4EBF-B826-20FF2CC29D66"), System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FControl), System.Runtime.InteropServices.ComSourceInterfaces("AutomationToolKit.__ActiveNTocol\0\0"), System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImport()]
    public class ActiveNTocolClass : AutomationToolKit._ActiveNTocol, AutomationToolKit.ActiveNTocol, AutomationToolKit.__ActiveNTocol_Event {
        /// <summary>
        /// Its DispIds start at 1610809381. The member names are shared with ActiveMbusClass, but
        /// the ids differ and are not interchangeable.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809381), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void OpenPort();
        /// <summary>
        /// Ids here rise by one per method from OpenPort at 1610809381 through PLCInfo at
        /// 1610809395, then jump to ClearStatusText at 1610809407.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809382), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClosePort();
        /// <summary>
        /// Returns a bool for the given short port number. Check it before OpenPort, since a false
        /// result means the number did not pass the COM side's check.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809383), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsValidPort([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short NumPortToCheck);
        /// <summary>
        /// When called with an explicit ref, the argument variable must be declared as
        /// System.Array. A string[] variable does not match a ref Array parameter, so assign it to
        /// an Array variable first and read the result back from that variable.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809384), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void CstrToArray([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strResult, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref System.Array strArray);
        /// <summary>
        /// Takes the array by reference even though it only produces a string. The same rule about
        /// the System.Array variable type from CstrToArray applies.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809385), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string CArrayToString([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref System.Array strArray);
        /// <summary>
        /// Differs from ActiveMbusClass.ReadData in shape: a DataType string sits between the
        /// station and the addresses, and both addresses are required shorts rather than ints with
        /// an optional end. Argument lists cannot be moved between the two classes unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809386), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ReadData([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string DataType, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StartAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short EndAddress);
        /// <summary>
        /// Parameters are word addresses typed as short, with a DataType string choosing the area.
        /// The VARIANT result needs a type test before it is cast.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809387), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ReadIOWord([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string DataType, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StartWordAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short EndWordAddress);
        /// <summary>
        /// The DataType string selects timers or counters. The result comes back as a VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809388), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ReadTimerAndCount([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string DataType, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StartAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short EndAddress);
        /// <summary>
        /// Has the same four-argument order as ActiveMbusClass.WriteData but with short addresses.
        /// Unlike ReadData in this class, it takes no DataType. A VARIANT comes back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809389), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object WriteData([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StartAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short EndAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string StringDecValue);
        /// <summary>
        /// Word relays from start to end are written from one hexadecimal string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809390), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object WriteWordRelay([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StartWordAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short EndWordAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string StringHexValue);
        /// <summary>
        /// ValueType is passed along with a decimal string of values covering the address range.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809391), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object WriteTimerAndCount([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string ValueType, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StartAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short EndAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string StringDecValue);
        /// <summary>
        /// Adds a BitType string that ActiveMbusClass.SetOneBit does not take, and uses a short
        /// BitAddress where that class has an int coil address. All four arguments are in/out.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809392), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetOneBit([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string BitType, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short BitAddress, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool OnOffValue);
        /// <summary>
        /// Returns the bit as a BSTR, although SetOneBit writes it from a bool. The caller must
        /// turn the text back into a value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809393), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ReadOneBit([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string BitType, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short BitAddress);
        /// <summary>
        /// The parameter name limits the bit count to at most 8. strMixedBit describes the bits to
        /// read and is passed by reference.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809394), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ReadMixedBits([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short BitCuantityUpTo8, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string strMixedBit);
        /// <summary>
        /// Returns nothing directly. Any information has to come back through the control itself,
        /// for example its status text.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809395), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void PLCInfo([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short StationNumber);
        /// <summary>
        /// Its id resumes at 1610809407 after PLCInfo's 1610809395. The conversion helpers that
        /// follow count up by one from here to CDecToOct at 1610809413.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809407), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClearStatusText();
        /// <summary>
        /// Has the same short input as the ActiveMbusClass helper: 32767 is the largest value it
        /// accepts without a cast, and (short)32768 wraps to -32768.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809408), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string CDecToHex([System.Runtime.InteropServices.In()] short NumDec);
        /// <summary>
        /// Returns an int from hexadecimal text, so its result can exceed what CDecToHex accepts.
        /// Casting that result to short keeps only the low sixteen bits.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809409), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int CHexToDec([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NumHex);
        /// <summary>
        /// Takes the same int-of-digits input as the ActiveMbusClass helper of the same name, but
        /// under this class's own DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809410), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int CBinToDec([System.Runtime.InteropServices.In()] int NumBin);
        /// <summary>
        /// A full int goes in and a BSTR comes out, mirroring CBinToDec's types as in
        /// ActiveMbusClass.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809411), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string CDecToBin([System.Runtime.InteropServices.In()] int NumDec);
        /// <summary>
        /// Octal digits are packed into an int as in ActiveMbusClass. A digit 8 or 9 in that int
        /// has no octal meaning, and this declaration does not define how the COM side treats one.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809412), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int COctToDec([System.Runtime.InteropServices.In()] int NumOct);
        /// <summary>
        /// The highest method id in this class, 1610809413. Its int result uses the same digit
        /// encoding as COctToDec's input.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809413), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int CDecToOct([System.Runtime.InteropServices.In()] int NumDec);

        /// <summary>
        /// Provides the same five-timer event set as ActiveMbusClass but with this class's own
        /// handler types. A delegate built as __ActiveMbus_Timer1EventHandler cannot be passed here
        /// without wrapping it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer1(AutomationToolKit.__ActiveNTocol_Timer1EventHandler value);
        /// <summary>
        /// Pass the same __ActiveNTocol_Timer1EventHandler instance that add_Timer1 received.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer1(AutomationToolKit.__ActiveNTocol_Timer1EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer2(AutomationToolKit.__ActiveNTocol_Timer2EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer2(AutomationToolKit.__ActiveNTocol_Timer2EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer3(AutomationToolKit.__ActiveNTocol_Timer3EventHandler value);
        /// <summary>
        /// Like the other accessors in this class, it takes the handler type of its own timer
        /// number.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer3(AutomationToolKit.__ActiveNTocol_Timer3EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer4(AutomationToolKit.__ActiveNTocol_Timer4EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer4(AutomationToolKit.__ActiveNTocol_Timer4EventHandler value);
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void add_Timer5(AutomationToolKit.__ActiveNTocol_Timer5EventHandler value);
        /// <summary>
        /// The last of the five remove_ accessors. Detach through it when the matching add_Timer5
        /// handler is no longer wanted.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void remove_Timer5(AutomationToolKit.__ActiveNTocol_Timer5EventHandler value);
    }
    
    /// <summary>
    /// COM-imported alarm control. The DispIds are not consecutive, so each one must be kept
    /// exactly as declared.
    /// </summary>
    [System.Runtime.InteropServices.Guid("7E6F38A3-3AE0-48FB-84AE-D9813055BF12"), System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FControl), System.Runtime.InteropServices.ComSourceInterfaces("AutomationToolKit.__AlarmSet\0\0"), System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImport()]
    public class AlarmSetClass : AutomationToolKit._AlarmSet, AutomationToolKit.AlarmSet, AutomationToolKit.__AlarmSet_Event {
        /// <summary>
        /// Takes no arguments and returns nothing, so what it clears is decided entirely by the COM
        /// side. Its id, 1610809364, is two below RaiseAlarm's.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809364), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClearAll();
        /// <summary>
        /// The alarm number is a short passed by reference, so the COM side may rewrite the
        /// caller's variable.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809366), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void RaiseAlarm([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short xAlarmNumber);
        /// <summary>
        /// Returns nothing, so a failing COM call can only show up as an exception thrown from this
        /// call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809374), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SendToPrinter();
        /// <summary>
        /// Id 1610809375, one above SendToPrinter's. Like ClearAll and SendToPrinter, it takes no
        /// arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809375), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Refresh();
    }
}
