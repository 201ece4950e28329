/*
 * Tests the AxActiveMbus wrapper on a new Form for each test, covering opening and closing a port,
 * reading and writing registers and bits, status reporting, number and text conversions, a timer
 * event and the COM event provider. xUnit builds a new instance of the class for every test, so
 * each test gets a wrapper of its own, and Dispose frees the form together with the controls on
 * it. Tests that move data call OpenPort first, because a closed port makes reads return "" and
 * sets Status to 1. The expected values are what the control reports for station 1 on serial port
 * 1.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using AutomationToolKit;
using Xunit;

namespace AxAutomationToolKit.Tests
{
    public class ActiveMbusTests : IDisposable
    {
        private readonly Form form = new Form();
        private readonly AxActiveMbus mbus;

        public ActiveMbusTests()
        {
            mbus = Hosting.Host<AxActiveMbus>(form);
        }

        public void Dispose()
        {
            form.Dispose();
        }

        /// <summary>
        /// ReadData takes its arguments by ref, so this copy lets tests pass literals. With end
        /// left at 0 the tests expect only the register at start, as Read(1, 100) giving "1234"
        /// shows.
        /// </summary>
        private string Read(short station, int start, int end = 0)
        {
            return mbus.ReadData(ref station, ref start, ref end);
        }

        /// <summary>
        /// Reads coils or inputs of station 1 through ReadIOWord, and the tests expect them packed
        /// sixteen to a value in a comma-separated string. Bits 0 to 17 give two values, such as
        /// "9,0", and eight coils 50 to 57 give one.
        /// </summary>
        private object ReadBits(string dataType, int start, int end)
        {
            short station = 1;
            return mbus.ReadIOWord(ref station, ref dataType, ref start, ref end);
        }

        /// <summary>
        /// Port 1 is valid and port 2 is not. An open port gives Status 0, and after ClosePort a
        /// read gives "" and Status 1.
        /// </summary>
        [Fact]
        public void PortOpensClosesAndIsChecked()
        {
            short plcPort = 1, emptyPort = 2;
            Assert.True(mbus.IsValidPort(ref plcPort));
            Assert.False(mbus.IsValidPort(ref emptyPort));

            mbus.OpenPort();
            Assert.Equal(0, mbus.Status);
            Assert.Equal("1234", Read(1, 100));

            mbus.ClosePort();
            Assert.Equal("", Read(1, 100));
            Assert.Equal(1, mbus.Status);
        }

        [Fact]
        public void ReadsRegistersAndPackedBitsFromThePlcMemory()
        {
            mbus.OpenPort();
            short station = 1;
            int start = 100, end = 102;
            Assert.Equal("1234,250,-7", mbus.ReadData(ref station, ref start, ref end));
            // AddressCount counts the addresses of the last read: 100 to 102 gives 3, and bits 0
            // to 17 give 18.
            Assert.Equal(3, mbus.AddressCount);
            start = 0;
            Assert.Equal("512", mbus.ReadIRegisters(ref station, ref start));
            Assert.Equal("9,0", ReadBits("COILS", 0, 17));
            Assert.Equal("1,2", ReadBits("inputs", 0, 17));
            Assert.Equal(18, mbus.AddressCount);

            // The offset is subtracted from each address, so 1100 reads the register at 100.
            mbus.OffSetMemory = 1000;
            Assert.Equal("1234", Read(1, 1100));
        }

        [Fact]
        public void WrittenRegistersAndCoilsReadBack()
        {
            mbus.OpenPort();
            short station = 1;
            int start = 200, end = 202;
            string values = "5,-6,7";
            Assert.Equal(true, mbus.WriteData(ref station, ref start, ref end, ref values));
            Assert.Equal("5,-6,7", Read(1, 200, 202));

            int coil = 40;
            bool on = true;
            mbus.SetOneBit(ref station, ref coil, ref on);
            Assert.Equal("1", ReadBits("COILS", 40, 40));

            int first = 50, last = 57;
            string hex = "A5";
            mbus.SetMultipleCoils(ref station, ref first, ref last, ref hex);
            // Hex A5 is 165, so the eight coils from 50 read back as the value written.
            Assert.Equal("165", ReadBits("COILS", 50, 57));
            Assert.Equal(0, mbus.Status);
        }

        [Fact]
        public void SlaveInfoDescribesTheStation()
        {
            mbus.OpenPort();
            short station = 1;
            string info = mbus.SlaveInfo(ref station);
            Assert.Contains("Station 1", info);
            Assert.Contains("port 1", info);
        }

        /// <summary>
        /// Failures show up in Status and StatusText and not as exceptions, one code per cause. A
        /// read on a closed port gives 1, a port that will not open gives 2, and a station that
        /// does not answer gives 3. WriteData with one value for the two registers 200 to 201 gives
        /// 4.
        /// </summary>
        [Fact]
        public void FailuresSetStatusAndStatusTextWithoutThrowing()
        {
            Assert.Equal("", Read(1, 100));
            Assert.Equal(1, mbus.Status);
            Assert.Contains("not open", mbus.StatusText);

            mbus.SerialPort = 2;
            mbus.OpenPort();
            Assert.Equal(2, mbus.Status);
            Assert.Contains("port 2", mbus.StatusText);

            mbus.SerialPort = 1;
            mbus.OpenPort();
            Assert.Equal(0, mbus.Status);
            Assert.Equal("", Read(7, 100));
            Assert.Equal(3, mbus.Status);
            Assert.Contains("Station 7", mbus.StatusText);

            short station = 1;
            int start = 200, end = 201;
            string values = "5";
            Assert.Equal(false, mbus.WriteData(ref station, ref start, ref end, ref values));
            Assert.Equal(4, mbus.Status);

            mbus.ClearStatusText();
            Assert.Equal("", mbus.StatusText);
        }

        [Fact]
        public void ConvertsNumbersAndSplitsAndJoinsText()
        {
            // The binary and octal helpers carry digits as decimal-looking numbers: CBinToDec(101)
            // is 5, and CDecToOct(15) is the number 17.
            Assert.Equal("FF", mbus.CDecToHex(255));
            Assert.Equal(255, mbus.CHexToDec("FF"));
            Assert.Equal(5, mbus.CBinToDec(101));
            Assert.Equal("101", mbus.CDecToBin(5));
            Assert.Equal(15, mbus.COctToDec(17));
            Assert.Equal(17, mbus.CDecToOct(15));

            Array parts = null;
            // CstrToArray fills the ref array by splitting at commas, and CArrayToString joins the
            // parts again.
            mbus.CstrToArray("1234,250,-7", ref parts);
            Assert.Equal(new[] { "1234", "250", "-7" }, parts);
            Assert.Equal("1234,250,-7", mbus.CArrayToString(ref parts));
        }

        [Fact]
        public void EnabledTimerRaisesItsEventOnTheWrapper()
        {
            int ticks = 0;
            object sender = null;
            mbus.Timer2 += (s, e) => { ticks++; sender = s; };
            mbus.Timer2_Interval = 20;
            mbus.Timer2_Enabled = true;
            var clock = Stopwatch.StartNew();
            // The loop pumps this thread's messages so the timer's ticks can be handled. It stops
            // after three ticks or five seconds. The sender has to be the wrapper, not the control
            // inside it.
            while (ticks < 3 && clock.ElapsedMilliseconds < 5000)
                Application.DoEvents();
            mbus.Timer2_Enabled = false;
            Assert.True(ticks >= 3);
            Assert.Same(mbus, sender);
        }
    
        [Fact]
        public void DisposingTheEventProviderUnadvisesEverySink()
        {
            var point = new ConnectionPointFake();
            // The provider type is found by name through reflection and built over the fake
            // container. The test expects each added handler to advise one cookie on the fake, and
            // Dispose to unadvise all of them.
            Type type = typeof(ActiveMbusClass).Assembly.GetType("AutomationToolKit.__ActiveMbus_EventProvider");
            var provider = (__ActiveMbus_Event)Activator.CreateInstance(type, point);
            provider.add_Timer1(() => { });
            provider.add_Timer3(() => { });
            Assert.Equal(2, point.Advised.Count);

            ((IDisposable)provider).Dispose();
            Assert.Empty(point.Advised);
        }

        /// <summary>
        /// A control's connection point, as the COM event provider finds it on the control.
        /// </summary>
        private class ConnectionPointFake : IConnectionPointContainer, IConnectionPoint
        {
            /// <summary>
            /// Advise hands out the current count plus one as a cookie, so two advises give 1 and
            /// 2. Unadvise removes a cookie by value.
            /// </summary>
            public readonly List<int> Advised = new List<int>();

            /// <summary>
            /// Gives itself whatever interface is asked for, so every event interface lands on the
            /// one Advised list.
            /// </summary>
            public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { ppCP = this; }
            public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = Advised.Count + 1; Advised.Add(pdwCookie); }
            public void Unadvise(int dwCookie) { Advised.Remove(dwCookie); }
            /// <summary>
            /// These members throw, so a provider call to any of them fails the test.
            /// </summary>
            public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
            public void GetConnectionInterface(out Guid pIID) { throw new NotSupportedException(); }
            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { ppCPC = this; }
            public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
        }
    }
}
