// Stand-in for the GaugeX ActiveX bar gauge (CLSID B27B0C80-DF1A-4304-A40B-41B05DD3396C): its Value
// is drawn as a bar filled on a 0-100 scale in FillForeColor over FillBackColor, with the number
// in TextColor and its Font, over BackColor. A Value that is not a number leaves the last number
// shown. The alert colours are held.
using System;
using System.Drawing;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    [Guid("B27B0C80-DF1A-4304-A40B-41B05DD3396C")]
    public class GaugeXStandIn : NumberDisplay, _GaugeX
    {
        private Color fillBackColor = Color.White, fillForeColor = Color.SteelBlue, fillMinAlertColor = Color.Gold, fillMaxAlertColor = Color.Red, textColor = Color.Black;
        uint _GaugeX.get_BackColor() { return OleColor.FromColor(BackColor); }
        void _GaugeX.set_BackColor(ref uint p0) { BackColor = OleColor.ToColor(p0); }
        uint _GaugeX.get_FillBackColor() { return OleColor.FromColor(fillBackColor); }
        void _GaugeX.set_FillBackColor(ref uint p0) { fillBackColor = OleColor.ToColor(p0); Invalidate(); }
        uint _GaugeX.get_FillForeColor() { return OleColor.FromColor(fillForeColor); }
        void _GaugeX.set_FillForeColor(ref uint p0) { fillForeColor = OleColor.ToColor(p0); Invalidate(); }
        uint _GaugeX.get_FillMinAlertColor() { return OleColor.FromColor(fillMinAlertColor); }
        void _GaugeX.set_FillMinAlertColor(ref uint p0) { fillMinAlertColor = OleColor.ToColor(p0); }
        uint _GaugeX.get_FillMaxAlertColor() { return OleColor.FromColor(fillMaxAlertColor); }
        void _GaugeX.set_FillMaxAlertColor(ref uint p0) { fillMaxAlertColor = OleColor.ToColor(p0); }
        uint _GaugeX.get_TextColor() { return OleColor.FromColor(textColor); }
        void _GaugeX.set_TextColor(ref uint p0) { textColor = OleColor.ToColor(p0); Invalidate(); }
        stdole.StdFont _GaugeX.get_Font() { return new FontStandIn(Font); }
        void _GaugeX.set_Font(ref stdole.StdFont p0) { Font = FontStandIn.ToFont(p0); }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(BackColor);
            var bar = new Rectangle(4, 4, Width - 9, Height - 9);
            using (var back = new SolidBrush(fillBackColor))
                g.FillRectangle(back, bar);
            int filled = (int)(bar.Width * Math.Max(0, Math.Min(100, Shown)) / 100);
            using (var fore = new SolidBrush(fillForeColor))
                g.FillRectangle(fore, bar.X, bar.Y, filled, bar.Height);
            g.DrawRectangle(Pens.DimGray, bar);
            TextRenderer.DrawText(g, Shown.ToString(CultureInfo.CurrentCulture), Font, bar, textColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }
    }
}
