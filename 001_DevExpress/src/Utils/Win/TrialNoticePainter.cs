using System.Drawing;

namespace DevExpress.Utils.Win {
    /// <summary>
    /// Draws the short notice that a control runs under a trial licence.
    /// </summary>
    public static class TrialNoticePainter {
        public static void Draw(Graphics graphics, Rectangle bounds, ProductKind product) {
            string text = product + " - trial version";
            using (Font font = new Font(FontFamily.GenericSansSerif, 8f))
            using (Brush brush = new SolidBrush(Color.FromArgb(160, Color.DarkRed))) {
                SizeF size = graphics.MeasureString(text, font);
                graphics.DrawString(text, font, brush, bounds.Left + 4, bounds.Bottom - size.Height - 2);
            }
        }
    }
}
