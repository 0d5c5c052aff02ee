/*
 * Each renderer is a one-shot snapshot of the chart. Its constructor takes the shown series,
 * collects the distinct argument texts in first-seen order (a text's index is its X position),
 * finds the span of the first values, resolves the axis bounds against any AxisRange overrides,
 * and lays out the title, legend and plot rectangles. Draw then paints titles, axes, the series
 * clipped to the plot, and the legend from that layout. PointAt and SeriesAt reuse the same
 * Positions mapping, so a hit matches what a renderer with the same bounds drew. Nothing is kept
 * between renderers.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;

namespace DevExpress.XtraCharts.Native {
    /// <summary>
    /// Lays out and draws one chart into a rectangle: titles on top, a legend of series names on
    /// the right, and the XY plot with its two axes; arguments are placed along X in the order
    /// they first appear. The same layout answers the hit tests of runtime selection.
    /// </summary>
    public sealed class ChartRenderer {
        /// <summary>
        /// Each series gets its colour from its index modulo 10, so the eleventh series reuses the
        /// first colour; the legend uses the same index, so each swatch matches its line.
        /// </summary>
        static readonly Color[] Palette = {
            Color.RoyalBlue, Color.OrangeRed, Color.SeaGreen, Color.DarkViolet, Color.Goldenrod,
            Color.Teal, Color.Crimson, Color.SaddleBrown, Color.SlateGray, Color.OliveDrab
        };
        /// <summary>
        /// Pixel radius used by both the point and the segment hit tests.
        /// </summary>
        const int HitDistance = 6;

        readonly ChartControl chart;
        readonly Graphics graphics;
        readonly Rectangle bounds;
        readonly IList<Series> series;
        /// <summary>
        /// A text's index is its X coordinate, so points from different series with equal argument
        /// text share an X position.
        /// </summary>
        readonly List<string> arguments = new List<string>();
        readonly XYDiagram diagram;
        readonly Font font;
        Rectangle plot;
        Rectangle legend;
        int titlesBottom;

        public ChartRenderer(ChartControl chart, Graphics graphics, Rectangle bounds) {
            this.chart = chart;
            this.graphics = graphics;
            this.bounds = bounds;
            this.font = chart.Font;
            // A diagram that is not an XYDiagram falls back to a default one, so the axes use
            // default settings.
            diagram = chart.Diagram as XYDiagram ?? new XYDiagram();
            series = chart.GetShownSeries();
            // Both bounds start at 0, so the automatic Y span always includes zero: values 7, 4
            // and 2 give 0..7.
            double yMin = 0, yMax = 0;
            foreach (Series item in series) {
                foreach (SeriesPoint point in item.Points) {
                    // The first occurrence fixes the index, so the order of series, then of points
                    // within each series, decides the order along X.
                    if (!arguments.Contains(point.ArgumentText))
                        arguments.Add(point.ArgumentText);
                    if (point.Values.Length > 0) {
                        yMin = Math.Min(yMin, point.Values[0]);
                        yMax = Math.Max(yMax, point.Values[0]);
                    }
                }
            }
            // With 3 arguments the automatic X span is −0.5..2.5, which centres each argument
            // index in its own slot.
            XMin = diagram.AxisX.Range.MinOr(-0.5);
            XMax = diagram.AxisX.Range.MaxOr(Math.Max(arguments.Count, 1) - 0.5);
            YMin = diagram.AxisY.Range.MinOr(yMin);
            // The automatic top adds 10% headroom: 0..7 becomes 0..7.7. With no data, or only
            // zeros, the span is 0..1.
            YMax = diagram.AxisY.Range.MaxOr(yMax > yMin ? yMax + (yMax - yMin) / 10 : yMin + 1);
            // Set bounds can be equal or inverted; without these guards Map would divide by zero
            // or by a negative span.
            if (XMax <= XMin) XMax = XMin + 1;
            if (YMax <= YMin) YMax = YMin + 1;
            Layout();
        }

        public double XMin { get; private set; }
        public double XMax { get; private set; }
        public double YMin { get; private set; }
        public double YMax { get; private set; }

        void Layout() {
            int top = bounds.Top + 4;
            foreach (ChartTitle title in chart.Titles)
                top += (int)graphics.MeasureString(title.Text ?? string.Empty, TitleFont(title)).Height + 2;
            titlesBottom = top;
            int legendWidth = 0;
            foreach (Series item in series)
                legendWidth = Math.Max(legendWidth, (int)graphics.MeasureString(item.Name ?? string.Empty, font).Width + 26);
            legend = new Rectangle(bounds.Right - legendWidth - 6, top + 6, legendWidth, series.Count * (font.Height + 4));
            int left = bounds.Left + 56;
            // With no series the legend width is 0, so the plot extends almost to the right edge.
            int right = (legendWidth > 0 ? legend.Left : bounds.Right) - 10;
            int bottom = bounds.Bottom - 44;
            // Both sides are kept at 10 pixels or more, so even a tiny control has a non-empty
            // plot to map into.
            plot = new Rectangle(left, top + 8, Math.Max(right - left, 10), Math.Max(bottom - top - 8, 10));
        }

        static Font TitleFont(ChartTitle title) {
            // A title without a font is measured and drawn in 12-point sans serif.
            return title.Font ?? new Font(FontFamily.GenericSansSerif, 12f);
        }

        PointF Map(int argumentIndex, double value) {
            // With plot.Left 56, plot.Width 300 and an X span of −0.5..2.5, index 1 maps to 56 +
            // 1.5/3×300 = 206.
            float x = (float)(plot.Left + (argumentIndex - XMin) / (XMax - XMin) * plot.Width);
            double t = (value - YMin) / (YMax - YMin);
            // With Reverse set, YMin sits at the top. In the example program, value 2 is drawn
            // above value 7.
            float y = diagram.AxisY.Reverse ? (float)(plot.Top + t * plot.Height) : (float)(plot.Bottom - t * plot.Height);
            return new PointF(x, y);
        }

        List<KeyValuePair<SeriesPoint, PointF>> Positions(Series item) {
            List<KeyValuePair<SeriesPoint, PointF>> result = new List<KeyValuePair<SeriesPoint, PointF>>();
            foreach (SeriesPoint point in item.Points) {
                if (point.Values.Length > 0)
                    result.Add(new KeyValuePair<SeriesPoint, PointF>(point, Map(arguments.IndexOf(point.ArgumentText), point.Values[0])));
            }
            return result;
        }

        public void Draw(object selected) {
            graphics.SmoothingMode = SmoothingMode.AntiAlias;
            DrawTitles();
            DrawAxes();
            // Lines and markers outside a set axis range are clipped to the plot. The state is
            // restored before the legend, which lies outside the plot.
            GraphicsState state = graphics.Save();
            graphics.SetClip(plot);
            for (int i = 0; i < series.Count; i++) {
                Color color = Palette[i % Palette.Length];
                List<KeyValuePair<SeriesPoint, PointF>> points = Positions(series[i]);
                // Selection is matched by reference, so only the very series object stored as
                // SelectedItem is drawn at 4 pixels instead of 2.
                using (Pen pen = new Pen(color, series[i] == selected ? 4f : 2f)) {
                    for (int p = 1; p < points.Count; p++)
                        graphics.DrawLine(pen, points[p - 1].Value, points[p].Value);
                }
                using (Brush brush = new SolidBrush(color)) {
                    foreach (KeyValuePair<SeriesPoint, PointF> point in points) {
                        // A selected point gets a radius of 7 instead of 3.
                        float radius = point.Key == selected ? 7f : 3f;
                        graphics.FillEllipse(brush, point.Value.X - radius, point.Value.Y - radius, radius * 2, radius * 2);
                    }
                }
            }
            graphics.Restore(state);
            DrawLegend();
        }

        void DrawTitles() {
            int top = bounds.Top + 4;
            using (StringFormat format = new StringFormat { Alignment = StringAlignment.Center }) {
                foreach (ChartTitle title in chart.Titles) {
                    Font titleFont = TitleFont(title);
                    // The titles advance the same way as in Layout, so the drawn titles end where
                    // the plot's top was computed.
                    int height = (int)graphics.MeasureString(title.Text ?? string.Empty, titleFont).Height;
                    graphics.DrawString(title.Text, titleFont, Brushes.Black, new RectangleF(bounds.Left, top, bounds.Width, height), format);
                    top += height + 2;
                }
            }
        }

        void DrawAxes() {
            graphics.DrawRectangle(Pens.Gray, plot);
            const int ticks = 5;
            for (int i = 0; i <= ticks; i++) {
                // Six grid lines are drawn at even steps that include both ends: for 0..7.7 they
                // fall at 0, 1.54, 3.08, 4.62, 6.16 and 7.7.
                double value = YMin + (YMax - YMin) * i / ticks;
                // Only the Y of the mapped point is used.
                PointF at = Map(0, value);
                string text = value.ToString("0.##", CultureInfo.CurrentCulture);
                SizeF size = graphics.MeasureString(text, font);
                graphics.DrawLine(Pens.Gainsboro, plot.Left, at.Y, plot.Right, at.Y);
                graphics.DrawString(text, font, Brushes.Black, plot.Left - size.Width - 2, at.Y - size.Height / 2);
            }
            // Labels are thinned assuming each needs about five font heights of width. For 30
            // arguments, a font height of 13 and a plot width of 300, the step is ceil(6.5) = 7,
            // so every seventh label is shown.
            int step = Math.Max(1, (int)Math.Ceiling(arguments.Count * (double)font.Height * 5 / Math.Max(plot.Width, 1)));
            for (int i = 0; i < arguments.Count; i += step) {
                PointF at = Map(i, YMin);
                // Labels whose slot falls outside a zoomed X range are skipped, with a one-pixel
                // tolerance.
                if (at.X < plot.Left - 1 || at.X > plot.Right + 1)
                    continue;
                SizeF size = graphics.MeasureString(arguments[i], font);
                graphics.DrawString(arguments[i], font, Brushes.Black, at.X - size.Width / 2, plot.Bottom + 2);
            }
            DrawAxisTitle(diagram.AxisX.Title, new PointF(plot.Left + plot.Width / 2f, plot.Bottom + font.Height + 6), false);
            DrawAxisTitle(diagram.AxisY.Title, new PointF(bounds.Left + 2, plot.Top + plot.Height / 2f), true);
        }

        void DrawAxisTitle(AxisTitle title, PointF at, bool vertical) {
            if (string.IsNullOrEmpty(title.Text))
                return;
            Font titleFont = title.Font ?? font;
            SizeF size = graphics.MeasureString(title.Text, titleFont);
            GraphicsState state = graphics.Save();
            // Translating first and then rotating by −90 makes the Y title read from bottom to
            // top, centred on the anchor along its length.
            graphics.TranslateTransform(at.X, at.Y);
            if (vertical)
                graphics.RotateTransform(-90);
            graphics.DrawString(title.Text, titleFont, Brushes.DimGray, -size.Width / 2, 0);
            graphics.Restore(state);
        }

        void DrawLegend() {
            int y = legend.Top;
            for (int i = 0; i < series.Count; i++) {
                using (Brush brush = new SolidBrush(Palette[i % Palette.Length]))
                    graphics.FillRectangle(brush, legend.Left, y + font.Height / 2 - 4, 16, 8);
                graphics.DrawString(series[i].Name, font, Brushes.Black, legend.Left + 20, y);
                y += font.Height + 4;
            }
        }

        /// <summary>
        /// The point drawn within a few pixels of location, or null.
        /// </summary>
        public SeriesPoint PointAt(Point location) {
            // The first hit in series order wins, so where points overlap the earlier series is
            // picked.
            foreach (Series item in series) {
                foreach (KeyValuePair<SeriesPoint, PointF> point in Positions(item)) {
                    if (Distance(location, point.Value) <= HitDistance)
                        return point.Key;
                }
            }
            return null;
        }

        /// <summary>
        /// The series whose line or points pass within a few pixels of location, or null.
        /// </summary>
        public Series SeriesAt(Point location) {
            foreach (Series item in series) {
                List<KeyValuePair<SeriesPoint, PointF>> points = Positions(item);
                for (int p = 0; p < points.Count; p++) {
                    if (Distance(location, points[p].Value) <= HitDistance)
                        return item;
                    // Each segment is tested as well as its end points, so clicking a line between
                    // points selects its series.
                    if (p > 0 && SegmentDistance(location, points[p - 1].Value, points[p].Value) <= HitDistance)
                        return item;
                }
            }
            return null;
        }

        static double Distance(Point a, PointF b) {
            double dx = a.X - b.X, dy = a.Y - b.Y;
            return Math.Sqrt(dx * dx + dy * dy);
        }

        static double SegmentDistance(Point p, PointF a, PointF b) {
            double dx = b.X - a.X, dy = b.Y - a.Y;
            double length = dx * dx + dy * dy;
            // The projection parameter t is clamped to 0..1 so that the nearest point lies on the
            // segment itself; a zero-length segment measures the distance to a.
            double t = length == 0 ? 0 : Math.Max(0, Math.Min(1, ((p.X - a.X) * dx + (p.Y - a.Y) * dy) / length));
            return Distance(p, new PointF((float)(a.X + t * dx), (float)(a.Y + t * dy)));
        }
    }
}
