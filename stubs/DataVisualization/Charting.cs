// Stand-in for System.Windows.Forms.DataVisualization.Charting written for this project: the members the dashboard
// (FDashboard.vb) uses. A Chart draws its series as lines over their points, with a legend; cosmetic members store values.
using System.Collections.ObjectModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public enum ChartDashStyle { NotSet, Dash, DashDot, DashDotDot, Dot, Solid }
    public enum SeriesChartType { Line, Spline, Area, SplineArea, Column, Bar }
    public enum ChartValueType { Auto, Double, String, DateTime }
    public enum Docking { Top, Right, Bottom, Left }

    public class Grid { public bool Enabled { get; set; } = true; public Color LineColor { get; set; } }
    public class LabelStyle { public Color ForeColor { get; set; } }
    public class Axis { public Grid MajorGrid { get; } = new Grid(); public LabelStyle LabelStyle { get; } = new LabelStyle(); }

    public class ChartArea
    {
        public ChartArea(string name) { Name = name; }
        public string Name { get; }
        public Color BackColor { get; set; }
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
    }

    public class DataPoint
    {
        public string XLabel { get; set; }
        public double YValue { get; set; }
    }

    public class DataPointCollection : Collection<DataPoint>
    {
        internal Chart Owner;
        public DataPoint AddXY(object x, object y)
        {
            var p = new DataPoint { XLabel = Convert.ToString(x), YValue = Convert.ToDouble(y) };
            Add(p);
            Owner?.Invalidate();
            return p;
        }
    }

    public class Series
    {
        public Series(string name) { Name = name; }
        public string Name { get; }
        public SeriesChartType ChartType { get; set; }
        /// <summary>
        /// Every series starts as SteelBlue here, whereas the real Chart gives uncoloured series
        /// distinct palette colours.
        /// </summary>
        public Color Color { get; set; } = Color.SteelBlue;
        public int BorderWidth { get; set; } = 1;
        public ChartValueType XValueType { get; set; }
        public DataPointCollection Points { get; } = new DataPointCollection();
    }

    public class Legend
    {
        public Legend(string name) { Name = name; }
        public string Name { get; }
        public Docking Docking { get; set; }
        public StringAlignment Alignment { get; set; }
        public Color BackColor { get; set; }
    }

    public class NamedCollection<T> : Collection<T>
    {
        private readonly Func<T, string> name;
        internal NamedCollection(Func<T, string> name) { this.name = name; }
        /// <summary>
        /// An unknown name throws InvalidOperationException from First here, whereas the real chart
        /// collections throw ArgumentException.
        /// </summary>
        public T this[string key] => this.First(x => name(x) == key);
    }

    public class Chart : Control
    {
        public Chart()
        {
            Series = new SeriesCollection(this);
            DoubleBuffered = true;
        }

        public Color BorderlineColor { get; set; }
        public ChartDashStyle BorderlineDashStyle { get; set; }
        public int BorderlineWidth { get; set; }
        public NamedCollection<ChartArea> ChartAreas { get; } = new NamedCollection<ChartArea>(a => a.Name);
        public SeriesCollection Series { get; }
        public NamedCollection<Legend> Legends { get; } = new NamedCollection<Legend>(l => l.Name);

        public class SeriesCollection : NamedCollection<Series>
        {
            private readonly Chart chart;
            internal SeriesCollection(Chart chart) : base(s => s.Name) { this.chart = chart; }
            protected override void InsertItem(int index, Series item) { item.Points.Owner = chart; base.InsertItem(index, item); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            // The plot area uses fixed margins and ignores the ChartArea settings, unlike the real
            // Chart, which lays out and styles each ChartArea.
            var area = new Rectangle(40, 24, Math.Max(1, Width - 60), Math.Max(1, Height - 54));
            g.FillRectangle(Brushes.White, area);
            int x = area.Left;
            foreach (var s in Series)
            {
                using (var b = new SolidBrush(s.Color)) g.DrawString(s.Name, Font, b, x, 4);
                x += 120;
            }
            double max = Math.Max(1, Series.SelectMany(s => s.Points).Select(p => p.YValue).DefaultIfEmpty(0).Max());
            foreach (var s in Series.Where(s => s.Points.Count > 0))
            {
                var pts = s.Points.Select((p, i) => new PointF(
                    area.Left + (s.Points.Count == 1 ? 0 : i * area.Width / (float)(s.Points.Count - 1)),
                    area.Bottom - (float)(p.YValue / max * area.Height))).ToArray();
                using (var pen = new Pen(s.Color, Math.Max(1, s.BorderWidth)))
                    if (pts.Length > 1) g.DrawLines(pen, pts);
            }
            var first = Series.FirstOrDefault(s => s.Points.Count > 0);
            if (first != null)
                for (int i = 0; i < first.Points.Count; i++)
                    g.DrawString(first.Points[i].XLabel, Font, Brushes.DimGray,
                        area.Left + (first.Points.Count == 1 ? 0 : i * area.Width / (float)(first.Points.Count - 1)) - 12, area.Bottom + 4);
        }
    }
}
