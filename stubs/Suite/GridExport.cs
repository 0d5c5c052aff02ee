// Stand-in for the exports of the grid of the DevExpress.XtraGrid namespace: the shown columns'
// captions and the shown rows' text, written as HTML, text and RTF directly, as PDF through
// PdfSharpCore and as XLS through NPOI.
using System;
using System.Collections.Generic;
using System.Drawing.Printing;
using System.IO;
using System.Net;
using System.Text;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using PdfSharpCore.Drawing;
using PdfSharpCore.Pdf;

namespace DevExpress.XtraGrid {
    public partial class GridControl {
        /// <summary>
        /// The captions of the shown columns, then the shown text of each shown row.
        /// </summary>
        List<string[]> ShownText() {
            // The stub exports only captions and display text, so grouping, summaries and cell
            // appearance are dropped, unlike the DevExpress exports, which keep the view's look; a
            // main view that is not a ColumnView gives an empty list, so the exports then write no
            // rows.
            List<string[]> lines = new List<string[]>();
            ColumnView view = mainView as ColumnView;
            if (view == null)
                return lines;
            List<GridColumn> columns = view.ShownColumns;
            lines.Add(columns.ConvertAll(column => column.Caption).ToArray());
            foreach (object row in view.ShownRows)
                lines.Add(columns.ConvertAll(column => column.GetDisplayText(row)).ToArray());
            return lines;
        }

        public void ExportToHtml(string filePath) {
            StringBuilder html = new StringBuilder("<html>\r\n<head><meta charset=\"utf-8\"></head>\r\n<body>\r\n<table border=\"1\">\r\n");
            List<string[]> lines = ShownText();
            for (int i = 0; i < lines.Count; i++) {
                string cell = i == 0 ? "th" : "td";
                html.Append("<tr>");
                foreach (string text in lines[i])
                    html.Append('<').Append(cell).Append('>').Append(WebUtility.HtmlEncode(text)).Append("</").Append(cell).Append('>');
                html.Append("</tr>\r\n");
            }
            html.Append("</table>\r\n</body>\r\n</html>\r\n");
            File.WriteAllText(filePath, html.ToString(), Encoding.UTF8);
        }

        public void ExportToText(string filePath) {
            StringBuilder text = new StringBuilder();
            foreach (string[] line in ShownText())
                text.Append(string.Join("\t", line)).Append("\r\n");
            File.WriteAllText(filePath, text.ToString(), Encoding.UTF8);
        }

        public void ExportToRtf(string filePath) {
            StringBuilder rtf = new StringBuilder("{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Arial;}}\\fs18\r\n");
            foreach (string[] line in ShownText()) {
                rtf.Append("\\trowd\\trgaph60");
                // Each column gets a fixed 1800-twip width here, whatever its width in the grid.
                for (int i = 1; i <= line.Length; i++)
                    rtf.Append("\\clbrdrt\\brdrs\\clbrdrl\\brdrs\\clbrdrb\\brdrs\\clbrdrr\\brdrs\\cellx").Append(i * 1800);
                foreach (string text in line)
                    rtf.Append("\\pard\\intbl ").Append(RtfEscape(text)).Append("\\cell ");
                rtf.Append("\\row\r\n");
            }
            rtf.Append("}\r\n");
            File.WriteAllText(filePath, rtf.ToString(), Encoding.ASCII);
        }

        static string RtfEscape(string text) {
            StringBuilder result = new StringBuilder();
            foreach (char c in text) {
                if (c == '\\' || c == '{' || c == '}')
                    result.Append('\\').Append(c);
                else if (c > 127)
                    result.Append("\\u").Append((int)c).Append('?');
                else
                    result.Append(c);
            }
            return result.ToString();
        }

        public void ExportToPdf(string filePath) {
            List<string[]> lines = ShownText();
            using (PdfDocument document = new PdfDocument()) {
                XFont font = new XFont("DejaVu Sans", 9);
                XFont bold = new XFont("DejaVu Sans", 9, XFontStyle.Bold);
                const double margin = 40, lineHeight = 16;
                PdfPage page = null;
                XGraphics graphics = null;
                double y = 0;
                for (int i = 0; i < lines.Count; i++) {
                    if (page == null || y > page.Height.Point - margin) {
                        page = document.AddPage();
                        graphics = XGraphics.FromPdfPage(page);
                        y = margin;
                    }
                    double width = (page.Width.Point - 2 * margin) / Math.Max(lines[i].Length, 1);
                    for (int c = 0; c < lines[i].Length; c++) {
                        XRect cell = new XRect(margin + c * width, y, width, lineHeight);
                        graphics.DrawRectangle(XPens.Gray, cell);
                        graphics.DrawString(lines[i][c], i == 0 ? bold : font, XBrushes.Black, new XRect(cell.X + 3, cell.Y, cell.Width - 6, cell.Height), XStringFormats.CenterLeft);
                    }
                    y += lineHeight;
                }
                if (document.PageCount == 0)
                    document.AddPage();
                document.Save(filePath);
            }
        }

        public void ExportToXls(string filePath) {
            HSSFWorkbook workbook = new HSSFWorkbook();
            ISheet sheet = workbook.CreateSheet("Sheet1");
            List<string[]> lines = ShownText();
            for (int i = 0; i < lines.Count; i++) {
                IRow row = sheet.CreateRow(i);
                for (int c = 0; c < lines[i].Length; c++)
                    row.CreateCell(c).SetCellValue(lines[i][c]);
            }
            using (FileStream stream = new FileStream(filePath, FileMode.Create, FileAccess.Write))
                workbook.Write(stream);
        }

        /// <summary>
        /// Sends the shown text to the default printer, one line a row.
        /// </summary>
        public void Print() {
            List<string[]> lines = ShownText();
            using (PrintDocument document = new PrintDocument()) {
                // Everything goes on one page here: HasMorePages is never set, so lines below the
                // margin bounds are not printed, whereas the DevExpress grid splits its printout
                // over pages.
                document.PrintPage += (sender, e) => {
                    float y = e.MarginBounds.Top;
                    foreach (string[] line in lines) {
                        e.Graphics.DrawString(string.Join("    ", line), Font, System.Drawing.Brushes.Black, e.MarginBounds.Left, y);
                        y += Font.Height;
                    }
                };
                document.Print();
            }
        }
    }
}
