// Stand-in for the grid of the DevExpress.XtraGrid namespace: a GridControl showing its main
// GridView on a DataGridView in virtual mode. The view shows the rows of its data source (a list
// of objects), sorted by its SortInfo, in the visible columns, each column showing the public
// property or field named by its FieldName, formatted by its DisplayFormat.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Data.Filtering;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid {
    public enum ColumnSortMode { Default, Value, DisplayText }

    public class ControlNavigator {
        public string Name { get; set; }
    }

    public class RepositoryItemCollection : CollectionBase {
        public void AddRange(RepositoryItem[] items) {
            foreach (RepositoryItem item in items)
                List.Add(item);
        }
    }

    public class ViewRepositoryCollection : CollectionBase {
        public void AddRange(BaseView[] views) {
            foreach (BaseView view in views)
                List.Add(view);
        }
    }

    public partial class GridControl : UserControl, ISupportInitialize {
        readonly DataGridView table = new DataGridView();
        readonly ControlNavigator embeddedNavigator = new ControlNavigator();
        readonly RepositoryItemCollection repositoryItems = new RepositoryItemCollection();
        readonly ViewRepositoryCollection viewCollection = new ViewRepositoryCollection();
        BaseView mainView;
        object dataSource;

        public GridControl() {
            table.Dock = DockStyle.Fill;
            table.VirtualMode = true;
            table.AllowUserToAddRows = false;
            table.AllowUserToDeleteRows = false;
            table.RowHeadersWidth = 24;
            table.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            table.MultiSelect = false;
            table.BackgroundColor = SystemColors.Window;
            // The columns share the view's width in the proportions of their widths.
            table.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            table.MouseDown += (sender, e) => OnMouseDown(e);
            table.Click += (sender, e) => OnClick(e);
            table.DoubleClick += (sender, e) => OnDoubleClick(e);
            Controls.Add(table);
        }

        internal DataGridView Table { get { return table; } }
        public ControlNavigator EmbeddedNavigator { get { return embeddedNavigator; } }
        /// <summary>
        /// This stub never draws a navigator, whatever this is set to. In DevExpress, true shows
        /// the embedded navigator below the rows.
        /// </summary>
        public bool UseEmbeddedNavigator { get; set; }
        public RepositoryItemCollection RepositoryItems { get { return repositoryItems; } }
        public ViewRepositoryCollection ViewCollection { get { return viewCollection; } }

        public BaseView MainView {
            get { return mainView; }
            set {
                mainView = value;
                if (value != null)
                    value.GridControl = this;
            }
        }

        /// <summary>
        /// A list of row objects (an ArrayList, an XPCollection) or Nothing.
        /// </summary>
        public object DataSource {
            get { return dataSource; }
            set {
                IBindingList bound = List as IBindingList;
                if (bound != null)
                    bound.ListChanged -= OnListChanged;
                dataSource = value;
                bound = List as IBindingList;
                if (bound != null)
                    bound.ListChanged += OnListChanged;
                if (mainView != null)
                    mainView.OnDataSourceChanged();
            }
        }

        /// <summary>
        /// A bound list that tells of its changes is shown again at once.
        /// </summary>
        void OnListChanged(object sender, ListChangedEventArgs e) {
            RefreshDataSource();
        }

        internal IList List {
            get {
                IListSource source = dataSource as IListSource;
                return source != null ? source.GetList() : dataSource as IList;
            }
        }

        public void RefreshDataSource() {
            if (mainView != null)
                mainView.RefreshData();
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraGrid.Columns {
    public class GridColumn : Component {
        readonly FormatInfo displayFormat = new FormatInfo();
        string caption;
        bool visible;
        int visibleIndex = -1;

        internal ColumnView View { get; set; }
        public string Name { get; set; }
        public string FieldName { get; set; }
        public int Width { get; set; }
        public FormatInfo DisplayFormat { get { return displayFormat; } }
        public RepositoryItem ColumnEdit { get; set; }
        public ColumnSortMode SortMode { get; set; }
        /// <summary>
        /// Here a column with an UnboundType still reads the row's member named by FieldName.
        /// DevExpress instead gets unbound cell values from the view's CustomUnboundColumnData
        /// event.
        /// </summary>
        public UnboundColumnType UnboundType { get; set; }

        public string Caption {
            get { return string.IsNullOrEmpty(caption) ? FieldName : caption; }
            set { caption = value; Changed(); }
        }

        /// <summary>
        /// Visible and VisibleIndex are independent here. A column shows only when Visible is true,
        /// ordered by VisibleIndex, with ties kept in list order. In DevExpress the two are linked:
        /// setting VisibleIndex to 0 or more shows the column, and -1 hides it.
        /// </summary>
        public bool Visible {
            get { return visible; }
            set { visible = value; Changed(); }
        }

        public int VisibleIndex {
            get { return visibleIndex; }
            set { visibleIndex = value; Changed(); }
        }

        void Changed() {
            if (View != null)
                View.OnColumnsChanged();
        }

        /// <summary>
        /// The row object's public property or field named by FieldName.
        /// </summary>
        internal object GetValue(object row) {
            if (row == null || string.IsNullOrEmpty(FieldName))
                return null;
            return BinaryOperator.ReadMember(row, FieldName);
        }

        internal string GetDisplayText(object row) {
            object value = GetValue(row);
            if (displayFormat.FormatType != FormatType.None || !string.IsNullOrEmpty(displayFormat.FormatString))
                return displayFormat.Format(value);
            RepositoryItem edit = ColumnEdit;
            if (edit != null && !string.IsNullOrEmpty(edit.DisplayFormat.FormatString))
                return edit.DisplayFormat.Format(value);
            return Convert.ToString(value);
        }
    }

    public class GridColumnCollection : CollectionBase {
        readonly ColumnView view;

        internal GridColumnCollection(ColumnView view) {
            this.view = view;
        }

        public GridColumn this[int index] { get { return (GridColumn)List[index]; } }

        public void AddRange(GridColumn[] columns) {
            foreach (GridColumn column in columns) {
                column.View = view;
                List.Add(column);
            }
            view.OnColumnsChanged();
        }
    }

    public class GridColumnSortInfo {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) {
            Column = column;
            SortOrder = sortOrder;
        }
        public GridColumn Column { get; private set; }
        public ColumnSortOrder SortOrder { get; private set; }
    }

    public class GridColumnSortInfoCollection : CollectionBase {
        readonly ColumnView view;

        internal GridColumnSortInfoCollection(ColumnView view) {
            this.view = view;
        }

        public void AddRange(GridColumnSortInfo[] infos) {
            foreach (GridColumnSortInfo info in infos)
                List.Add(info);
            view.RefreshData();
        }
    }
}

namespace DevExpress.XtraGrid.Views.Base {
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }

    public class FocusedRowChangedEventArgs : EventArgs {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) {
            PrevFocusedRowHandle = prevFocusedRowHandle;
            FocusedRowHandle = focusedRowHandle;
        }
        public int PrevFocusedRowHandle { get; private set; }
        public int FocusedRowHandle { get; private set; }
    }

    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    public class ViewOptionsBehavior {
        readonly ColumnView view;
        bool editable = true;
        internal ViewOptionsBehavior(ColumnView view) {
            this.view = view;
        }
        public bool Editable {
            get { return editable; }
            set { editable = value; view.OnColumnsChanged(); }
        }
    }

    public abstract class BaseView : Component, ISupportInitialize {
        GridControl gridControl;

        public string Name { get; set; }

        public GridControl GridControl {
            get { return gridControl; }
            set {
                if (gridControl == value)
                    return;
                gridControl = value;
                if (value != null) {
                    value.MainView = this;
                    Attach(value.Table);
                }
            }
        }

        internal abstract void Attach(DataGridView table);
        internal abstract void OnDataSourceChanged();
        public abstract void RefreshData();
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>
    /// The rows and columns a grid shows. Row handles are indexes into the shown (sorted) rows.
    /// </summary>
    public abstract class ColumnView : BaseView {
        public const int InvalidRowHandle = int.MinValue;
        readonly GridColumnCollection columns;
        readonly GridColumnSortInfoCollection sortInfo;
        readonly ViewOptionsBehavior optionsBehavior;
        readonly HashSet<object> editedRows = new HashSet<object>();
        object newRow;
        bool addingRow;
        Point editedCell = new Point(-1, -1);
        List<object> rows = new List<object>();
        List<GridColumn> shownColumns = new List<GridColumn>();
        DataGridView table;
        int focusedRowHandle = InvalidRowHandle;
        bool refreshing;

        protected ColumnView() {
            columns = new GridColumnCollection(this);
            sortInfo = new GridColumnSortInfoCollection(this);
            optionsBehavior = new ViewOptionsBehavior(this);
        }

        public GridColumnCollection Columns { get { return columns; } }
        public GridColumnSortInfoCollection SortInfo { get { return sortInfo; } }
        public ViewOptionsBehavior OptionsBehavior { get { return optionsBehavior; } }
        public int RowCount { get { return rows.Count; } }
        public int FocusedRowHandle { get { return focusedRowHandle; } }

        public GridColumn FocusedColumn {
            get {
                if (table == null || table.CurrentCell == null)
                    return null;
                int index = table.CurrentCell.ColumnIndex;
                return index >= 0 && index < shownColumns.Count ? shownColumns[index] : null;
            }
        }

        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event CancelEventHandler ShowingEditor;

        internal List<GridColumn> ShownColumns { get { return shownColumns; } }
        internal List<object> ShownRows { get { return rows; } }
        protected abstract bool AllowNewRows { get; }

        public object GetRow(int rowHandle) {
            return rowHandle >= 0 && rowHandle < rows.Count ? rows[rowHandle] : null;
        }

        internal override void Attach(DataGridView table) {
            this.table = table;
            table.CellValueNeeded += OnCellValueNeeded;
            table.CellValuePushed += OnCellValuePushed;
            table.NewRowNeeded += (sender, e) => OnNewRowNeeded();
            table.UserAddedRow += (sender, e) => OnNewRowNeeded();
            table.RowValidated += (sender, e) => EndRowEdits();
            table.CancelRowEdit += OnCancelRowEdit;
            table.CurrentCellChanged += (sender, e) => UpdateFocusedRow();
            table.CellBeginEdit += OnCellBeginEdit;
            table.CellEndEdit += (sender, e) => editedCell = new Point(-1, -1);
            table.CellContentClick += OnCellContentClick;
            table.CellPainting += OnCellPainting;
            OnColumnsChanged();
        }

        internal void OnColumnsChanged() {
            if (table == null)
                return;
            List<GridColumn> shown = new List<GridColumn>();
            foreach (GridColumn column in columns) {
                if (column.Visible)
                    shown.Add(column);
            }
            shown.Sort((a, b) => a.VisibleIndex != b.VisibleIndex ? a.VisibleIndex.CompareTo(b.VisibleIndex) : ((IList)columns).IndexOf(a).CompareTo(((IList)columns).IndexOf(b)));
            shownColumns = shown;
            refreshing = true;
            try {
                table.Columns.Clear();
                foreach (GridColumn column in shown) {
                    DataGridViewColumn tableColumn = column.ColumnEdit is RepositoryItemHyperLinkEdit
                        ? (DataGridViewColumn)new DataGridViewLinkColumn()
                        : new DataGridViewTextBoxColumn();
                    tableColumn.HeaderText = column.Caption;
                    tableColumn.Name = column.Name;
                    // Clicking a header never sorts here. In DevExpress, clicking a column header
                    // sorts by that column unless sorting is turned off.
                    tableColumn.SortMode = DataGridViewColumnSortMode.NotSortable;
                    if (column.Width > 0)
                        tableColumn.FillWeight = column.Width;
                    table.Columns.Add(tableColumn);
                }
                table.ReadOnly = !optionsBehavior.Editable;
            } finally {
                refreshing = false;
            }
            RefreshData();
        }

        internal override void OnDataSourceChanged() {
            RefreshData();
        }

        /// <summary>
        /// Reads the rows again from the data source, sorts them, and shows their current values.
        /// </summary>
        public override void RefreshData() {
            if (addingRow)
                return;
            IList list = GridControl == null ? null : GridControl.List;
            List<object> shown = new List<object>();
            if (list != null) {
                foreach (object row in list)
                    shown.Add(row);
            }
            rows = Sort(shown);
            if (table == null)
                return;
            refreshing = true;
            try {
                table.AllowUserToAddRows = AllowNewRows && list is IBindingList && ((IBindingList)list).AllowNew && !table.ReadOnly;
                int count = rows.Count + (table.AllowUserToAddRows ? 1 : 0);
                if (table.RowCount != count)
                    table.RowCount = count;
                table.Invalidate();
            } finally {
                refreshing = false;
            }
            UpdateFocusedRow();
        }

        List<object> Sort(List<object> shown) {
            List<KeyValuePair<Func<object, object>, bool>> keys = new List<KeyValuePair<Func<object, object>, bool>>();
            foreach (GridColumnSortInfo info in sortInfo)
                keys.Add(new KeyValuePair<Func<object, object>, bool>(info.Column.GetValue, info.SortOrder == ColumnSortOrder.Descending));
            return StableSort.By(shown, keys);
        }

        void UpdateFocusedRow() {
            if (refreshing || table == null)
                return;
            int handle = table.CurrentCell != null && table.CurrentCell.RowIndex < rows.Count ? table.CurrentCell.RowIndex : InvalidRowHandle;
            if (handle == focusedRowHandle)
                return;
            int previous = focusedRowHandle;
            focusedRowHandle = handle;
            EndRowEdits();
            FocusedRowChangedEventHandler handler = FocusedRowChanged;
            if (handler != null && handle != InvalidRowHandle)
                handler(this, new FocusedRowChangedEventArgs(previous, handle));
        }

        void OnCellValueNeeded(object sender, DataGridViewCellValueEventArgs e) {
            if (e.RowIndex < rows.Count && e.ColumnIndex < shownColumns.Count)
                e.Value = shownColumns[e.ColumnIndex].GetDisplayText(rows[e.RowIndex]);
        }

        /// <summary>
        /// The value the user typed into the cell being edited goes to the row object. A new row
        /// counts as touched only when the value differs from the text its cell showed.
        /// </summary>
        void OnCellValuePushed(object sender, DataGridViewCellValueEventArgs e) {
            if (e.RowIndex >= rows.Count || e.ColumnIndex >= shownColumns.Count || editedCell != new Point(e.ColumnIndex, e.RowIndex))
                return;
            GridColumn column = shownColumns[e.ColumnIndex];
            object row = rows[e.RowIndex];
            if (row == newRow && Convert.ToString(e.Value) == column.GetDisplayText(row))
                return;
            System.Reflection.MemberInfo member = (System.Reflection.MemberInfo)row.GetType().GetProperty(column.FieldName) ?? row.GetType().GetField(column.FieldName);
            if (member != null) {
                DevExpress.Xpo.Session.SetValue(member, row, e.Value == null ? null : Convert.ChangeType(e.Value, DevExpress.Xpo.Session.MemberType(member)));
                editedRows.Add(row);
            }
        }

        /// <summary>
        /// The user starts a row in the new-item row: a new object is added to the list (Mono's
        /// table tells of it as an added row).
        /// </summary>
        void OnNewRowNeeded() {
            IBindingList list = GridControl.List as IBindingList;
            if (list != null && newRow == null) {
                // The list tells of the new row; the table already shows it.
                addingRow = true;
                try {
                    newRow = list.AddNew();
                } finally {
                    addingRow = false;
                }
                // Here the new row's handle is its index at the end of the shown rows. The library
                // gives the new-item row GridControl.NewItemRowHandle instead.
                rows.Add(newRow);
            }
        }

        /// <summary>
        /// The edit of a row ends when the focus leaves it: each edited row object but the focused
        /// one is told so, and a new row left untouched is dropped.
        /// </summary>
        void EndRowEdits() {
            object focused = GetRow(focusedRowHandle);
            if (newRow != null && newRow != focused && !editedRows.Contains(newRow))
                DropNewRow();
            foreach (object row in new List<object>(editedRows)) {
                if (row == focused)
                    continue;
                editedRows.Remove(row);
                if (row == newRow)
                    newRow = null;
                IEditableObject editable = row as IEditableObject;
                if (editable != null)
                    editable.EndEdit();
            }
        }

        void OnCancelRowEdit(object sender, QuestionEventArgs e) {
            if (newRow == null)
                return;
            editedRows.Remove(newRow);
            DropNewRow();
        }

        void DropNewRow() {
            object row = newRow;
            newRow = null;
            rows.Remove(row);
            GridControl.List.Remove(row);
        }

        void OnCellBeginEdit(object sender, DataGridViewCellCancelEventArgs e) {
            CancelEventHandler handler = ShowingEditor;
            if (handler != null) {
                CancelEventArgs args = new CancelEventArgs();
                handler(this, args);
                e.Cancel = args.Cancel;
            }
            if (!e.Cancel)
                editedCell = new Point(e.ColumnIndex, e.RowIndex);
        }

        void OnCellContentClick(object sender, DataGridViewCellEventArgs e) {
            if (e.RowIndex < 0 || e.RowIndex >= rows.Count || e.ColumnIndex < 0)
                return;
            GridColumn column = shownColumns[e.ColumnIndex];
            RepositoryItemHyperLinkEdit link = column.ColumnEdit as RepositoryItemHyperLinkEdit;
            if (link == null)
                return;
            table.CurrentCell = table[e.ColumnIndex, e.RowIndex];
            UpdateFocusedRow();
            link.RaiseClick(column.GetDisplayText(rows[e.RowIndex]));
        }

        /// <summary>
        /// A column edited by a progress bar shows its number as a bar from 0 to the item's Maximum.
        /// </summary>
        void OnCellPainting(object sender, DataGridViewCellPaintingEventArgs e) {
            if (e.RowIndex < 0 || e.RowIndex >= rows.Count || e.ColumnIndex < 0)
                return;
            RepositoryItemProgressBar bar = shownColumns[e.ColumnIndex].ColumnEdit as RepositoryItemProgressBar;
            if (bar == null)
                return;
            e.PaintBackground(e.ClipBounds, (e.State & DataGridViewElementStates.Selected) != 0);
            // The number is drawn on every bar, whatever ShowTitle is set to. In DevExpress the
            // bar shows its text only when ShowTitle is true.
            double value = Convert.ToDouble(shownColumns[e.ColumnIndex].GetValue(rows[e.RowIndex]) ?? 0);
            double share = bar.Maximum > 0 ? Math.Max(0, Math.Min(1, value / bar.Maximum)) : 0;
            Rectangle box = Rectangle.Inflate(e.CellBounds, -3, -3);
            e.Graphics.FillRectangle(Brushes.WhiteSmoke, box);
            e.Graphics.FillRectangle(Brushes.YellowGreen, box.X, box.Y, (int)(box.Width * share), box.Height);
            e.Graphics.DrawRectangle(Pens.Gray, box);
            TextRenderer.DrawText(e.Graphics, Convert.ToString(value), e.CellStyle.Font, box, Color.Black, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            e.Handled = true;
        }

        protected GridHitInfo HitInfo(Point point) {
            GridHitInfo info = new GridHitInfo();
            if (table == null)
                return info;
            DataGridView.HitTestInfo hit = table.HitTest(point.X, point.Y);
            if (hit.Type == DataGridViewHitTestType.Cell && hit.RowIndex >= 0 && hit.RowIndex < rows.Count) {
                info.InRow = true;
                info.RowHandle = hit.RowIndex;
            }
            return info;
        }
    }
}

namespace DevExpress.XtraGrid.Views.Grid {
    public enum NewItemRowPosition { None, Top, Bottom }

    public class GridOptionsView {
        /// <summary>
        /// None of these options change what the table shows here. DevExpress, for example, shows a
        /// group panel above the columns when ShowGroupPanel is true, which is its default.
        /// </summary>
        public bool ShowGroupPanel { get; set; }
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; }
        public NewItemRowPosition NewItemRowPosition { get; set; }
        public bool ShowDetailButtons { get; set; }
    }

    public class GridOptionsCustomization {
        public bool AllowFilter { get; set; }
        public bool AllowGroup { get; set; }
    }

    public class GridView : ColumnView {
        readonly GridOptionsView optionsView = new GridOptionsView();
        readonly GridOptionsCustomization optionsCustomization = new GridOptionsCustomization();

        public GridOptionsView OptionsView { get { return optionsView; } }
        public GridOptionsCustomization OptionsCustomization { get { return optionsCustomization; } }

        protected override bool AllowNewRows {
            // Top and Bottom both put the new-item row below the rows here, because the table
            // always places it there. DevExpress shows it above the rows for Top.
            get { return optionsView.NewItemRowPosition != NewItemRowPosition.None; }
        }

        /// <summary>
        /// What lies at a point of the grid control: a data row, and which.
        /// </summary>
        public GridHitInfo CalcHitInfo(Point pt) {
            return HitInfo(pt);
        }
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo {
    public class GridHitInfo {
        public GridHitInfo() {
            RowHandle = ColumnView.InvalidRowHandle;
        }
        public bool InRow { get; internal set; }
        public int RowHandle { get; internal set; }
    }
}
