/*
 * Hosts a COM ActiveX control inside Windows Forms and exposes its methods, properties and timer
 * events as .NET members. AxHost creates the control from the class id, then calls
 * AttachInterfaces, which stores the control's _ActiveMbus interface in ocx, and CreateSink, which
 * connects a multicaster to the control's __ActiveMbus event interface. Every public method and
 * property checks ocx first and then forwards to the control; the two-argument ReadData and
 * ReadIRegisters go through reflection instead. Timer events reach subscribers through the
 * internal RaiseOnTimer methods, which the multicaster can call because it is given this instance.
 */
namespace AxAutomationToolKit
{
    using AutomationToolKit;
    using System;
    using System.ComponentModel;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// The class id in ClsidAttribute and the string passed to the base constructor must name the
    /// same COM class, since AxHost creates the control from it. DefaultEvent makes Timer1 the
    /// event the designer wires up when the control is double-clicked.
    /// </summary>
    [AxHost.ClsidAttribute("{70bc59a4-2da0-4653-ba1e-268b62a7161f}"), DefaultEvent("Timer1"), DesignTimeVisible(true)]
    public class AxActiveMbus : AxHost
    {
        /// <summary>
        /// Typed interface of the live control. It stays null until AttachInterfaces succeeds, and
        /// every member checks it before use.
        /// </summary>
        private _ActiveMbus ocx;
        /// <summary>
        /// Receives the control's outgoing event calls. It is kept in a field so it stays
        /// referenced for as long as the connection point holds it.
        /// </summary>
        private AxActiveMbusEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection-point registration made in CreateSink, which DetachSink uses to disconnect.
        /// It stays null if CreateSink failed before assigning it.
        /// </summary>
        private ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegates for the Timer1 to Timer5 events. Each is null while it has no
        /// subscribers, and the RaiseOnTimer methods test for that before invoking.
        /// </summary>
        private EventHandler timer1;
        private EventHandler timer2;
        private EventHandler timer3;
        private EventHandler timer4;
        private EventHandler timer5;

        /// <summary>
        /// Only hands the class id to AxHost; the ActiveX control itself is created later, not in
        /// this constructor. Until then ocx is null and every member throws.
        /// </summary>
        public AxActiveMbus() : base("70bc59a4-2da0-4653-ba1e-268b62a7161f")
        {
        }

        /// <summary>
        /// Hands the string and the array to the control. The array is passed by reference, so
        /// after the call strArray may refer to an array the control supplied rather than the one
        /// passed in.
        /// </summary>
        public virtual void CstrToArray(string strResult, ref Array strArray)
        {
            // Same guard as in every member: with no attached control the call fails with
            // InvalidActiveXStateException, naming the member and whether it was a method call, a
            // property get or a property set, instead of a NullReferenceException.
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CstrToArray", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CstrToArray(strResult, ref strArray);
        }

        /// <summary>
        /// The number conversions (CBinToDec, CDecToBin, CDecToOct, CDecToHex, CHexToDec,
        /// COctToDec) are computed entirely by the control. This wrapper adds only the
        /// attached-state check, so any range limits or handling of invalid input come from the
        /// control.
        /// </summary>
        public virtual int CBinToDec(int numBin)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CBinToDec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CBinToDec(numBin);
        }

        public virtual string CArrayToString(ref Array strArray)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CArrayToString", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CArrayToString(ref strArray);
        }

        public virtual string CDecToBin(int numDec)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CDecToBin", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CDecToBin(numDec);
        }

        public virtual int CDecToOct(int numDec)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CDecToOct", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CDecToOct(numDec);
        }

        /// <summary>
        /// Takes a short, unlike the other conversions, so callers must narrow an int first. Values
        /// outside -32768 to 32767 cannot be passed.
        /// </summary>
        public virtual string CDecToHex(short numDec)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CDecToHex", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CDecToHex(numDec);
        }

        public virtual int CHexToDec(string numHex)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CHexToDec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CHexToDec(numHex);
        }

        /// <summary>
        /// Acts on the control's own status text, the same text the read-only StatusText property
        /// returns.
        /// </summary>
        public virtual void ClearStatusText()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ClearStatusText", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearStatusText();
        }

        public virtual int COctToDec(int numOct)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("COctToDec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.COctToDec(numOct);
        }

        /// <summary>
        /// ClosePort and OpenPort only forward to the control. The wrapper imposes no order between
        /// them or relative to the property setters, so any required sequence is the control's
        /// rule.
        /// </summary>
        public virtual void ClosePort()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ClosePort", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClosePort();
        }

        /// <summary>
        /// Called by AxHost once the control exists. It creates the multicaster, then registers it
        /// with the control's connection point for the __ActiveMbus source interface. Any failure
        /// is swallowed, which leaves the control usable but means its Timer events are never
        /// raised.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is created first because the cookie needs it as the sink object.
                this.eventMulticaster = new AxActiveMbusEventMulticaster(this);
                // Needs the control object that AttachInterfaces stored in ocx. If ocx is still
                // null here, the registration fails and the catch below absorbs it.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(__ActiveMbus));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Undoes CreateSink when AxHost releases the control. If CreateSink failed and cookie is
        /// null, the resulting exception is caught, so teardown continues.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // Releases the registration made in CreateSink. After this, the control's events
                // no longer reach the multicaster.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Called by AxHost after the control is created. GetOcx returns the underlying COM object,
        /// and the cast obtains its _ActiveMbus interface. If the cast throws, the exception is
        /// swallowed and ocx stays null, so every later member throws InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (_ActiveMbus) this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// The port number is passed by reference as the control's interface declares, so the
        /// control may write a value back into the caller's variable.
        /// </summary>
        public virtual bool IsValidPort(ref short numPortToCheck)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("IsValidPort", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.IsValidPort(ref numPortToCheck);
        }

        /// <summary>
        /// Forwards to the control with no check of the current port settings. Whether the call
        /// succeeds is decided by the control.
        /// </summary>
        public virtual void OpenPort()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("OpenPort", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.OpenPort();
        }

        /// <summary>
        /// Returns object because the control hands back a COM variant, which the caller must cast
        /// to whatever the control actually puts there. All four arguments are passed by reference
        /// and may be changed by the call.
        /// </summary>
        public virtual object ReadIOWord(ref short stationNumber, ref string dataType, ref int startAddress, ref int endAddress)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ReadIOWord", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReadIOWord(ref stationNumber, ref dataType, ref startAddress, ref endAddress);
        }

        /// <summary>
        /// Overload without an end address. It cannot call ocx.ReadData directly with two
        /// arguments, so it invokes the interface's ReadData method through reflection with an
        /// explicit third argument.
        /// </summary>
        public virtual string ReadData(ref short stationNumber, ref int startAddress)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ReadData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The third slot is the end address, supplied as a boxed int 0 because reflection
            // needs a value for every parameter. For example, stationNumber 1 and startAddress 100
            // give args {1, 100, 0}.
            object[] args = new object[] { stationNumber, startAddress, 0 };
            // Looks the method up on the interface type, so Invoke dispatches through the
            // _ActiveMbus interface of the COM object.
            MethodInfo method = typeof(_ActiveMbus).GetMethod("ReadData");
            // MethodInfo.Invoke writes ref parameter results back into args. It also wraps any
            // exception from the control in TargetInvocationException, unlike the direct-call
            // overload below.
            string str = (string)method.Invoke(this.ocx, args);
            // Copies the written-back station and start address to the caller's ref variables. The
            // unboxing casts need the exact types short and int, and whatever lands in args[2] is
            // discarded.
            stationNumber = (short) args[0];
            startAddress = (int) args[1];
            return str;
        }

        /// <summary>
        /// The three-argument form calls the control directly. All arguments are passed by
        /// reference and may be updated by the control.
        /// </summary>
        public virtual string ReadData(ref short stationNumber, ref int startAddress, ref int endAddress)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ReadData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReadData(ref stationNumber, ref startAddress, ref endAddress);
        }

        /// <summary>
        /// Same reflection path as the two-argument ReadData: the end address is fixed at 0, the
        /// ref results are copied back from args, and the third result is dropped.
        /// </summary>
        public virtual string ReadIRegisters(ref short stationNumber, ref int startAddress)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ReadIRegisters", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Same argument layout as in ReadData, for example {1, 100, 0} for station 1 and start
            // address 100.
            object[] args = new object[] { stationNumber, startAddress, 0 };
            MethodInfo method = typeof(_ActiveMbus).GetMethod("ReadIRegisters");
            string str = (string)method.Invoke(this.ocx, args);
            stationNumber = (short) args[0];
            startAddress = (int) args[1];
            return str;
        }

        public virtual string ReadIRegisters(ref short stationNumber, ref int startAddress, ref int endAddress)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ReadIRegisters", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ReadIRegisters(ref stationNumber, ref startAddress, ref endAddress);
        }

        /// <summary>
        /// Forwards the station, coil address and on/off value, all by reference because the
        /// control's interface declares them so.
        /// </summary>
        public virtual void SetOneBit(ref short stationNumber, ref int coilAddress, ref bool onOffValue)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetOneBit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetOneBit(ref stationNumber, ref coilAddress, ref onOffValue);
        }

        /// <summary>
        /// The coil values arrive as a single string rather than a bool array. Its format is
        /// defined by the control, which receives it unchanged.
        /// </summary>
        public virtual void SetMultipleCoils(ref short stationNumber, ref int startCoilAddress, ref int endCoilAddress, ref string stringHexValue)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetMultipleCoils", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetMultipleCoils(ref stationNumber, ref startCoilAddress, ref endCoilAddress, ref stringHexValue);
        }

        /// <summary>
        /// Values go in as one string and the result comes back as object, a COM variant, so
        /// callers must cast it to what the control returns.
        /// </summary>
        public virtual object WriteData(ref short stationNumber, ref int startAddress, ref int endAddress, ref string stringDecValue)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("WriteData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.WriteData(ref stationNumber, ref startAddress, ref endAddress, ref stringDecValue);
        }

        /// <summary>
        /// Returns whatever text the control reports for the given station, and the station number
        /// may be written back.
        /// </summary>
        public virtual string SlaveInfo(ref short stationNumber)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SlaveInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SlaveInfo(ref stationNumber);
        }

        /// <summary>
        /// Internal entry point for raising Timer1. The multicaster created in CreateSink receives
        /// this instance and can call it. It forwards sender and arguments unchanged and does
        /// nothing when there are no subscribers.
        /// </summary>
        internal void RaiseOnTimer1(object sender, EventArgs e)
        {
            if (this.timer1 != null)
            {
                // Runs each subscribed handler in order on the calling thread. An exception from
                // one handler stops the rest and propagates to the caller.
                this.timer1(sender, e);
            }
        }

        internal void RaiseOnTimer2(object sender, EventArgs e)
        {
            if (this.timer2 != null)
            {
                this.timer2(sender, e);
            }
        }

        internal void RaiseOnTimer3(object sender, EventArgs e)
        {
            if (this.timer3 != null)
            {
                this.timer3(sender, e);
            }
        }

        internal void RaiseOnTimer4(object sender, EventArgs e)
        {
            if (this.timer4 != null)
            {
                this.timer4(sender, e);
            }
        }

        internal void RaiseOnTimer5(object sender, EventArgs e)
        {
            if (this.timer5 != null)
            {
                this.timer5(sender, e);
            }
        }

        /// <summary>
        /// Every property forwards to the control through ocx, and DispId gives its dispatch id on
        /// the control. Hidden keeps the designer from writing the value into generated code, so
        /// values must be set from code at run time, after the control is attached.
        /// </summary>
        [DispId(0x68030016), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CRCOn
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CRCOn", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CRCOn;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CRCOn", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CRCOn = value;
            }
        }

        /// <summary>
        /// Named CtlEnabled rather than Enabled because AxHost already has the inherited
        /// Control.Enabled property. This property reaches the control's own Enabled.
        /// </summary>
        [DispId(0x68030015), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CtlEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Enabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CtlEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Enabled = value;
            }
        }

        /// <summary>
        /// AddressCount, Status and StatusText have only getters here, so their values change only
        /// through the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030014)]
        public virtual short AddressCount
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AddressCount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AddressCount;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030013)]
        public virtual short Status
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Status", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Status;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030012)]
        public virtual string StatusText
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StatusText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StatusText;
            }
        }

        /// <summary>
        /// SerialPort and the settings below are held by the control. The setters forward values
        /// without any range check, so the control alone accepts or rejects them.
        /// </summary>
        [DispId(0x68030011), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short SerialPort
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SerialPort", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SerialPort;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SerialPort", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SerialPort = value;
            }
        }

        [DispId(0x68030010), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short TimeOut
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TimeOut", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TimeOut;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TimeOut", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TimeOut = value;
            }
        }

        [DispId(0x6803000f), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short StopBit
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StopBit", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StopBit;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StopBit", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StopBit = value;
            }
        }

        /// <summary>
        /// Parity is passed as a string, and the values it accepts are defined by the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x6803000e)]
        public virtual string Parity
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Parity", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Parity;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Parity", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Parity = value;
            }
        }

        /// <summary>
        /// BaudRate is a short, so only values up to 32767 can be expressed through this property.
        /// </summary>
        [DispId(0x6803000d), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short BaudRate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BaudRate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BaudRate;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BaudRate", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BaudRate = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x6803000c)]
        public virtual short BitDataLength
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BitDataLength", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BitDataLength;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BitDataLength", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BitDataLength = value;
            }
        }

        [DispId(0x6803000b), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RTSEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RTSEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RTSEnabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RTSEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RTSEnabled = value;
            }
        }

        /// <summary>
        /// Forwards a short, so the value is limited to -32768 to 32767.
        /// </summary>
        [DispId(0x6803000a), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short OffSetMemory
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OffSetMemory", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OffSetMemory;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OffSetMemory", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OffSetMemory = value;
            }
        }

        /// <summary>
        /// Each of the five timers has an interval and an enabled flag held by the control. Because
        /// the interval is a short, it is capped at 32767 in whatever units the control uses.
        /// </summary>
        [DispId(0x68030009), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Timer1_Interval
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer1_Interval", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer1_Interval;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer1_Interval", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer1_Interval = value;
            }
        }

        [DispId(0x68030008), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Timer2_Interval
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer2_Interval", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer2_Interval;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer2_Interval", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer2_Interval = value;
            }
        }

        [DispId(0x68030007), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Timer3_Interval
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer3_Interval", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer3_Interval;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer3_Interval", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer3_Interval = value;
            }
        }

        [DispId(0x68030006), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Timer4_Interval
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer4_Interval", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer4_Interval;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer4_Interval", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer4_Interval = value;
            }
        }

        [DispId(0x68030005), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Timer5_Interval
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer5_Interval", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer5_Interval;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer5_Interval", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer5_Interval = value;
            }
        }

        /// <summary>
        /// Only the control acts on this flag. Even with it set, Timer1 subscribers see nothing if
        /// CreateSink failed to connect.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030004)]
        public virtual bool Timer1_Enabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer1_Enabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer1_Enabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer1_Enabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer1_Enabled = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030003)]
        public virtual bool Timer2_Enabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer2_Enabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer2_Enabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer2_Enabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer2_Enabled = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x68030002)]
        public virtual bool Timer3_Enabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer3_Enabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer3_Enabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer3_Enabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer3_Enabled = value;
            }
        }

        [DispId(0x68030001), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Timer4_Enabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer4_Enabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer4_Enabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer4_Enabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer4_Enabled = value;
            }
        }

        [DispId(0x68030000), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Timer5_Enabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer5_Enabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Timer5_Enabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Timer5_Enabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Timer5_Enabled = value;
            }
        }

        /// <summary>
        /// Custom accessors store handlers in the timer1 field, which RaiseOnTimer1 reads.
        /// </summary>
        public event EventHandler Timer1
        {
            // Synchronized locks this instance for each add or remove, so concurrent subscriptions
            // cannot lose a handler between reading the field and writing the combined delegate.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Combine returns a new delegate, so adding the same handler twice makes it run
                // twice per event.
                this.timer1 = (EventHandler) Delegate.Combine(this.timer1, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Remove drops the last matching entry. Removing a handler that was never added
                // leaves the field unchanged, and removing the only one sets it back to null.
                this.timer1 = (EventHandler) Delegate.Remove(this.timer1, value);
            }
        }

        public event EventHandler Timer2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer2 = (EventHandler) Delegate.Combine(this.timer2, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer2 = (EventHandler) Delegate.Remove(this.timer2, value);
            }
        }

        public event EventHandler Timer3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer3 = (EventHandler) Delegate.Combine(this.timer3, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer3 = (EventHandler) Delegate.Remove(this.timer3, value);
            }
        }

        public event EventHandler Timer4
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer4 = (EventHandler) Delegate.Combine(this.timer4, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer4 = (EventHandler) Delegate.Remove(this.timer4, value);
            }
        }

        /// <summary>
        /// Timer5 follows the same pattern as Timer1, and its accessors share the lock on this
        /// instance with the other four events' accessors.
        /// </summary>
        public event EventHandler Timer5
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.timer5 = (EventHandler) Delegate.Combine(this.timer5, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.timer5 = (EventHandler) Delegate.Remove(this.timer5, value);
            }
        }
    }
}
