// Stand-in for the reports of the DevExpress.XtraReports.UI namespace (with PaddingInfo of
// DevExpress.XtraPrinting): bands of labels and charts, laid out in hundredths of an inch, exported
// as one PDF through PdfSharpCore, the page header on each page and the detail band once a row of
// the report's data source. Charts are drawn through the chart control of the charts library.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using DevExpress.XtraCharts;
using PdfSharpCore.Drawing;
using PdfSharpCore.Pdf;

namespace DevExpress.XtraPrinting {
    public struct PaddingInfo {
        /// <summary>
        /// The dpi argument is ignored in this stub, unlike the DevExpress struct, which keeps it
        /// as its Dpi.
        /// </summary>
        public PaddingInfo(int left, int right, int top, int bottom, float dpi) : this() {
            Left = left;
            Right = right;
            Top = top;
            Bottom = bottom;
        }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
    }

    namespace Control {
        /// <summary>
        /// An empty control in this stub: it previews no document, unlike the DevExpress print
        /// control.
        /// </summary>
        public class PrintControl : System.Windows.Forms.Control {
        }
    }
}

namespace DevExpress.XtraReports.UI {
    public class StyleUsing {
        public bool UseFont { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseBorders { get; set; }
    }

    public class XRControl : Component {
        readonly StyleUsing parentStyleUsing = new StyleUsing();
        public string Name { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Font Font { get; set; }
        public virtual string Text { get; set; }
        public DevExpress.XtraPrinting.PaddingInfo Padding { get; set; }
        public StyleUsing ParentStyleUsing { get { return parentStyleUsing; } }

        internal virtual void Draw(XGraphics graphics, double x, double y) {
        }

        protected static XRect Bounds(XRControl control, double x, double y) {
            return new XRect(ToPoints(x + control.Location.X), ToPoints(y + control.Location.Y), ToPoints(control.Size.Width), ToPoints(control.Size.Height));
        }

        /// <summary>
        /// Report units are hundredths of an inch; PDF units are points.
        /// </summary>
        internal static double ToPoints(double hundredths) {
            return hundredths * 0.72;
        }
    }

    public class XRLabel : XRControl {
        internal override void Draw(XGraphics graphics, double x, double y) {
            // Drawn always in black, vertically centered and left-aligned, with only the left
            // padding applied; the DevExpress label uses its ForeColor, TextAlignment and all four
            // paddings.
            Font font = Font ?? new Font("Verdana", 9.75f);
            XFont pdfFont = new XFont(font.Name, font.SizeInPoints, font.Bold ? XFontStyle.Bold : XFontStyle.Regular);
            graphics.DrawString(Text ?? string.Empty, pdfFont, XBrushes.Black, Bounds(this, x + Padding.Left, y), XStringFormats.CenterLeft);
        }
    }

    /// <summary>
    /// A chart in a report: the chart API of a ChartControl, drawn as a picture.
    /// </summary>
    public class XRChart : XRControl, ISupportInitialize {
        readonly ChartControl chart = new ChartControl();

        public Diagram Diagram {
            get { return chart.Diagram; }
            set { chart.Diagram = value; }
        }
        public SeriesCollection Series { get { return chart.Series; } }
        public SeriesBase SeriesTemplate { get { return chart.SeriesTemplate; } }
        public ChartTitleCollection Titles { get { return chart.Titles; } }
        public object DataSource {
            get { return chart.DataSource; }
            set { chart.DataSource = value; }
        }
        public string SeriesDataMember {
            get { return chart.SeriesDataMember; }
            set { chart.SeriesDataMember = value; }
        }

        public void BeginInit() { chart.BeginInit(); }
        public void EndInit() { chart.EndInit(); }

        internal override void Draw(XGraphics graphics, double x, double y) {
            // Drawn at twice the size, so that the picture stays sharp in the PDF.
            int width = Math.Max(Size.Width, 1), height = Math.Max(Size.Height, 1);
            MemoryStream png = new MemoryStream();
            using (Bitmap bitmap = new Bitmap(width * 2, height * 2)) {
                using (Graphics bitmapGraphics = Graphics.FromImage(bitmap)) {
                    bitmapGraphics.Clear(Color.White);
                    bitmapGraphics.ScaleTransform(2, 2);
                    chart.Draw(bitmapGraphics, new Rectangle(0, 0, width, height));
                }
                bitmap.Save(png, ImageFormat.Png);
            }
            byte[] bytes = png.ToArray();
            using (XImage image = XImage.FromStream(() => new MemoryStream(bytes)))
                graphics.DrawImage(image, Bounds(this, x, y));
        }

        protected override void Dispose(bool disposing) {
            if (disposing)
                chart.Dispose();
            base.Dispose(disposing);
        }
    }

    public class XRControlCollection : CollectionBase {
        public XRControl this[int index] { get { return (XRControl)List[index]; } }
        public void AddRange(XRControl[] controls) {
            foreach (XRControl control in controls)
                List.Add(control);
        }
    }

    public abstract class Band : XRControl {
        readonly XRControlCollection controls = new XRControlCollection();
        public XRControlCollection Controls { get { return controls; } }
        public int Height { get; set; }

        internal override void Draw(XGraphics graphics, double x, double y) {
            foreach (XRControl control in controls)
                control.Draw(graphics, x, y);
        }
    }

    public class DetailBand : Band {
    }

    public class PageHeaderBand : Band {
    }

    public class BandCollection : CollectionBase {
        public Band this[int index] { get { return (Band)List[index]; } }
        public void AddRange(Band[] bands) {
            foreach (Band band in bands)
                List.Add(band);
        }
    }

    public class XtraReport : Component, ISupportInitialize {
        readonly BandCollection bands = new BandCollection();

        public BandCollection Bands { get { return bands; } }
        public object DataSource { get; set; }
        public bool ShrinkSubReportIconArea { get; set; }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>
        /// Writes the report as a PDF: the page header on each Letter page, then the detail band
        /// once for each row of DataSource (once with no data source), a new page where the next
        /// band does not fit.
        /// </summary>
        public void ExportToPdf(string path) {
            // Margins and page size are fixed here; the DevExpress report reads its Margins and
            // paper kind, and also prints band kinds this stub skips.
            const double margin = 100, pageHeight = 1100;
            string folder = Path.GetDirectoryName(Path.GetFullPath(path));
            Directory.CreateDirectory(folder);
            using (PdfDocument document = new PdfDocument()) {
                XGraphics graphics = null;
                double y = pageHeight;
                foreach (object row in Rows()) {
                    foreach (Band band in bands) {
                        if (!(band is DetailBand))
                            continue;
                        if (graphics == null || y + band.Height > pageHeight - margin) {
                            if (graphics != null)
                                graphics.Dispose();
                            PdfPage page = document.AddPage();
                            page.Size = PdfSharpCore.PageSize.Letter;
                            graphics = XGraphics.FromPdfPage(page);
                            y = margin;
                            foreach (Band header in bands) {
                                if (header is PageHeaderBand) {
                                    header.Draw(graphics, margin, y);
                                    y += header.Height;
                                }
                            }
                        }
                        // The row is not passed to the band, so each detail band repeats the same
                        // text, unlike DevExpress, which binds controls to the current row.
                        band.Draw(graphics, margin, y);
                        y += band.Height;
                    }
                }
                if (graphics != null)
                    graphics.Dispose();
                document.Save(path);
            }
        }

        IEnumerable Rows() {
            // A DataTable is not IEnumerable, so here it counts as no data source and the detail
            // band prints once.
            IEnumerable rows = DataSource as IEnumerable;
            return rows ?? new object[] { null };
        }
    }
}
