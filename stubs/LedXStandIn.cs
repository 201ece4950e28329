// Stand-in for the LedX ActiveX lamp (CLSID EE47BAAB-319B-413B-8D69-ED4A4AD03581): LedOn, LedOff
// and SetState switch it; it draws a round lamp in LightColorOn when lit and a dark shade of it
// when out, over BackColor, with "ON" or "OFF" in TextColorOn or TextColorOff in its Font where
// the lamp is big enough to hold the word. SetState lights it for "1", "ON" or "TRUE" (case
// ignored) and puts it out for anything else.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    [Guid("EE47BAAB-319B-413B-8D69-ED4A4AD03581")]
    public class LedXStandIn : EventSource, _LedX
    {
        private Color lightColorOn = Color.Lime, textColorOn = Color.Black, textColorOff = Color.White;

        /// <summary>
        /// Whether the lamp is drawn lit.
        /// </summary>
        public bool Lit { get; private set; }

        uint _LedX.get_BackColor() { return OleColor.FromColor(BackColor); }
        void _LedX.set_BackColor(ref uint p0) { BackColor = OleColor.ToColor(p0); }
        uint _LedX.get_LightColorOn() { return OleColor.FromColor(lightColorOn); }
        void _LedX.set_LightColorOn(ref uint p0) { lightColorOn = OleColor.ToColor(p0); Invalidate(); }
        uint _LedX.get_TextColorOn() { return OleColor.FromColor(textColorOn); }
        void _LedX.set_TextColorOn(ref uint p0) { textColorOn = OleColor.ToColor(p0); Invalidate(); }
        uint _LedX.get_TextColorOff() { return OleColor.FromColor(textColorOff); }
        void _LedX.set_TextColorOff(ref uint p0) { textColorOff = OleColor.ToColor(p0); Invalidate(); }
        stdole.StdFont _LedX.get_Font() { return new FontStandIn(Font); }
        void _LedX.set_Font(ref stdole.StdFont p0) { Font = FontStandIn.ToFont(p0); }

        public void SetState(ref string X)
        {
            string state = (X ?? "").Trim().ToUpperInvariant();
            Switch(state == "1" || state == "ON" || state == "TRUE");
        }

        public void LedOn()
        {
            Switch(true);
        }

        public void LedOff()
        {
            Switch(false);
        }

        private void Switch(bool on)
        {
            Lit = on;
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.Clear(BackColor);
            var lamp = new Rectangle(0, 0, Width - 1, Height - 1);
            Color light = Lit ? lightColorOn : Color.FromArgb(lightColorOn.R / 4, lightColorOn.G / 4, lightColorOn.B / 4);
            using (var brush = new SolidBrush(light))
                g.FillEllipse(brush, lamp);
            g.DrawEllipse(Pens.DimGray, lamp);
            string word = Lit ? "ON" : "OFF";
            Size size = TextRenderer.MeasureText(word, Font);
            if (size.Width < Width && size.Height < Height)
                TextRenderer.DrawText(g, word, Font, lamp, Lit ? textColorOn : textColorOff, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }
    }
}
