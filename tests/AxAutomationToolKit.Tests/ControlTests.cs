/*
 * Tests the button, LED, gauge, dial, LCD and trend wrappers by hosting each on a form and driving
 * them through their wrapper members, their inner controls from GetOcx, or both. The form is shown
 * in the constructor, so the hosted controls are visible and can take the clicks that PerformClick
 * and InvokeOnClick give them. Events are expected to arrive with the wrapper as sender.
 */
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using AutomationToolKit;
using AutomationToolKit.Stubs;
using Xunit;

namespace AxAutomationToolKit.Tests
{
    public class ControlTests : IDisposable
    {
        private readonly Form form = new Form();

        public ControlTests()
        {
            form.Show();
        }

        public void Dispose()
        {
            form.Dispose();
        }

        /// <summary>
        /// Gives a control the click a user's mouse would.
        /// </summary>
        private class Mouse : Control
        {
            /// <summary>
            /// InvokeOnClick is protected on Control, so a Control subclass is needed to click
            /// another control.
            /// </summary>
            public void ClickOn(Control control)
            {
                InvokeOnClick(control, EventArgs.Empty);
            }
        }

        [Fact]
        public void ButtonClickRaisesClickEventAndFlipsStateInToggleMode()
        {
            var button = Hosting.Host<AxSPButton>(form);
            var face = (Button)button.GetOcx();
            object sender = null;
            int clicks = 0;
            button.ClickEvent += (s, e) => { clicks++; sender = s; };

            // Without ToggleMode, a click raises ClickEvent but leaves StateOn false.
            face.PerformClick();
            Assert.Equal(1, clicks);
            Assert.Same(button, sender);
            Assert.False(button.StateOn);

            button.ToggleMode = true;
            face.PerformClick();
            Assert.True(button.StateOn);
            face.PerformClick();
            Assert.False(button.StateOn);

            button.CtlEnabled = false;
            // PerformClick does nothing on a disabled button, so the count stays at the three
            // earlier clicks.
            face.PerformClick();
            Assert.Equal(3, clicks);
        }

        [Fact]
        public void ButtonAppearanceReadsBackAsSet()
        {
            var button = Hosting.Host<AxSPButton>(form);
            var picture = new Bitmap(8, 8);
            button.CtlText = "ON";
            button.ToolTipTextX = "Starts the line";
            button.TextColorOn = Color.Red;
            button.TextColorOff = Color.Blue;
            button.CtlBackColor = Color.Silver;
            button.PanelColor = Color.Olive;
            button.Style = EnumStyle.CircleLed;
            button.BorderStyle = EnumBorder2.None;
            button.Picture = picture;

            Assert.Equal("ON", button.CtlText);
            Assert.Equal("Starts the line", button.ToolTipTextX);
            // Colours are compared by ToArgb because a colour that has been through OLE conversion
            // loses its name, and Color equality also compares names.
            Assert.Equal(Color.Red.ToArgb(), button.TextColorOn.ToArgb());
            Assert.Equal(Color.Blue.ToArgb(), button.TextColorOff.ToArgb());
            Assert.Equal(Color.Silver.ToArgb(), button.CtlBackColor.ToArgb());
            Assert.Equal(Color.Olive.ToArgb(), button.PanelColor.ToArgb());
            Assert.Equal(EnumStyle.CircleLed, button.Style);
            Assert.Equal(EnumBorder2.None, button.BorderStyle);
            Assert.Same(picture, button.Picture);

            Font face = ((Button)button.GetOcx()).Font;
            Font font = button.get_Font();
            Assert.Equal(face.Name, font.Name);
            Assert.Equal(face.SizeInPoints, font.SizeInPoints);
        }

        [Fact]
        public void LedOnAndLedOffSwitchTheLamp()
        {
            var led = Hosting.Host<AxLedX>(form);
            var lamp = (LedXStandIn)led.GetOcx();
            led.LedOn();
            Assert.True(lamp.Lit);
            led.LedOff();
            Assert.False(lamp.Lit);
        }

        [Fact]
        public void GaugeDialAndLcdShowTheValueSet()
        {
            var gauge = Hosting.Host<AxGaugeX>(form);
            var dial = Hosting.Host<AxInstrument>(form);
            var lcd = Hosting.Host<AxLCDPanel>(form);

            // 42.5.ToString() formats in the current culture, so the gauge is expected to parse
            // Value in the same culture. Text that is not a number, such as "n/a", leaves the
            // gauge and dial showing their last value, while the LCD keeps the text as it is.
            gauge.Value = 42.5.ToString();
            dial.Value = "17";
            lcd.Value = "1234";
            Assert.Equal(42.5, ((GaugeXStandIn)gauge.GetOcx()).Shown);
            Assert.Equal(17, ((InstrumentStandIn)dial.GetOcx()).Shown);
            Assert.Equal("1234", lcd.Value);

            gauge.Value = "n/a";
            dial.Value = "n/a";
            lcd.Value = "n/a";
            Assert.Equal(42.5, ((GaugeXStandIn)gauge.GetOcx()).Shown);
            Assert.Equal(17, ((InstrumentStandIn)dial.GetOcx()).Shown);
            Assert.Equal("n/a", lcd.Value);
        }

        [Fact]
        public void LcdUpdateSampleAndClickEventReachTheirHandlers()
        {
            var lcd = Hosting.Host<AxLCDPanel>(form);
            int updates = 0, clicks = 0;
            lcd.UpdateSample += (s, e) => { updates++; Assert.Same(lcd, s); };
            lcd.ClickEvent += (s, e) => { clicks++; Assert.Same(lcd, s); };

            lcd.Value = "7";
            // Setting Value raises UpdateSample once, and the click raises ClickEvent once.
            new Mouse().ClickOn((Control)lcd.GetOcx());
            Assert.Equal(1, updates);
            Assert.Equal(1, clicks);
        }

        [Fact]
        public void TrendRecordsOnlyBetweenPrintStartAndPrintStopAndExportsIt()
        {
            var trend = Hosting.Host<AxTrendX>(form);
            string one = "1", two = "2", three = "3", empty = "", none = null;

            // Only the first and third samples after PrintStart are kept. The sample before
            // PrintStart and the one after PrintStop are dropped, and so is the one whose six
            // values are all null or empty. Null values are exported as empty fields, so each line
            // still has six tab-separated fields.
            trend.PrintSamples(ref one, ref none, ref none, ref none, ref none, ref none);
            trend.PrintStart();
            trend.PrintSamples(ref one, ref empty, ref none, ref none, ref none, ref none);
            trend.PrintSamples(ref none, ref empty, ref none, ref none, ref none, ref none);
            trend.PrintSamples(ref two, ref three, ref none, ref none, ref none, ref none);
            trend.PrintStop();
            trend.PrintSamples(ref three, ref none, ref none, ref none, ref none, ref none);

            string file = Path.GetTempFileName();
            ((_TrendX)trend.GetOcx()).ExportToTextFile(ref file);
            Assert.Equal(new[] { "1\t\t\t\t\t", "2\t3\t\t\t\t" }, File.ReadAllLines(file));
            File.Delete(file);
        }
    }
}
