// Stand-in for the TrendX ActiveX trend chart (CLSID 32D12E7D-E214-46AC-9689-0B9F00B7C261): it
// records samples between PrintStart and PrintStop. Each PrintSamples call while recording is one
// time step that adds a point to each of the six series whose value is given (Nothing or empty
// adds nothing to its series). The chart draws the numeric points of each series over the time
// steps; Cls clears them; ExportToTextFile writes one line per recorded step, the six values
// separated by tabs.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AutomationToolKit.Stubs
{
    [Guid("32D12E7D-E214-46AC-9689-0B9F00B7C261")]
    public class TrendXStandIn : EventSource, _TrendX
    {
        private static readonly Color[] SeriesColors = { Color.Lime, Color.Yellow, Color.Cyan, Color.Magenta, Color.Orange, Color.White };
        private readonly List<string[]> samples = new List<string[]>();
        private bool recording;

        public void PrintStart()
        {
            recording = true;
        }

        public void PrintStop()
        {
            recording = false;
        }

        public void PrintSamples(ref string Y1, ref string Y2, ref string Y3, ref string Y4, ref string Y5, ref string Y6)
        {
            string[] values = { Y1, Y2, Y3, Y4, Y5, Y6 };
            if (!recording || values.All(string.IsNullOrEmpty))
                return;
            samples.Add(values.Select(v => v ?? "").ToArray());
            Invalidate();
        }

        public void Cls()
        {
            samples.Clear();
            Invalidate();
        }

        public void ExportToTextFile(ref string TxtFileName)
        {
            File.WriteAllLines(TxtFileName, samples.Select(values => string.Join("\t", values)));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(Color.Black);
            var plot = new Rectangle(4, 4, Width - 9, Height - 9);
            for (int line = 0; line <= 4; line++)
                g.DrawLine(Pens.DarkGreen, plot.Left, plot.Top + plot.Height * line / 4, plot.Right, plot.Top + plot.Height * line / 4);
            var numbers = samples.Select(values => values.Select(v => { double n; return TryNumber(v, out n) ? n : (double?)null; }).ToArray()).ToList();
            var all = numbers.SelectMany(n => n).Where(n => n.HasValue).Select(n => n.Value).ToList();
            double low = Math.Min(0, all.DefaultIfEmpty(0).Min()), high = Math.Max(100, all.DefaultIfEmpty(100).Max());
            for (int series = 0; series < 6; series++)
            {
                var points = numbers.Select((n, step) => new { step, value = n[series] }).Where(p => p.value.HasValue)
                    .Select(p => new PointF(plot.Left + plot.Width * p.step / (float)Math.Max(1, numbers.Count - 1),
                        plot.Bottom - (float)((p.value.Value - low) / (high - low) * plot.Height))).ToArray();
                using (var pen = new Pen(SeriesColors[series]))
                {
                    if (points.Length > 1)
                        g.DrawLines(pen, points);
                }
            }
            g.DrawRectangle(Pens.Green, plot);
        }
    }
}
