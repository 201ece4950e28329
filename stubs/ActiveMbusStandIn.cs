// Stand-in for the ActiveMbus ActiveX component (CLSID 70BC59A4-2DA0-4653-BA1E-268B62A7161F): a
// Modbus master on a serial port, talking to the PLC stand-in (Plc.cs), with five timers.
// Addresses that callers give are the PLC's addresses plus OffSetMemory. Values travel as decimal
// text separated by commas. ReadIOWord's DataType is "COILS" or "INPUTS" (discrete inputs), case
// ignored. A failed call sets Status (1 port not open, 2 no PLC on the port, 3 station does not
// answer, 4 bad range, values or data type) and StatusText, returns an empty result and throws
// nothing; a call that succeeds sets Status to 0.
using System;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    [Guid("70BC59A4-2DA0-4653-BA1E-268B62A7161F")]
    public class ActiveMbusStandIn : EventSource, _ActiveMbus
    {
        private readonly Timer[] timers = new Timer[5];
        private Plc plc;
        private bool enabled = true;

        public ActiveMbusStandIn()
        {
            SerialPort = 1;
            BaudRate = 9600;
            Parity = "N";
            BitDataLength = 8;
            StopBit = 1;
            TimeOut = 1000;
            Action<__ActiveMbus>[] events = { s => s.Timer1(), s => s.Timer2(), s => s.Timer3(), s => s.Timer4(), s => s.Timer5() };
            for (int i = 0; i < timers.Length; i++)
            {
                Action<__ActiveMbus> raise = events[i];
                timers[i] = new Timer { Interval = 100 };
                timers[i].Tick += (sender, e) => Raise(raise);
            }
        }

        public bool CRCOn { get; set; }
        bool _ActiveMbus.Enabled { get { return enabled; } set { enabled = value; } }
        public short AddressCount { get; private set; }
        public short Status { get; private set; }
        public string StatusText { get; private set; } = "";
        public short SerialPort { get; set; }
        public short TimeOut { get; set; }
        public short StopBit { get; set; }
        public string Parity { get; set; }
        public short BaudRate { get; set; }
        public short BitDataLength { get; set; }
        public bool RTSEnabled { get; set; }
        public short OffSetMemory { get; set; }

        public short Timer1_Interval { get { return (short)timers[0].Interval; } set { timers[0].Interval = value; } }
        public short Timer2_Interval { get { return (short)timers[1].Interval; } set { timers[1].Interval = value; } }
        public short Timer3_Interval { get { return (short)timers[2].Interval; } set { timers[2].Interval = value; } }
        public short Timer4_Interval { get { return (short)timers[3].Interval; } set { timers[3].Interval = value; } }
        public short Timer5_Interval { get { return (short)timers[4].Interval; } set { timers[4].Interval = value; } }
        public bool Timer1_Enabled { get { return timers[0].Enabled; } set { timers[0].Enabled = value; } }
        public bool Timer2_Enabled { get { return timers[1].Enabled; } set { timers[1].Enabled = value; } }
        public bool Timer3_Enabled { get { return timers[2].Enabled; } set { timers[2].Enabled = value; } }
        public bool Timer4_Enabled { get { return timers[3].Enabled; } set { timers[3].Enabled = value; } }
        public bool Timer5_Enabled { get { return timers[4].Enabled; } set { timers[4].Enabled = value; } }

        public void OpenPort()
        {
            plc = Plc.OnPort(SerialPort);
            if (plc == null)
                Fail(2, "No device answers on port " + SerialPort);
            else
                Succeed();
            Invalidate();
        }

        public void ClosePort()
        {
            plc = null;
            Succeed();
            Invalidate();
        }

        public bool IsValidPort(ref short NumPortToCheck)
        {
            return Plc.OnPort(NumPortToCheck) != null;
        }

        public string ReadData(ref short StationNumber, ref int StartAddress, ref int EndAddress)
        {
            return ReadWords(StationNumber, Plc.Holding, StartAddress, EndAddress);
        }

        public string ReadIRegisters(ref short StationNumber, ref int StartAddress, ref int EndAddress)
        {
            return ReadWords(StationNumber, Plc.Input, StartAddress, EndAddress);
        }

        public object ReadIOWord(ref short StationNumber, ref string DataType, ref int StartAddress, ref int EndAddress)
        {
            string area = string.Equals(DataType, "COILS", StringComparison.OrdinalIgnoreCase) ? Plc.Coil
                : string.Equals(DataType, "INPUTS", StringComparison.OrdinalIgnoreCase) ? Plc.Discrete : null;
            if (area == null)
            {
                Fail(4, "Unknown data type " + DataType);
                return "";
            }
            int count = Range(StationNumber, StartAddress, EndAddress);
            if (count == 0)
                return "";
            int start = StartAddress - OffSetMemory;
            var words = new int[(count + 15) / 16];
            for (int bit = 0; bit < count; bit++)
            {
                if (plc.Read(StationNumber, area, start + bit) != 0)
                    words[bit / 16] |= 1 << (bit % 16);
            }
            AddressCount = (short)count;
            Succeed();
            return string.Join(",", words);
        }

        public object WriteData(ref short StationNumber, ref int StartAddress, ref int EndAddress, ref string StringDecValue)
        {
            int count = Range(StationNumber, StartAddress, EndAddress);
            if (count == 0)
                return false;
            string[] values = (StringDecValue ?? "").Split(',');
            short parsed;
            if (values.Length != count || !values.All(v => short.TryParse(v.Trim(), out parsed)))
            {
                Fail(4, "Expected " + count + " decimal values, got \"" + StringDecValue + "\"");
                return false;
            }
            for (int i = 0; i < count; i++)
                plc.Write(StationNumber, Plc.Holding, StartAddress - OffSetMemory + i, short.Parse(values[i].Trim()));
            Succeed();
            return true;
        }

        public void SetOneBit(ref short StationNumber, ref int CoilAddress, ref bool OnOffValue)
        {
            if (Range(StationNumber, CoilAddress, CoilAddress) == 0)
                return;
            plc.Write(StationNumber, Plc.Coil, CoilAddress - OffSetMemory, OnOffValue ? 1 : 0);
            Succeed();
        }

        /// <summary>
        /// The hexadecimal string is one number whose lowest bit goes to the first coil.
        /// </summary>
        public void SetMultipleCoils(ref short StationNumber, ref int StartCoilAddress, ref int EndCoilAddress, ref string StringHexValue)
        {
            int count = Range(StationNumber, StartCoilAddress, EndCoilAddress);
            if (count == 0)
                return;
            string hex = StringHexValue ?? "";
            if (hex.Length == 0 || !hex.All(Uri.IsHexDigit))
            {
                Fail(4, "Not a hexadecimal value: \"" + hex + "\"");
                return;
            }
            for (int bit = 0; bit < count; bit++)
            {
                int digit = hex.Length - 1 - bit / 4;
                int value = digit < 0 ? 0 : Convert.ToInt32(hex.Substring(digit, 1), 16);
                plc.Write(StationNumber, Plc.Coil, StartCoilAddress - OffSetMemory + bit, (value >> (bit % 4)) & 1);
            }
            Succeed();
        }

        public string SlaveInfo(ref short StationNumber)
        {
            if (!Reaches(StationNumber))
                return "";
            Succeed();
            return plc.Describe(StationNumber);
        }

        public void ClearStatusText()
        {
            StatusText = "";
        }

        public void CstrToArray(string strResult, ref Array strArray)
        {
            strArray = (strResult ?? "").Split(',');
        }

        public string CArrayToString(ref Array strArray)
        {
            return string.Join(",", strArray.Cast<object>());
        }

        public string CDecToHex(short NumDec)
        {
            return ((ushort)NumDec).ToString("X");
        }

        public int CHexToDec(string NumHex)
        {
            return Convert.ToInt32(NumHex, 16);
        }

        public int CBinToDec(int NumBin)
        {
            return Convert.ToInt32(NumBin.ToString(), 2);
        }

        public string CDecToBin(int NumDec)
        {
            return Convert.ToString(NumDec, 2);
        }

        public int COctToDec(int NumOct)
        {
            return Convert.ToInt32(NumOct.ToString(), 8);
        }

        public int CDecToOct(int NumDec)
        {
            return int.Parse(Convert.ToString(NumDec, 8));
        }

        private string ReadWords(short station, string area, int start, int end)
        {
            if (end == 0)
                end = start;
            int count = Range(station, start, end);
            if (count == 0)
                return "";
            AddressCount = (short)count;
            Succeed();
            return string.Join(",", Enumerable.Range(start - OffSetMemory, count).Select(a => plc.Read(station, area, a)));
        }

        /// <summary>
        /// How many addresses start..end covers, or 0 after a failure: port closed, station
        /// absent, or a range that runs backwards or below the PLC's memory.
        /// </summary>
        private int Range(short station, int start, int end)
        {
            if (!Reaches(station))
                return 0;
            if (end < start || start - OffSetMemory < 0)
            {
                Fail(4, "Bad address range " + start + ".." + end);
                return 0;
            }
            return end - start + 1;
        }

        private bool Reaches(short station)
        {
            if (plc == null)
                Fail(1, "Port " + SerialPort + " is not open");
            else if (!plc.Answers(station))
                Fail(3, "Station " + station + " does not answer on port " + plc.Port);
            return plc != null && plc.Answers(station);
        }

        private void Fail(short status, string text)
        {
            Status = status;
            StatusText = text;
        }

        private void Succeed()
        {
            Status = 0;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.Clear(plc == null ? Color.DarkGray : Color.SeaGreen);
            TextRenderer.DrawText(e.Graphics, "MB", Font, ClientRectangle, Color.White, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                foreach (Timer timer in timers)
                    timer.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
