// Stand-in for the Instrument ActiveX dial (CLSID 3D1B4DA4-9FAA-4158-9ED9-0A63FB8A44D8): its Value
// is drawn as a needle on a 0-100 dial, with the number under it. A Value that is not a number
// leaves the last number shown.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    [Guid("3D1B4DA4-9FAA-4158-9ED9-0A63FB8A44D8")]
    public class InstrumentStandIn : NumberDisplay, _Instrument
    {
        /// <summary>
        /// The scale runs clockwise over 270 degrees, from 0 at bottom left to 100 at bottom right.
        /// </summary>
        private static PointF OnDial(PointF centre, float radius, double scale)
        {
            double angle = (135 + 270 * Math.Max(0, Math.Min(100, scale)) / 100) * Math.PI / 180;
            return new PointF(centre.X + (float)(radius * Math.Cos(angle)), centre.Y + (float)(radius * Math.Sin(angle)));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.Clear(BackColor);
            float radius = Math.Min(Width, Height) / 2f - 4;
            var centre = new PointF(Width / 2f, Height / 2f);
            g.FillEllipse(Brushes.White, centre.X - radius, centre.Y - radius, 2 * radius, 2 * radius);
            g.DrawEllipse(Pens.DimGray, centre.X - radius, centre.Y - radius, 2 * radius, 2 * radius);
            for (int tick = 0; tick <= 100; tick += 10)
                g.DrawLine(Pens.Black, OnDial(centre, radius * 0.85f, tick), OnDial(centre, radius, tick));
            using (var needle = new Pen(Color.Red, 2))
                g.DrawLine(needle, centre, OnDial(centre, radius * 0.8f, Shown));
            var label = new Rectangle(0, (int)(centre.Y + radius / 3), Width, (int)(radius / 2));
            TextRenderer.DrawText(g, Shown.ToString(CultureInfo.CurrentCulture), Font, label, Color.Black, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }
    }
}
