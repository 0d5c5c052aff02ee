/*
 * The series data model: points and their typed collections, SeriesBase with what a series shares
 * with the chart's template, and small option holders for views, labels and formats. The renderer
 * reads the series names and the points' argument texts and first values. ChartControl's data
 * binding reads the template's ArgumentDataMember, ValueDataMembers and View. SeriesCollection
 * repaints its owner after every insert, removal or clear. ChartTitleCollection has no such hook,
 * so adding a title does not by itself repaint the chart.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;

namespace DevExpress.XtraCharts {
    public enum ViewType { Line }
    /// <summary>
    /// The renderer lays out arguments by their text in first-seen order, whatever
    /// ArgumentScaleType holds.
    /// </summary>
    public enum ScaleType { Qualitative, Numerical, DateTime }
    public enum DateTimeFormat { General, ShortDate, MonthAndDay }
    public enum NumericFormat { General, Number }

    public class Shadow {
        public bool Visible { get; set; }
        public int Size { get; set; }
    }

    public abstract class SeriesViewBase : ISupportInitialize {
        readonly Shadow shadow = new Shadow();
        public Shadow Shadow { get { return shadow; } }
        /// <summary>
        /// Empty, so bracketing a view with BeginInit and EndInit changes nothing.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class LineSeriesView : SeriesViewBase {
    }

    public abstract class SeriesLabelBase : ISupportInitialize {
        readonly Shadow shadow = new Shadow();
        public Shadow Shadow { get { return shadow; } }
        public string HiddenSerializableString { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class PointSeriesLabel : SeriesLabelBase {
        public int Angle { get; set; }
    }

    public class DateTimeOptions {
        public DateTimeFormat Format { get; set; }
        public string FormatString { get; set; }
    }

    public class PointOptions {
        readonly DateTimeOptions valueDateTimeOptions = new DateTimeOptions();
        public DateTimeOptions ValueDateTimeOptions { get { return valueDateTimeOptions; } }
    }

    /// <summary>
    /// One point of a series: an argument shown along X and its values (the first is plotted).
    /// </summary>
    public class SeriesPoint {
        public SeriesPoint(object argument, params double[] values) {
            Argument = argument;
            // Values is never null: new SeriesPoint("a") gets an empty array through params, and
            // an explicit null is replaced. ("01/12", 7.0) gives Values {7.0}.
            Values = values ?? new double[0];
        }
        public object Argument { get; private set; }
        public double[] Values { get; private set; }
        /// <summary>
        /// A null argument gives "". Numbers and dates convert with the current culture, so a
        /// point's text, and with it its X slot, depends on the culture.
        /// </summary>
        public string ArgumentText { get { return Convert.ToString(Argument); } }
    }

    public class SeriesPointCollection : CollectionBase {
        /// <summary>
        /// CollectionBase stores items untyped; this indexer casts each one back to SeriesPoint.
        /// </summary>
        public SeriesPoint this[int index] { get { return (SeriesPoint)List[index]; } }
        public int Add(SeriesPoint point) { return List.Add(point); }
    }

    public class ValueDataMemberCollection : CollectionBase {
        public string this[int index] { get { return (string)List[index]; } }
        public void AddRange(string[] members) {
            foreach (string member in members)
                List.Add(member);
        }
    }

    /// <summary>
    /// What a series and the chart's series template share: the view, label and data members.
    /// </summary>
    public class SeriesBase {
        readonly PointOptions pointOptions = new PointOptions();
        readonly ValueDataMemberCollection valueDataMembers = new ValueDataMemberCollection();

        public SeriesBase() {
            // Each instance gets its own view and label, but series generated by ChartControl
            // share the template's view object.
            View = new LineSeriesView();
            Label = new PointSeriesLabel();
        }

        public SeriesViewBase View { get; set; }
        public SeriesLabelBase Label { get; set; }
        public PointOptions PointOptions { get { return pointOptions; } }
        public string PointOptionsTypeName { get; set; }
        public ScaleType ArgumentScaleType { get; set; }
        public string ArgumentDataMember { get; set; }
        public ValueDataMemberCollection ValueDataMembers { get { return valueDataMembers; } }

        public string ValueDataMembersSerializable {
            // The members are joined with ";": {"Value","High"} becomes "Value;High", and the
            // setter splits that back into the same two members.
            get { return string.Join(";", new List<string>(EnumerateValueMembers()).ToArray()); }
            set {
                valueDataMembers.Clear();
                // Null or empty text leaves the collection empty.
                if (!string.IsNullOrEmpty(value))
                    valueDataMembers.AddRange(value.Split(';'));
            }
        }

        IEnumerable<string> EnumerateValueMembers() {
            // Casts each untyped list item to string.
            foreach (string member in valueDataMembers)
                yield return member;
        }
    }

    public class Series : SeriesBase, ISupportInitialize {
        readonly SeriesPointCollection points = new SeriesPointCollection();

        public Series() {
        }

        public Series(string name, ViewType viewType) {
            // The view stays the LineSeriesView created by SeriesBase.
            Name = name;
        }

        public string Name { get; set; }
        public SeriesPointCollection Points { get { return points; } }
        public void BeginInit() { }
        public void EndInit() { }
        /// <summary>
        /// Returns null when the series has no name.
        /// </summary>
        public override string ToString() { return Name; }
    }

    public class SeriesCollection : CollectionBase {
        readonly ChartControl owner;

        /// <summary>
        /// The constructor is internal, so the collection is created inside this assembly, and
        /// ChartControl passes itself as the owner.
        /// </summary>
        internal SeriesCollection(ChartControl owner) {
            this.owner = owner;
        }

        public Series this[int index] { get { return (Series)List[index]; } }
        public int Add(Series series) { return List.Add(series); }
        public void AddRange(Series[] series) {
            foreach (Series item in series)
                List.Add(item);
        }
        public Series[] ToArray() {
            Series[] result = new Series[Count];
            // Copies the item references into a new array.
            InnerList.CopyTo(result);
            return result;
        }
        /// <summary>
        /// The hooks run after the list has changed, so the repaint sees the new contents.
        /// </summary>
        protected override void OnClearComplete() { owner.Invalidate(); }
        protected override void OnInsertComplete(int index, object value) { owner.Invalidate(); }
        protected override void OnRemoveComplete(int index, object value) { owner.Invalidate(); }
    }

    public class ChartTitle {
        public string Text { get; set; }
        public Font Font { get; set; }
    }

    public class ChartTitleCollection : CollectionBase {
        /// <summary>
        /// This collection has no change hooks, so adding titles does not invalidate the chart.
        /// </summary>
        public ChartTitle this[int index] { get { return (ChartTitle)List[index]; } }
        public int Add(ChartTitle title) { return List.Add(title); }
        public void AddRange(ChartTitle[] titles) {
            foreach (ChartTitle title in titles)
                List.Add(title);
        }
    }
}
