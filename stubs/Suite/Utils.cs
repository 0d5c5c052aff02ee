// Stand-in for the shared types of the DevExpress.Utils and DevExpress.Data namespaces that the
// screens use: display formats, text locations, the image collection of a bar manager, and the
// appearance and drawing cache handed to owner-drawn list items.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace DevExpress.Data {
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum UnboundColumnType { Bound, Integer }
}

namespace DevExpress.Utils {
    internal static class StableSort {
        /// <summary>
        /// Sorts by each key in turn (true: descending), keeping the order of equal items.
        /// </summary>
        internal static List<object> By(List<object> items, List<KeyValuePair<Func<object, object>, bool>> keys) {
            List<KeyValuePair<int, object>> indexed = new List<KeyValuePair<int, object>>();
            for (int i = 0; i < items.Count; i++)
                indexed.Add(new KeyValuePair<int, object>(i, items[i]));
            indexed.Sort((a, b) => {
                foreach (KeyValuePair<Func<object, object>, bool> key in keys) {
                    int order = Comparer.Default.Compare(key.Key(a.Value), key.Key(b.Value));
                    if (order != 0)
                        return key.Value ? -order : order;
                }
                return a.Key.CompareTo(b.Key);
            });
            return indexed.ConvertAll(pair => pair.Value);
        }
    }

    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum Locations { Default, Left, Top, Right, Bottom }

    /// <summary>
    /// How a value is shown: FormatString is either a composite format ("{0:n}") or a standard
    /// one ("C", "N2").
    /// </summary>
    public class FormatInfo {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; }

        public string Format(object value) {
            if (value == null)
                return string.Empty;
            if (string.IsNullOrEmpty(FormatString))
                return Convert.ToString(value);
            if (FormatString.Contains("{"))
                return string.Format(FormatString, value);
            IFormattable formattable = value as IFormattable;
            return formattable != null ? formattable.ToString(FormatString, null) : Convert.ToString(value);
        }
    }

    /// <summary>
    /// The images of a collection as they are kept in a resource: one PNG strip of square images.
    /// </summary>
    [TypeConverter(typeof(ImageCollectionStreamerConverter))]
    public class ImageCollectionStreamer {
        public ImageCollectionStreamer(Image strip) {
            Strip = strip;
        }
        public Image Strip { get; private set; }
    }

    public class ImageCollectionStreamerConverter : TypeConverter {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType) {
            return sourceType == typeof(byte[]) || base.CanConvertFrom(context, sourceType);
        }

        public override object ConvertFrom(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value) {
            byte[] bytes = value as byte[];
            if (bytes == null)
                return base.ConvertFrom(context, culture, value);
            return new ImageCollectionStreamer(Image.FromStream(new MemoryStream(bytes)));
        }
    }

    public class ImageCollection : Component, ISupportInitialize {
        readonly ImageList images = new ImageList();

        public ImageCollection() {
        }

        public ImageCollection(IContainer container) {
            container.Add(this);
        }

        public Size ImageSize {
            get { return images.ImageSize; }
            set { images.ImageSize = value; }
        }

        internal ImageList.ImageCollection Images { get { return images.Images; } }

        public ImageCollectionStreamer ImageStream {
            get { return null; }
            set {
                images.Images.Clear();
                if (value != null && value.Strip != null)
                    images.Images.AddStrip(value.Strip);
            }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>
    /// The look of an owner-drawn item: its font and the string format for its text.
    /// </summary>
    public class AppearanceObject {
        public AppearanceObject(Font font) {
            Font = font;
        }
        public Font Font { get; set; }
        public StringFormat GetStringFormat() {
            return new StringFormat { LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter };
        }
    }

    public class GraphicsCache {
        public GraphicsCache(Graphics graphics) {
            Graphics = graphics;
        }
        public Graphics Graphics { get; private set; }
        public void FillRectangle(Brush brush, Rectangle rect) {
            Graphics.FillRectangle(brush, rect);
        }
        public void DrawString(string text, Font font, Brush brush, Rectangle bounds, StringFormat format) {
            Graphics.DrawString(text, font, brush, bounds, format);
        }
    }
}
