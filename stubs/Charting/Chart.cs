// Stand-in for the chart control of System.Windows.Forms.DataVisualization: Mono's copy is an
// empty shell and no served package has it. It holds the members the program's form sets and
// calls; it draws each series as a plain line or as points, scaled to the data of its axis, with
// the title and the series names, on screen and in SaveImage. The other settings are kept, not
// drawn.
using System.Collections;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public enum SeriesChartType { Point, Line }
    public enum MarkerStyle { None, Square }
    public enum AxisType { Primary, Secondary }
    public enum Docking { Bottom }
    public enum DateTimeIntervalType { Auto, Years }
    public enum AreaAlignmentOrientations { All }

    public class Chart : Control, ISupportInitialize
    {
        public Chart()
        {
            ChartAreas = new Collection<ChartArea>();
            Legends = new Collection<Legend>();
            Series = new Collection<Series>();
            Titles = new Collection<Title>();
            BackColor = Color.White;
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
        }

        public Collection<ChartArea> ChartAreas { get; private set; }
        public Collection<Legend> Legends { get; private set; }
        public Collection<Series> Series { get; private set; }
        public Collection<Title> Titles { get; private set; }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>
        /// Draws the chart at its size into an image file, written through a managed stream.
        /// </summary>
        public void SaveImage(string fileName, ImageFormat format)
        {
            using (var bitmap = new Bitmap(Math.Max(Width, 1), Math.Max(Height, 1)))
            using (var stream = new FileStream(fileName, FileMode.Create))
            {
                using (var graphics = Graphics.FromImage(bitmap)) Draw(graphics);
                bitmap.Save(stream, format);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Draw(e.Graphics);
        }

        private void Draw(Graphics g)
        {
            g.Clear(BackColor);
            float top = 4;
            foreach (Title title in Titles)
            {
                g.DrawString(title.Text, title.Font, Brushes.Black, 4, top);
                top += title.Font.GetHeight(g) + 2;
            }
            // The series names under the plot, each in its colour.
            float x = 4, legendTop = Height - Font.GetHeight(g) - 4;
            foreach (Series s in Series)
            {
                using (var brush = new SolidBrush(s.Color)) g.DrawString(s.Name, Font, brush, x, legendTop);
                x += g.MeasureString(s.Name, Font).Width + 8;
            }
            var plot = new RectangleF(40, top + 4, Width - 80, legendTop - top - 28);
            if (plot.Width < 10 || plot.Height < 10) return;
            g.DrawRectangle(Pens.Gray, plot.X, plot.Y, plot.Width, plot.Height);
            var xs = Finite(Series.SelectMany(s => s.Points).Select(p => p.XValue));
            if (xs.Count == 0) return;
            double minX = xs.Min(), maxX = xs.Max();
            foreach (AxisType axis in new[] { AxisType.Primary, AxisType.Secondary })
            {
                var onAxis = Series.Where(s => s.YAxisType == axis).ToList();
                var ys = Finite(onAxis.SelectMany(s => s.Points).Select(p => p.YValues[0]));
                if (ys.Count == 0) continue;
                double minY = ys.Min(), maxY = ys.Max();
                float labelX = axis == AxisType.Primary ? 0 : plot.Right + 2;
                g.DrawString(Label(maxY), Font, Brushes.Black, labelX, plot.Top);
                g.DrawString(Label(minY), Font, Brushes.Black, labelX, plot.Bottom - Font.GetHeight(g));
                foreach (Series s in onAxis)
                {
                    var screen = s.Points.Select(p => new PointF(
                        plot.Left + Scale(p.XValue, minX, maxX) * plot.Width,
                        plot.Bottom - Scale(p.YValues[0], minY, maxY) * plot.Height)).ToArray();
                    using (var pen = new Pen(s.Color, Math.Max(1, s.BorderWidth)))
                    using (var brush = new SolidBrush(s.Color))
                    {
                        if (s.ChartType == SeriesChartType.Line && screen.Length > 1) g.DrawLines(pen, screen);
                        else foreach (PointF p in screen) g.FillRectangle(brush, p.X - 2, p.Y - 2, 4, 4);
                    }
                }
            }
        }

        private static System.Collections.Generic.List<double> Finite(System.Collections.Generic.IEnumerable<double> values)
        {
            return values.Where(v => !double.IsNaN(v) && !double.IsInfinity(v)).ToList();
        }

        private static float Scale(double value, double min, double max)
        {
            if (double.IsNaN(value) || double.IsInfinity(value)) return 0;
            return max > min ? (float)((value - min) / (max - min)) : 0.5f;
        }

        private static string Label(double value)
        {
            return value.ToString("G3");
        }
    }

    public class Series
    {
        public Series() : this("") { }

        public Series(string name)
        {
            Name = name;
            Points = new DataPointCollection();
            // Every series starts blue here, so series left at their default colour all draw
            // alike; the real chart leaves the colour empty and gives each such series its own
            // colour from its palette.
            Color = Color.Blue;
            BorderWidth = 1;
            MarkerSize = 5;
        }

        public string Name { get; set; }
        public string ChartArea { get; set; }
        /// <summary>
        /// AddXY returns nothing in this stub, where the real method returns the index of the point
        /// it added; it also takes any number of y values, without the real check against the
        /// series' YValuesPerPoint.
        /// </summary>
        public string Legend { get; set; }
        /// <summary>
        /// This defaults to Point here, the first member of the enum, while the real series
        /// defaults to Column, a type this stub cannot draw.
        /// </summary>
        public SeriesChartType ChartType { get; set; }
        public Color Color { get; set; }
        public MarkerStyle MarkerStyle { get; set; }
        public int BorderWidth { get; set; }
        public int MarkerSize { get; set; }
        public AxisType YAxisType { get; set; }
        public DataPointCollection Points { get; private set; }
    }

    public class DataPointCollection : Collection<DataPoint>
    {
        /// <summary>
        /// A date becomes its OLE automation number, as on the real chart; y values given as an
        /// array count one by one.
        /// </summary>
        public void AddXY(object xValue, params object[] yValue)
        {
            var y = yValue.SelectMany(v => v is IEnumerable && !(v is string) ? ((IEnumerable)v).Cast<object>() : new[] { v });
            Add(new DataPoint(ToDouble(xValue), y.Select(ToDouble).ToArray()));
        }

        private static double ToDouble(object value)
        {
            return value is DateTime ? ((DateTime)value).ToOADate() : Convert.ToDouble(value);
        }
    }

    public class DataPoint
    {
        public DataPoint(double xValue, double[] yValues)
        {
            XValue = xValue;
            YValues = yValues;
        }

        public double XValue { get; set; }
        public double[] YValues { get; set; }
    }

    public class ChartArea
    {
        public ChartArea()
        {
            AxisX = new Axis();
            AxisY = new Axis();
            AxisY2 = new Axis();
        }

        public string Name { get; set; }
        public AreaAlignmentOrientations AlignmentOrientation { get; set; }
        public Axis AxisX { get; private set; }
        public Axis AxisY { get; private set; }
        public Axis AxisY2 { get; private set; }
    }

    public class Axis
    {
        public Axis()
        {
            LabelStyle = new LabelStyle();
            MajorGrid = new Grid();
            MinorGrid = new Grid();
            MajorTickMark = new Grid();
        }

        public string Title { get; set; }
        public Font TitleFont { get; set; }
        public bool IsLabelAutoFit { get; set; }
        public bool IsLogarithmic { get; set; }
        public int LabelAutoFitMaxFontSize { get; set; }
        public int LabelAutoFitMinFontSize { get; set; }
        /// <summary>
        /// Minimum and Maximum start at 0 here, where the real axis starts them at NaN to mean
        /// automatic; this stub scales to the data whatever they hold.
        /// </summary>
        public double Minimum { get; set; }
        public double Maximum { get; set; }
        public LabelStyle LabelStyle { get; private set; }
        public Grid MajorGrid { get; private set; }
        public Grid MinorGrid { get; private set; }
        public Grid MajorTickMark { get; private set; }
    }

    public class LabelStyle
    {
        public Font Font { get; set; }
    }

    /// <summary>
    /// Grid lines and tick marks share these settings.
    /// </summary>
    public class Grid
    {
        public bool Enabled { get; set; }
        public double Interval { get; set; }
        public DateTimeIntervalType IntervalType { get; set; }
    }

    public class Legend
    {
        public string Name { get; set; }
        /// <summary>
        /// This defaults to Bottom here and the real legend to Right; this stub draws the series
        /// names along the bottom whatever is set.
        /// </summary>
        public Docking Docking { get; set; }
        public Font Font { get; set; }
        public bool IsTextAutoFit { get; set; }
    }

    public class Title
    {
        public Title()
        {
            Text = "";
            Font = Control.DefaultFont;
        }

        public string Name { get; set; }
        public string Text { get; set; }
        public Font Font { get; set; }
    }
}
