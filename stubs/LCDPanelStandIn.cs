// Stand-in for the LCDPanel ActiveX display (CLSID 5C461EF8-E7DA-46E6-B735-947D455B935B): its Value
// is shown as given, in LCD-style text. Setting Value raises __LCDPanel.UpdateSample and a click
// raises __LCDPanel.Click on the sinks.
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    [Guid("5C461EF8-E7DA-46E6-B735-947D455B935B")]
    public class LCDPanelStandIn : EventSource, _LCDPanel
    {
        private string value = "";

        public string Value
        {
            get { return value; }
            set
            {
                this.value = value;
                Invalidate();
                Raise<__LCDPanel>(sink => sink.UpdateSample());
            }
        }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            Raise<__LCDPanel>(sink => sink.Click());
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(Color.FromArgb(20, 40, 20));
            using (var digits = new Font(FontFamily.GenericMonospace, Math.Max(6, Height * 0.45f), FontStyle.Bold, GraphicsUnit.Pixel))
                TextRenderer.DrawText(g, value, digits, ClientRectangle, Color.LawnGreen, TextFormatFlags.Right | TextFormatFlags.VerticalCenter);
        }
    }
}
