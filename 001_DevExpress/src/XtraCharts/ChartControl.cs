/*
 * Holds the chart model (the user's series, a series template, titles, a diagram and an optional
 * data source) and draws it by building a new ChartRenderer for every paint, export, wheel zoom
 * and click, so layout always comes from the current state. GetShownSeries merges the stored
 * series with series generated from a bound DataTable or DataView, and the renderer calls it when
 * it is constructed. Setting Diagram, DataSource or SeriesDataMember, or changing the series
 * collection, invalidates the control. Painting is suspended between BeginInit and the matching
 * EndInit. The licence is fetched once, in the constructor, and every Draw checks it to decide on
 * the trial notice.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.About;
using DevExpress.Utils.Win;
using DevExpress.XtraCharts.Design;
using DevExpress.XtraCharts.Native;

namespace DevExpress.XtraCharts {
    /// <summary>
    /// A Windows Forms chart: titles, an XY diagram with two axes and line series, drawn by
    /// ChartRenderer. It asks LicenseManager for its licence when created and shows a trial
    /// notice while the licence is a trial one.
    /// </summary>
    [TypeConverter(typeof(ChartControlTypeConverter))]
    [LicenseProvider(typeof(DXChartsLicenseProvider))]
    public class ChartControl : Control, ISupportInitialize {
        /// <summary>
        /// Fixed for the control's lifetime; IsTrial counts any licence that is not a DXLicense as
        /// a trial.
        /// </summary>
        readonly License license;
        readonly SeriesCollection series;
        readonly SeriesBase seriesTemplate = new SeriesBase();
        readonly ChartTitleCollection titles = new ChartTitleCollection();
        Diagram diagram = new XYDiagram();
        object dataSource;
        string seriesDataMember = string.Empty;
        object selectedItem;
        int initCount;

        public ChartControl() {
            // LicenseManager.Validate uses the provider named by the class's LicenseProvider
            // attribute and throws if no licence is granted, in which case the control is never
            // built.
            license = LicenseManager.Validate(typeof(ChartControl), this);
            // The collection is given this control so that adding, removing or clearing series
            // invalidates it.
            series = new SeriesCollection(this);
            // UserPaint with AllPaintingInWmPaint routes all drawing through OnPaint, and double
            // buffering avoids flicker; ResizeRedraw is needed because the whole layout depends on
            // the client size.
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = Color.White;
        }

        public bool RuntimeSelection { get; set; }
        public SeriesSelectionMode RuntimeSeriesSelectionMode { get; set; }
        public string AppearanceName { get; set; }
        public SeriesCollection Series { get { return series; } }
        public SeriesBase SeriesTemplate { get { return seriesTemplate; } }
        public ChartTitleCollection Titles { get { return titles; } }

        /// <summary>
        /// The series or, in Point mode, the SeriesPoint picked by the last click while
        /// RuntimeSelection is on; null when nothing is picked.
        /// </summary>
        public object SelectedItem { get { return selectedItem; } }

        /// <summary>
        /// Hidden from the property grid. The setter replaces the whole collection, and a null
        /// value leaves it empty; each Clear and Add repaints through the collection hooks.
        /// </summary>
        [Browsable(false)]
        public Series[] SeriesSerializable {
            // ToArray builds a new array, so editing the returned array does not change the chart.
            get { return series.ToArray(); }
            set {
                series.Clear();
                if (value != null)
                    series.AddRange(value);
            }
        }

        public Diagram Diagram {
            get { return diagram; }
            set { diagram = value; Invalidate(); }
        }

        public object DataSource {
            get { return dataSource; }
            set { dataSource = value; Invalidate(); }
        }

        public string SeriesDataMember {
            get { return seriesDataMember; }
            // Null is stored as the empty string so that GetShownSeries can test Length without a
            // null check.
            set { seriesDataMember = value ?? string.Empty; Invalidate(); }
        }

        /// <summary>
        /// The series to draw: the Series collection, then one series a distinct SeriesDataMember
        /// value of the bound table, built from SeriesTemplate with one point a row.
        /// </summary>
        internal IList<Series> GetShownSeries() {
            // The user's series come first and generated series follow, and the renderer's palette
            // colours follow this order.
            List<Series> result = new List<Series>(series.ToArray());
            DataTable table = dataSource as DataTable;
            // ToTable on a DataView keeps only the rows the view shows, in the view's order, so
            // its filter and sort decide which points are made.
            if (table == null && dataSource is DataView)
                table = ((DataView)dataSource).ToTable();
            // Nothing is generated unless both a table and a series member are present.
            if (table == null || seriesDataMember.Length == 0)
                return result;
            // A null result, when the template has no argument member, gives every generated point
            // a null argument.
            string argumentMember = ColumnName(table, seriesTemplate.ArgumentDataMember);
            string seriesMember = ColumnName(table, seriesDataMember);
            Dictionary<string, Series> bySeries = new Dictionary<string, Series>();
            foreach (DataRow row in table.Rows) {
                // Rows are grouped by the text of the series column; a DBNull cell converts to the
                // empty string and groups under that name.
                string name = Convert.ToString(row[seriesMember]);
                Series item;
                // The first row with a given name creates that series, so series appear in
                // first-seen order: rows with names A, B, A give series A with two points and
                // series B with one.
                if (!bySeries.TryGetValue(name, out item)) {
                    item = new Series(name, ViewType.Line);
                    // The generated series gets the template's view object itself, not a copy.
                    item.View = seriesTemplate.View;
                    bySeries.Add(name, item);
                    result.Add(item);
                }
                // There is one value per value data member. With no members the point has an empty
                // Values array, and the renderer skips such points.
                double[] values = new double[seriesTemplate.ValueDataMembers.Count];
                for (int i = 0; i < values.Length; i++)
                    values[i] = Convert.ToDouble(row[ColumnName(table, seriesTemplate.ValueDataMembers[i])]);
                // A null argument has the ArgumentText "", so all such points share a single X
                // slot.
                item.Points.Add(new SeriesPoint(argumentMember == null ? null : row[argumentMember], values));
            }
            return result;
        }

        static string ColumnName(DataTable table, string member) {
            if (string.IsNullOrEmpty(member))
                return null;
            // For a table named Sales, the member "Sales.Month" becomes "Month" and "Month" stays
            // "Month"; null or empty gives null.
            string prefix = table.TableName + ".";
            return member.StartsWith(prefix, StringComparison.Ordinal) ? member.Substring(prefix.Length) : member;
        }

        public void BeginInit() {
            // The counter allows nested BeginInit and EndInit pairs; OnPaint draws nothing while
            // it is above zero.
            initCount++;
        }

        public void EndInit() {
            // An extra EndInit never drives the count below zero, and reaching zero triggers one
            // repaint.
            if (initCount > 0)
                initCount--;
            if (initCount == 0)
                Invalidate();
        }

        internal bool IsTrial {
            get {
                DXLicense dxLicense = license as DXLicense;
                return dxLicense == null || dxLicense.IsTrial;
            }
        }

        /// <summary>
        /// Draws the whole chart, trial notice included, into graphics within bounds.
        /// </summary>
        public void Draw(Graphics graphics, Rectangle bounds) {
            // A new renderer recomputes the shown series, the axis bounds and the layout from the
            // current state.
            ChartRenderer renderer = new ChartRenderer(this, graphics, bounds);
            renderer.Draw(selectedItem);
            // The notice is drawn after the chart so that it lies on top of it.
            if (IsTrial)
                TrialNoticePainter.Draw(graphics, bounds, ProductKind.Charts);
        }

        protected override void OnPaint(PaintEventArgs e) {
            base.OnPaint(e);
            if (initCount == 0)
                Draw(e.Graphics, ClientRectangle);
        }

        public void ExportToImage(string filePath, ImageFormat format) {
            // A control with no size is exported at 640×480; otherwise the export uses the
            // control's size, which is 480×320 in the example program.
            Size size = Width > 0 && Height > 0 ? Size : new Size(640, 480);
            using (Bitmap bitmap = new Bitmap(size.Width, size.Height)) {
                using (Graphics graphics = Graphics.FromImage(bitmap)) {
                    // A new Bitmap starts fully transparent, so it is filled with BackColor
                    // (white, as set in the constructor) before drawing.
                    graphics.Clear(BackColor);
                    Draw(graphics, new Rectangle(Point.Empty, size));
                }
                // The image is saved after the Graphics object is disposed, and a null format
                // falls back to PNG.
                bitmap.Save(filePath, format ?? ImageFormat.Png);
            }
        }

        /// <summary>
        /// With zooming enabled, each wheel notch narrows (forward) or widens (back) the shown
        /// range of both axes around its middle.
        /// </summary>
        protected override void OnMouseWheel(MouseEventArgs e) {
            base.OnMouseWheel(e);
            XYDiagram xy = diagram as XYDiagram;
            if (xy == null || !xy.EnableZooming || e.Delta == 0)
                return;
            // For a range of 0..10, one step forward gives a half-width of 5×0.8 = 4, so the range
            // becomes 1..9. One step back gives a half-width of 6.25, so it becomes −1.25..11.25.
            // Because 0.8×1.25 = 1, a step forward followed by a step back restores the width. The
            // factor is applied once per event, whatever the size of Delta.
            double factor = e.Delta > 0 ? 0.8 : 1.25;
            // The renderer is built only to read the bounds now in effect, whether automatic or
            // set.
            using (Graphics graphics = CreateGraphics()) {
                ChartRenderer renderer = new ChartRenderer(this, graphics, ClientRectangle);
                // Setting MinValue or MaxValue turns Auto off, so after the first zoom the axis no
                // longer follows the data.
                Zoom(xy.AxisX.Range, renderer.XMin, renderer.XMax, factor);
                Zoom(xy.AxisY.Range, renderer.YMin, renderer.YMax, factor);
            }
            Invalidate();
        }

        static void Zoom(AxisRange range, double min, double max, double factor) {
            double middle = (min + max) / 2;
            double half = (max - min) / 2 * factor;
            range.MinValue = middle - half;
            range.MaxValue = middle + half;
        }

        protected override void OnMouseClick(MouseEventArgs e) {
            base.OnMouseClick(e);
            // With selection off the click is ignored and the previous SelectedItem is kept.
            if (!RuntimeSelection)
                return;
            using (Graphics graphics = CreateGraphics()) {
                ChartRenderer renderer = new ChartRenderer(this, graphics, ClientRectangle);
                // A miss returns null, which clears the selection.
                selectedItem = RuntimeSeriesSelectionMode == SeriesSelectionMode.Point
                    ? (object)renderer.PointAt(e.Location)
                    : renderer.SeriesAt(e.Location);
            }
            // The repaint lets the renderer draw the selected series thicker or the selected point
            // larger.
            Invalidate();
        }
    }
}
