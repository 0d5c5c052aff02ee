/*
 * Checks a DevExpress ChartControl in three ways: its type converter hides
 * RuntimeSeriesSelectionMode until RuntimeSelection is on, its license validates as a Charts trial
 * that leaves visible marks in the rendered image, and clicks found by scanning a rendered line
 * chart select the series, a point, or nothing.
 */
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraCharts;
using Xunit;

namespace Charts.Tests {
    public class ChartControlTests {
        /// <summary>
        /// Exposes the protected OnMouseClick so a test can send a single left click at a point
        /// without showing the control in a window.
        /// </summary>
        sealed class ClickableChart : ChartControl {
            public void ClickAt(Point point) {
                OnMouseClick(new MouseEventArgs(MouseButtons.Left, 1, point.X, point.Y, 0));
            }
        }

        static ClickableChart LineChart() {
            ClickableChart chart = new ClickableChart { Size = new Size(400, 300) };
            Series series = new Series("www.seotools.example", ViewType.Line);
            series.Points.Add(new SeriesPoint("01/01", 5.0));
            series.Points.Add(new SeriesPoint("02/01", 3.0));
            series.Points.Add(new SeriesPoint("03/01", 8.0));
            chart.Series.Add(series);
            return chart;
        }

        /// <summary>
        /// Copies the bitmap loaded from the exported PNG, so the returned image does not keep the
        /// temporary file open as a bitmap read from a file does.
        /// </summary>
        static Bitmap Render(ChartControl chart) {
            string file = Path.GetTempFileName();
            chart.ExportToImage(file, ImageFormat.Png);
            using (Bitmap saved = new Bitmap(file))
                return new Bitmap(saved);
        }

        /// <summary>
        /// Compares ARGB values because Color equality also compares whether a color is a named
        /// one; the click test relies on the series being drawn in RoyalBlue.
        /// </summary>
        static bool IsSeriesColor(Color color) {
            return color.ToArgb() == Color.RoyalBlue.ToArgb();
        }

        [Fact]
        public void ConverterHidesSelectionModeWhileRuntimeSelectionIsOff() {
            ChartControl chart = new ChartControl();
            TypeConverter converter = TypeDescriptor.GetConverter(chart);

            // Find is case-sensitive here, so the names must match the property names exactly.
            Assert.Null(converter.GetProperties(chart).Find("RuntimeSeriesSelectionMode", false));
            Assert.NotNull(converter.GetProperties(chart).Find("RuntimeSelection", false));
            chart.RuntimeSelection = true;
            Assert.NotNull(converter.GetProperties(chart).Find("RuntimeSeriesSelectionMode", false));
        }

        [Fact]
        public void ChartsRunAsTrialAndSayItOnTheChart() {
            ChartControl chart = new ChartControl { Size = new Size(300, 200) };
            DXLicense license = Assert.IsType<DXLicense>(LicenseManager.Validate(typeof(ChartControl), chart));

            Assert.True(license.IsTrial);
            Assert.Equal(ProductKind.Charts, license.Product);
            using (Bitmap image = Render(chart)) {
                bool notice = false;
                // Looks for any non-white pixel in the leftmost 120 columns of the bottom 16 rows;
                // for the 300x200 chart that is rows 184 to 199.
                for (int x = 0; x < 120 && !notice; x++)
                    for (int y = image.Height - 16; y < image.Height; y++)
                        notice |= image.GetPixel(x, y).ToArgb() != Color.White.ToArgb();
                Assert.True(notice);
            }
        }

        [Fact]
        public void ClickSelectsTheSeriesOrThePointUnderIt() {
            ClickableChart chart = LineChart();
            chart.RuntimeSelection = true;
            Point onLine = Point.Empty, onPoint = Point.Empty;
            using (Bitmap image = Render(chart)) {
                for (int x = 1; x < image.Width - 1; x++) {
                    for (int y = 1; y < image.Height - 1; y++) {
                        if (!IsSeriesColor(image.GetPixel(x, y)))
                            continue;
                        // A series-colored pixel whose whole 3x3 neighbourhood is series-colored
                        // is taken as a point marker, any other series pixel as the line. With x
                        // as the outer loop the first marker found is the leftmost, which the
                        // assertion on Points[0] depends on; x > 150 keeps the line click away
                        // from that marker. A spot never found stays Point.Empty, the top-left
                        // corner.
                        bool solid = true;
                        for (int dx = -1; dx <= 1; dx++)
                            for (int dy = -1; dy <= 1; dy++)
                                solid &= IsSeriesColor(image.GetPixel(x + dx, y + dy));
                        if (solid && onPoint.IsEmpty)
                            onPoint = new Point(x, y);
                        else if (!solid && onLine.IsEmpty && x > 150)
                            onLine = new Point(x, y);
                    }
                }
            }

            // In the default selection mode a click selects the whole series; after switching to
            // Point mode a click on a marker selects that point, and a click near the corner, away
            // from any series, clears the selection.
            chart.ClickAt(onLine);
            Assert.Same(chart.Series[0], chart.SelectedItem);
            chart.RuntimeSeriesSelectionMode = SeriesSelectionMode.Point;
            chart.ClickAt(onPoint);
            Assert.Same(chart.Series[0].Points[0], chart.SelectedItem);
            chart.ClickAt(new Point(2, 2));
            Assert.Null(chart.SelectedItem);
        }
    }
}
