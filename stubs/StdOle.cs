// Stand-ins for stdole's StdPicture and StdFont, the OLE picture and font objects that the controls
// hand across COM, and for OLE_COLOR conversion. Here they wrap a System.Drawing Image and Font.
using System;
using System.Drawing;

namespace AutomationToolKit.Stubs
{
    public class PictureStandIn : stdole.StdPicture
    {
        public PictureStandIn(Image image)
        {
            Image = image;
        }

        public Image Image { get; }

        /// <summary>
        /// Always 0 in this stub, whereas a real OLE bitmap picture gives the handle of its GDI
        /// bitmap.
        /// </summary>
        public int Handle => 0;

        public int hPal { get; set; }

        // 1 is PICTYPE_BITMAP.
        public short Type => 1;

        // OLE pictures measure themselves in HIMETRIC, hundredths of a millimetre.
        public int Width => (int)Math.Round(Image.Width * 2540.0 / Image.HorizontalResolution);

        public int Height => (int)Math.Round(Image.Height * 2540.0 / Image.VerticalResolution);

        /// <summary>
        /// Throws in this stub, whereas a real OLE picture draws itself into the device context
        /// hdc.
        /// </summary>
        public void Render(int hdc, int x, int y, int cx, int cy, int xSrc, int ySrc, int cxSrc, int cySrc, IntPtr prcWBounds)
        {
            throw new NotSupportedException("There are no device contexts to render into here.");
        }
    }

    public static class OleColor
    {
        public static Color ToColor(uint oleColor)
        {
            return ColorTranslator.FromOle(unchecked((int)oleColor));
        }

        public static uint FromColor(Color color)
        {
            return unchecked((uint)ColorTranslator.ToOle(color));
        }
    }

    public class FontStandIn : stdole.StdFont
    {
        public FontStandIn(Font font)
        {
            Font = font;
        }

        public Font Font { get; private set; }

        /// <summary>
        /// The System.Drawing font that an OLE font describes.
        /// </summary>
        public static Font ToFont(stdole.Font font)
        {
            FontStyle style = (font.Bold ? FontStyle.Bold : 0) | (font.Italic ? FontStyle.Italic : 0)
                | (font.Underline ? FontStyle.Underline : 0) | (font.Strikethrough ? FontStyle.Strikeout : 0);
            return new Font(font.Name, (float)font.Size, style, GraphicsUnit.Point, (byte)font.Charset);
        }

        public event stdole.FontEvents_FontChangedEventHandler FontChanged;

        public string Name
        {
            get { return Font.Name; }
            set { Change(value, Font.SizeInPoints, Font.Style, "Name"); }
        }

        public decimal Size
        {
            get { return (decimal)Font.SizeInPoints; }
            set { Change(Font.Name, (float)value, Font.Style, "Size"); }
        }

        public bool Bold
        {
            get { return Font.Bold; }
            set { Change(Font.Name, Font.SizeInPoints, Styled(FontStyle.Bold, value), "Bold"); }
        }

        public bool Italic
        {
            get { return Font.Italic; }
            set { Change(Font.Name, Font.SizeInPoints, Styled(FontStyle.Italic, value), "Italic"); }
        }

        public bool Underline
        {
            get { return Font.Underline; }
            set { Change(Font.Name, Font.SizeInPoints, Styled(FontStyle.Underline, value), "Underline"); }
        }

        public bool Strikethrough
        {
            get { return Font.Strikeout; }
            set { Change(Font.Name, Font.SizeInPoints, Styled(FontStyle.Strikeout, value), "Strikethrough"); }
        }

        // OLE font weights: 400 is normal and 700 bold.
        public short Weight
        {
            // Only 400 or 700 come back, and the setter keeps just whether the value is 600 or
            // more, as Bold, so a set of 500 reads back as 400. A real OLE font stores and returns
            // the exact weight it is given.
            get { return (short)(Font.Bold ? 700 : 400); }
            set { Change(Font.Name, Font.SizeInPoints, Styled(FontStyle.Bold, value >= 600), "Weight"); }
        }

        public short Charset
        {
            get { return Font.GdiCharSet; }
            set { Font = new Font(Font.Name, Font.SizeInPoints, Font.Style, GraphicsUnit.Point, (byte)value); FontChanged?.Invoke("Charset"); }
        }

        private FontStyle Styled(FontStyle style, bool on)
        {
            return on ? Font.Style | style : Font.Style & ~style;
        }

        private void Change(string name, float size, FontStyle style, string property)
        {
            Font = new Font(name, size, style, GraphicsUnit.Point, Font.GdiCharSet);
            FontChanged?.Invoke(property);
        }
    }
}
