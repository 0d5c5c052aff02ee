/*
 * The XY diagram model. AxisRange keeps optional bounds with an Auto flag; the renderer resolves
 * them through MinOr and MaxOr, and the wheel zoom in ChartControl writes them. Of an axis, the
 * renderer reads its Range and Title, and the Reverse flag of AxisY; ChartControl reads
 * EnableZooming. The remaining classes are plain option holders.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;

namespace DevExpress.XtraCharts {
    /// <summary>
    /// The shown span of an axis. Auto (the default) spans the data; a set MinValue or MaxValue
    /// turns Auto off.
    /// </summary>
    public class AxisRange : ICloneable {
        /// <summary>
        /// Bounds are stored boxed, so any value can be assigned; MinOr converts with the invariant
        /// culture, so "1.5" works while text such as "abc" throws a FormatException.
        /// </summary>
        object minValue;
        object maxValue;
        /// <summary>
        /// A new range is automatic.
        /// </summary>
        bool auto = true;

        public bool SideMarginsEnabled { get; set; }

        public bool Auto {
            get { return auto; }
            set {
                // Turning Auto on discards both bounds; turning it off keeps them, and a missing
                // bound still resolves to the automatic value.
                auto = value;
                if (value) {
                    minValue = null;
                    maxValue = null;
                }
            }
        }

        public object MinValue {
            get { return minValue; }
            // Any assignment turns Auto off, even null; a null bound still resolves to the
            // automatic value in MinOr.
            set { minValue = value; auto = false; }
        }

        public object MaxValue {
            get { return maxValue; }
            set { maxValue = value; auto = false; }
        }

        public string MinValueSerializable {
            get { return ToText(minValue); }
            set { MinValue = FromText(value); }
        }

        public string MaxValueSerializable {
            get { return ToText(maxValue); }
            set { MaxValue = FromText(value); }
        }

        static string ToText(object value) {
            // 1.5 becomes "1.5" in every culture, and null becomes "".
            return value == null ? string.Empty : Convert.ToString(value, CultureInfo.InvariantCulture);
        }

        static object FromText(string text) {
            // Empty text gives null, which, passed through the MinValue or MaxValue setter, still
            // turns Auto off.
            if (string.IsNullOrEmpty(text))
                return null;
            // Parse with the invariant culture throws a FormatException on malformed text.
            return double.Parse(text, CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// The set bound as a number, or the given automatic bound while none is set.
        /// </summary>
        internal double MinOr(double automatic) {
            // With Auto off and minValue 2, MinOr(0) returns 2; with Auto on it returns 0.
            return auto || minValue == null ? automatic : Convert.ToDouble(minValue, CultureInfo.InvariantCulture);
        }

        internal double MaxOr(double automatic) {
            return auto || maxValue == null ? automatic : Convert.ToDouble(maxValue, CultureInfo.InvariantCulture);
        }

        public object Clone() {
            AxisRange range = new AxisRange();
            // The new range shares the boxed bound objects, which cannot change because boxed
            // doubles are immutable.
            range.Assign(this);
            return range;
        }

        public void Assign(AxisRange source) {
            // A null source leaves this range unchanged.
            if (source == null)
                return;
            minValue = source.minValue;
            maxValue = source.maxValue;
            // Writing the field directly skips the Auto setter, which would otherwise clear the
            // bounds just copied.
            auto = source.auto;
            SideMarginsEnabled = source.SideMarginsEnabled;
        }
    }

    public class NumericOptions {
        public NumericFormat Format { get; set; }
        public int Precision { get; set; }
    }

    public class AxisTitle {
        public bool Visible { get; set; }
        public string Text { get; set; }
        public Font Font { get; set; }
        public StringAlignment Alignment { get; set; }
    }

    public class AxisLabel {
        public int Angle { get; set; }
        public bool Antialiasing { get; set; }
    }

    public class GridLines {
        public bool Visible { get; set; }
    }

    public class Tickmarks {
        public bool MinorVisible { get; set; }
    }

    public class Axis {
        readonly AxisRange range = new AxisRange();
        readonly NumericOptions numericOptions = new NumericOptions();
        readonly AxisTitle title = new AxisTitle();
        readonly AxisLabel label = new AxisLabel();
        readonly GridLines gridLines = new GridLines();
        readonly DateTimeOptions dateTimeOptions = new DateTimeOptions();
        readonly Tickmarks tickmarks = new Tickmarks();

        public AxisRange Range { get { return range; } }
        public NumericOptions NumericOptions { get { return numericOptions; } }
        public AxisTitle Title { get { return title; } }
        public AxisLabel Label { get { return label; } }
        public GridLines GridLines { get { return gridLines; } }
        public DateTimeOptions DateTimeOptions { get { return dateTimeOptions; } }
        public Tickmarks Tickmarks { get { return tickmarks; } }
        public int MinorCount { get; set; }
        /// <summary>
        /// The renderer reads this on AxisY only; true puts YMin at the top of the plot.
        /// </summary>
        public bool Reverse { get; set; }
        public bool Interlaced { get; set; }
    }

    public abstract class Diagram : ISupportInitialize {
        /// <summary>
        /// Empty, so BeginInit and EndInit calls on a diagram have no effect.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class XYDiagram : Diagram {
        readonly Axis axisX = new Axis();
        readonly Axis axisY = new Axis();
        readonly Shadow shadow = new Shadow();

        public Axis AxisX { get { return axisX; } }
        public Axis AxisY { get { return axisY; } }
        public Shadow Shadow { get { return shadow; } }
        public bool EnableScrolling { get; set; }
        /// <summary>
        /// ChartControl's wheel zoom acts only while this is true on an XYDiagram.
        /// </summary>
        public bool EnableZooming { get; set; }
    }
}
