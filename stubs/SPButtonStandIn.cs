// Stand-in for the SPButton ActiveX push button (CLSID AA8FFA5D-8205-446A-98E3-048662415F1D): a
// Windows Forms Button that draws its face in PanelColor as a rectangle or a circle (Style), with
// a single border (BorderStyle), its Picture and its Text in TextColorOn or TextColorOff by
// StateOn, over BackColor. A click while it is enabled flips StateOn in toggle mode and raises
// __SPButton.Click on the sinks. With no persisted state to give it a caption, an empty Text
// shows the host's name.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    [Guid("AA8FFA5D-8205-446A-98E3-048662415F1D")]
    public class SPButtonStandIn : Button, _SPButton, IEventSource
    {
        private readonly ToolTip toolTip = new ToolTip();
        private string toolTipText = "";
        private Color textColorOn = Color.Green, textColorOff = Color.Black, panelColor = SystemColors.Control;
        private EnumStyle style = EnumStyle.RectangleLed;
        private EnumBorder2 borderStyle = EnumBorder2.Fixed_Single;
        private bool stateOn;
        private stdole.StdPicture picture;

        public ConnectionPoint ConnectionPoint { get; } = new ConnectionPoint();

        public string ToolTipTextX
        {
            get { return toolTipText; }
            set { toolTipText = value; toolTip.SetToolTip(this, value); }
        }

        public uint TextColorOn { get { return OleColor.FromColor(textColorOn); } set { textColorOn = OleColor.ToColor(value); Invalidate(); } }
        public uint TextColorOff { get { return OleColor.FromColor(textColorOff); } set { textColorOff = OleColor.ToColor(value); Invalidate(); } }
        public uint PanelColor { get { return OleColor.FromColor(panelColor); } set { panelColor = OleColor.ToColor(value); Invalidate(); } }
        uint _SPButton.BackColor { get { return OleColor.FromColor(BackColor); } set { BackColor = OleColor.ToColor(value); } }
        public EnumStyle Style { get { return style; } set { style = value; Invalidate(); } }
        public EnumBorder2 BorderStyle { get { return borderStyle; } set { borderStyle = value; Invalidate(); } }
        public bool StateOn { get { return stateOn; } set { stateOn = value; Invalidate(); } }
        public bool ToggleMode { get; set; }
        public stdole.StdPicture Picture { get { return picture; } set { picture = value; Invalidate(); } }

        stdole.StdFont _SPButton.get_Font()
        {
            // Each call wraps the button's current Font in a new FontStandIn, and a change made
            // through that wrapper replaces only the wrapper's own Font. Setting Bold or Size on
            // the returned font therefore leaves the button as it was. On a real ActiveX control
            // the Font property returns the control's own font object, so such changes show on the
            // control.
            return new FontStandIn(Font);
        }

        void _SPButton.set_Font(ref stdole.StdFont p0)
        {
            Font = FontStandIn.ToFont(p0);
        }

        void _SPButton.let_Picture(stdole.StdPicture p0)
        {
            Picture = p0;
        }

        protected override void OnClick(EventArgs e)
        {
            if (ToggleMode)
                StateOn = !StateOn;
            base.OnClick(e);
            ConnectionPoint.Raise<__SPButton>(sink => sink.Click());
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.Clear(BackColor);
            var face = new Rectangle(1, 1, Width - 3, Height - 3);
            using (var brush = new SolidBrush(panelColor))
            {
                if (style == EnumStyle.CircleLed)
                    g.FillEllipse(brush, face);
                else
                    g.FillRectangle(brush, face);
            }
            if (borderStyle == EnumBorder2.Fixed_Single)
            {
                if (style == EnumStyle.CircleLed)
                    g.DrawEllipse(Pens.Black, face);
                else
                    g.DrawRectangle(Pens.Black, face);
            }
            Image image = (picture as PictureStandIn)?.Image;
            if (image != null)
                g.DrawImage(image, (Width - image.Width) / 2, (Height - image.Height) / 2, image.Width, image.Height);
            string caption = Text.Length > 0 ? Text : Parent?.Name;
            TextRenderer.DrawText(g, caption, Font, face, stateOn ? textColorOn : textColorOff,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                toolTip.Dispose();
            base.Dispose(disposing);
        }
    }
}
