// Stand-in for DevExpress XtraGrid: a grid as a plain WinForms DataGridView, with only the members this program calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    public class ViewCollection : CollectionBase
    {
        public void AddRange(BaseView[] views) { foreach (var v in views) List.Add(v); }
    }

    /// <summary>Shows DataSource (a DataTable, DataView or list) through its MainView's columns, in a DataGridView.</summary>
    public class GridControl : Control, ISupportInitialize
    {
        private readonly DataGridView grid = new DataGridView();
        private readonly ViewCollection viewCollection = new ViewCollection();
        private readonly RepositoryItemCollection repositoryItems = new RepositoryItemCollection();
        private readonly UserLookAndFeel lookAndFeel = new UserLookAndFeel();
        private BaseView mainView;
        private object dataSource;
        private IBindingList boundList;
        private int initCount;
        private bool refreshPending;

        public GridControl()
        {
            grid.Dock = DockStyle.Fill;
            grid.AllowUserToAddRows = false;
            grid.AllowUserToDeleteRows = false;
            grid.AllowUserToResizeRows = false;
            grid.AutoGenerateColumns = false;
            grid.RowHeadersVisible = false;
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            grid.MultiSelect = false;
            grid.BackgroundColor = SystemColors.Window;
            Controls.Add(grid);
            Size = new Size(400, 200);
        }

        internal DataGridView Grid { get { return grid; } }
        public ViewCollection ViewCollection { get { return viewCollection; } }
        public RepositoryItemCollection RepositoryItems { get { return repositoryItems; } }
        public UserLookAndFeel LookAndFeel { get { return lookAndFeel; } }
        public string DataMember { get; set; }

        public BaseView MainView
        {
            get { return mainView; }
            set
            {
                if (mainView == value) return;
                var old = mainView as ColumnView;
                if (old != null) old.Detach();
                mainView = value;
                if (mainView != null && mainView.GridControl != this) mainView.GridControl = this;
                var cv = mainView as ColumnView;
                if (cv != null) cv.Attach(this);
                RefreshDataSource();
            }
        }

        /// <summary>A DataTable, DataView, DataSet (first table) or IList; the view reads rows from it.</summary>
        public object DataSource
        {
            get { return dataSource; }
            set
            {
                if (boundList != null) boundList.ListChanged -= OnListChanged;
                dataSource = value;
                boundList = Rows as IBindingList;
                if (boundList != null) boundList.ListChanged += OnListChanged;
                var cv = mainView as ColumnView;
                if (cv != null) cv.OnDataSourceChanged();
                RefreshDataSource();
            }
        }

        /// <summary>The row list behind DataSource: a DataView for tables, the IList itself otherwise.</summary>
        internal IList Rows
        {
            get
            {
                var src = dataSource;
                var ds = src as DataSet;
                if (ds != null) src = !string.IsNullOrEmpty(DataMember) && ds.Tables.Contains(DataMember) ? ds.Tables[DataMember] : (ds.Tables.Count > 0 ? ds.Tables[0] : null);
                var dt = src as DataTable;
                if (dt != null) return dt.DefaultView;
                var ls = src as IListSource;
                if (ls != null) return ls.GetList();
                return src as IList;
            }
        }

        private void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.ItemChanged && refreshPending) return;
            ScheduleRefresh();
        }

        private void ScheduleRefresh()
        {
            if (initCount > 0) return;
            if (IsHandleCreated && !IsDisposed)
            {
                if (refreshPending) return;
                refreshPending = true;
                BeginInvoke((MethodInvoker)delegate { refreshPending = false; RefreshDataSource(); });
            }
            else RefreshDataSource();
        }

        /// <summary>Rebuilds the shown rows and columns from the data source.</summary>
        public void RefreshDataSource()
        {
            if (initCount > 0) return;
            var cv = mainView as ColumnView;
            if (cv != null) cv.Fill();
        }

        protected override void OnContextMenuStripChanged(EventArgs e)
        {
            base.OnContextMenuStripChanged(e);
            grid.ContextMenuStrip = ContextMenuStrip;
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            RefreshDataSource();
        }

        public void BeginInit() { initCount++; }
        public void EndInit() { if (initCount > 0) initCount--; if (initCount == 0) RefreshDataSource(); }

        protected override void Dispose(bool disposing)
        {
            if (disposing && boundList != null) boundList.ListChanged -= OnListChanged;
            base.Dispose(disposing);
        }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool ReadOnly { get; set; }
    }

    /// <summary>One column: FieldName (a data field, or an unbound field filled by CustomUnboundColumnData), Caption, Visible, VisibleIndex, Width.</summary>
    public class GridColumn : Component
    {
        private string caption, fieldName;
        private bool visible;
        private int visibleIndex = -1, width = 75;

        public GridColumn()
        {
            OptionsColumn = new OptionsColumn();
            AppearanceCell = new AppearanceObject();
            AppearanceHeader = new AppearanceObject();
        }

        internal event EventHandler Changed;
        private void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        public string Caption { get { return caption; } set { caption = value; OnChanged(); } }
        public string FieldName { get { return fieldName; } set { fieldName = value; OnChanged(); } }
        public int Width { get { return width; } set { width = value; OnChanged(); } }
        public string Name { get; set; }
        public UnboundColumnType UnboundType { get; set; }
        public OptionsColumn OptionsColumn { get; private set; }
        public AppearanceObject AppearanceCell { get; private set; }
        public AppearanceObject AppearanceHeader { get; private set; }
        public RepositoryItem ColumnEdit { get; set; }
        public int MinWidth { get; set; }
        public ColumnView View { get; internal set; }

        /// <summary>Shown or not; showing a column with no VisibleIndex puts it last.</summary>
        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                if (!value) visibleIndex = -1;
                else if (visibleIndex < 0) visibleIndex = View != null ? View.NextVisibleIndex() : 0;
                OnChanged();
            }
        }

        /// <summary>Display position; a negative value hides the column.</summary>
        public int VisibleIndex
        {
            get { return visibleIndex; }
            set { visibleIndex = value; visible = value >= 0; OnChanged(); }
        }

        public string GetCaption() { return string.IsNullOrEmpty(caption) ? fieldName : caption; }
    }

    public class GridColumnCollection : CollectionBase
    {
        private readonly ColumnView view;
        internal GridColumnCollection(ColumnView view) { this.view = view; }

        /// <summary>The column with this FieldName (or Name), or null.</summary>
        public GridColumn this[string fieldName]
        {
            get
            {
                foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.Ordinal)) return c;
                foreach (GridColumn c in List) if (string.Equals(c.Name, fieldName, StringComparison.Ordinal)) return c;
                return null;
            }
        }

        public int Add(GridColumn column) { return List.Add(column); }
        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, Caption = fieldName }; Add(c); c.Visible = true; return c; }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) List.Add(c); }
        public int IndexOf(GridColumn column) { return List.IndexOf(column); }
        protected override void OnInsertComplete(int index, object value)
        {
            var c = (GridColumn)value;
            c.View = view;
            c.Changed += view.OnColumnChanged;
            view.OnColumnChanged(c, EventArgs.Empty);
        }
        protected override void OnRemoveComplete(int index, object value)
        {
            var c = (GridColumn)value;
            c.Changed -= view.OnColumnChanged;
            c.View = null;
            view.OnColumnChanged(c, EventArgs.Empty);
        }
        protected override void OnClearComplete() { view.OnColumnChanged(this, EventArgs.Empty); }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedCell, ShowForFocusedRow, ShowOnlyInEditor }

    public class CustomColumnDataEventArgs : EventArgs
    {
        internal CustomColumnDataEventArgs(GridColumn column, int rowHandle, object value, bool isGetData)
        {
            // With no sorting, grouping or filtering in this stub, the row handle and
            // ListSourceRowIndex are both simply the row's position in the list, so they are
            // always equal. In a DevExpress grid they differ once the view is sorted or filtered.
            Column = column; RowHandle = rowHandle; ListSourceRowIndex = rowHandle; Value = value; IsGetData = isGetData;
        }
        public GridColumn Column { get; private set; }
        public int RowHandle { get; private set; }
        public int ListSourceRowIndex { get; private set; }
        public bool IsGetData { get; private set; }
        public object Value { get; set; }
    }
    public delegate void CustomColumnDataEventHandler(object sender, CustomColumnDataEventArgs e);

    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; private set; }
        public GridColumn Column { get; private set; }
        public object Value { get; private set; }
    }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) { PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle; }
        public int PrevFocusedRowHandle { get; private set; }
        public int FocusedRowHandle { get; private set; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    /// <summary>A view of a GridControl.</summary>
    public class BaseView : Component, ISupportInitialize
    {
        private GridControl gridControl;
        public string Name { get; set; }
        public string PaintStyleName { get; set; }

        public GridControl GridControl
        {
            get { return gridControl; }
            set
            {
                gridControl = value;
                if (value != null && value.MainView == null) value.MainView = this;
            }
        }

        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class ColumnViewOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
    }

    public class ColumnViewOptionsSelection
    {
        public bool MultiSelect { get; set; }
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
        public bool EnableAppearanceHideSelection { get; set; } = true;
        public bool UseIndicatorForSelection { get; set; } = true;
    }

    public class ColumnViewOptionsView
    {
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowDetailButtons { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
    }

    public class ColumnViewOptionsCustomization
    {
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowSort { get; set; } = true;
    }

    /// <summary>A view with columns; reads and writes cells of the GridControl's DataSource by row handle (the row's position).</summary>
    public class ColumnView : BaseView
    {
        private readonly GridColumnCollection columns;
        private readonly Dictionary<KeyValuePair<int, GridColumn>, object> unboundValues = new Dictionary<KeyValuePair<int, GridColumn>, object>();
        private readonly List<GridColumn> shown = new List<GridColumn>();
        private GridControl attached;
        private bool filling;
        private int focusedRowHandle = -1;
        private int updateCount;
        private bool autoColumns;

        public ColumnView()
        {
            columns = new GridColumnCollection(this);
            OptionsBehavior = new ColumnViewOptionsBehavior();
            OptionsSelection = new ColumnViewOptionsSelection();
            OptionsView = new ColumnViewOptionsView();
            OptionsCustomization = new ColumnViewOptionsCustomization();
        }

        public GridColumnCollection Columns { get { return columns; } }
        public ColumnViewOptionsBehavior OptionsBehavior { get; private set; }
        public ColumnViewOptionsSelection OptionsSelection { get; private set; }
        public ColumnViewOptionsView OptionsView { get; private set; }
        public ColumnViewOptionsCustomization OptionsCustomization { get; private set; }
        public ShowButtonModeEnum ShowButtonMode { get; set; }

        public event CustomColumnDataEventHandler CustomUnboundColumnData;
        public event CellValueChangedEventHandler CellValueChanging;
        public event CellValueChangedEventHandler CellValueChanged;
        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event EventHandler SelectionChanged;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event KeyEventHandler KeyDown;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;

        internal int NextVisibleIndex()
        {
            int max = -1;
            foreach (GridColumn c in columns) if (c.VisibleIndex > max) max = c.VisibleIndex;
            return max + 1;
        }

        private IList Rows { get { return attached != null ? attached.Rows : null; } }

        /// <summary>The number of data rows.</summary>
        public int RowCount { get { var r = Rows; return r != null ? r.Count : 0; } }

        public bool IsValidRowHandle(int rowHandle) { return rowHandle >= 0 && rowHandle < RowCount; }

        public int FocusedRowHandle
        {
            get { return focusedRowHandle; }
            set
            {
                if (!IsValidRowHandle(value)) value = RowCount > 0 && value >= 0 ? RowCount - 1 : -1;
                if (attached != null && value >= 0 && value < attached.Grid.Rows.Count && !filling)
                {
                    var cell = FirstVisibleCell(value);
                    if (cell != null) { attached.Grid.CurrentCell = cell; return; }
                }
                SetFocusedRow(value);
            }
        }

        private DataGridViewCell FirstVisibleCell(int row)
        {
            foreach (DataGridViewCell c in attached.Grid.Rows[row].Cells) if (c.Visible) return c;
            return null;
        }

        private void SetFocusedRow(int value)
        {
            if (focusedRowHandle == value) return;
            int old = focusedRowHandle;
            focusedRowHandle = value;
            var h = FocusedRowChanged;
            if (h != null) h(this, new FocusedRowChangedEventArgs(old, value));
        }

        /// <summary>Selected row handles (the focused row when nothing else is selected).</summary>
        public int[] GetSelectedRows()
        {
            var list = new List<int>();
            if (attached != null)
                foreach (DataGridViewRow r in attached.Grid.SelectedRows) list.Add(r.Index);
            if (list.Count == 0 && focusedRowHandle >= 0) list.Add(focusedRowHandle);
            list.Sort();
            return list.ToArray();
        }

        private PropertyDescriptor FindProperty(string fieldName)
        {
            var rows = Rows;
            if (rows == null || string.IsNullOrEmpty(fieldName)) return null;
            PropertyDescriptorCollection props;
            var typed = rows as ITypedList;
            if (typed != null) props = typed.GetItemProperties(null);
            else if (rows.Count > 0 && rows[0] != null) props = TypeDescriptor.GetProperties(rows[0]);
            else return null;
            return props.Find(fieldName, false);
        }

        private GridColumn ColumnOf(string fieldName)
        {
            return columns[fieldName] ?? new GridColumn { FieldName = fieldName };
        }

        public object GetRowCellValue(int rowHandle, string fieldName) { return GetRowCellValue(rowHandle, ColumnOf(fieldName)); }

        /// <summary>The data-source value, or for a field the source lacks, what CustomUnboundColumnData supplies.</summary>
        public object GetRowCellValue(int rowHandle, GridColumn column)
        {
            if (column == null || !IsValidRowHandle(rowHandle)) return null;
            var prop = FindProperty(column.FieldName);
            if (prop != null) return prop.GetValue(Rows[rowHandle]);
            // Any column whose field the source lacks is handled as unbound here, whatever its
            // UnboundType, and CustomUnboundColumnData is raised for it. DevExpress raises that
            // event only for columns whose UnboundType is not Bound.
            object stored;
            unboundValues.TryGetValue(new KeyValuePair<int, GridColumn>(rowHandle, column), out stored);
            var h = CustomUnboundColumnData;
            if (h != null)
            {
                var e = new CustomColumnDataEventArgs(column, rowHandle, stored, true);
                h(this, e);
                return e.Value;
            }
            return stored;
        }

        public string GetRowCellDisplayText(int rowHandle, string fieldName) { return GetRowCellDisplayText(rowHandle, ColumnOf(fieldName)); }

        public string GetRowCellDisplayText(int rowHandle, GridColumn column)
        {
            var v = GetRowCellValue(rowHandle, column);
            // The value is turned into text with Convert.ToString alone. DevExpress instead builds
            // the display text through the column's display format and editor.
            return v == null || v is DBNull ? "" : Convert.ToString(v);
        }

        public void SetRowCellValue(int rowHandle, string fieldName, object value) { SetRowCellValue(rowHandle, ColumnOf(fieldName), value); }

        /// <summary>Writes the value to the data source (or the unbound store), shows it and raises CellValueChanged.</summary>
        public void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            if (column == null || !IsValidRowHandle(rowHandle)) return;
            var prop = FindProperty(column.FieldName);
            if (prop != null && !prop.IsReadOnly)
            {
                var v = value;
                if (v != null && !(v is DBNull) && !prop.PropertyType.IsInstanceOfType(v))
                {
                    try { v = Convert.ChangeType(v, Nullable.GetUnderlyingType(prop.PropertyType) ?? prop.PropertyType); } catch (Exception) { }
                }
                prop.SetValue(Rows[rowHandle], v ?? DBNull.Value);
            }
            else
            {
                unboundValues[new KeyValuePair<int, GridColumn>(rowHandle, column)] = value;
                var h = CustomUnboundColumnData;
                if (h != null) h(this, new CustomColumnDataEventArgs(column, rowHandle, value, false));
            }
            ShowCell(rowHandle, column);
            var changed = CellValueChanged;
            if (changed != null) changed(this, new CellValueChangedEventArgs(rowHandle, column, value));
        }

        /// <summary>Creates a column for every field of the data source.</summary>
        public void PopulateColumns()
        {
            var rows = Rows;
            if (rows == null) return;
            PropertyDescriptorCollection props = null;
            var typed = rows as ITypedList;
            if (typed != null) props = typed.GetItemProperties(null);
            else if (rows.Count > 0 && rows[0] != null) props = TypeDescriptor.GetProperties(rows[0]);
            if (props == null) return;
            updateCount++;
            columns.Clear();
            foreach (PropertyDescriptor p in props) columns.AddField(p.Name);
            updateCount--;
        }

        internal void OnDataSourceChanged()
        {
            unboundValues.Clear();
            if (columns.Count == 0 || autoColumns) { PopulateColumns(); autoColumns = true; }
        }

        internal void OnColumnChanged(object sender, EventArgs e)
        {
            if (sender is GridColumn && !filling && updateCount == 0) autoColumns = false;
            if (updateCount == 0 && attached != null && !filling) attached.RefreshDataSource();
        }

        internal void Attach(GridControl control)
        {
            attached = control;
            var g = control.Grid;
            g.CurrentCellChanged += OnCurrentCellChanged;
            g.SelectionChanged += OnSelectionChanged;
            g.CurrentCellDirtyStateChanged += OnDirtyStateChanged;
            g.CellValueChanged += OnGridCellValueChanged;
            g.CellContentClick += OnCellContentClick;
            g.CellMouseDown += OnCellMouseDown;
            g.Click += OnGridClick;
            g.DoubleClick += OnGridDoubleClick;
            g.KeyDown += OnGridKeyDown;
            g.MouseDown += OnGridMouseDown;
            g.MouseUp += OnGridMouseUp;
            g.DataError += delegate (object s, DataGridViewDataErrorEventArgs ev) { ev.ThrowException = false; };
        }

        internal void Detach()
        {
            if (attached == null) return;
            var g = attached.Grid;
            g.CurrentCellChanged -= OnCurrentCellChanged;
            g.SelectionChanged -= OnSelectionChanged;
            g.CurrentCellDirtyStateChanged -= OnDirtyStateChanged;
            g.CellValueChanged -= OnGridCellValueChanged;
            g.CellContentClick -= OnCellContentClick;
            g.CellMouseDown -= OnCellMouseDown;
            g.Click -= OnGridClick;
            g.DoubleClick -= OnGridDoubleClick;
            g.KeyDown -= OnGridKeyDown;
            g.MouseDown -= OnGridMouseDown;
            g.MouseUp -= OnGridMouseUp;
            attached = null;
        }

        private void OnCurrentCellChanged(object sender, EventArgs e)
        {
            if (filling) return;
            var cell = attached.Grid.CurrentCell;
            SetFocusedRow(cell != null ? cell.RowIndex : -1);
        }

        private void OnSelectionChanged(object sender, EventArgs e)
        {
            if (filling) return;
            var h = SelectionChanged;
            if (h != null) h(this, EventArgs.Empty);
        }

        private void OnDirtyStateChanged(object sender, EventArgs e)
        {
            var g = attached.Grid;
            if (filling || !g.IsCurrentCellDirty || g.CurrentCell == null) return;
            int ci = g.CurrentCell.ColumnIndex;
            if (ci < 0 || ci >= shown.Count) return;
            var h = CellValueChanging;
            if (h != null) h(this, new CellValueChangedEventArgs(g.CurrentCell.RowIndex, shown[ci], g.CurrentCell.EditedFormattedValue));
            // Check boxes post at once, as the grid's check editors do.
            if (g.CurrentCell is DataGridViewCheckBoxCell) g.CommitEdit(DataGridViewDataErrorContexts.Commit);
        }

        private void OnGridCellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            if (filling || e.RowIndex < 0 || e.ColumnIndex < 0 || e.ColumnIndex >= shown.Count) return;
            var value = attached.Grid.Rows[e.RowIndex].Cells[e.ColumnIndex].Value;
            filling = true;
            try { SetRowCellValue(e.RowIndex, shown[e.ColumnIndex], value); }
            finally { filling = false; }
        }

        private void OnCellContentClick(object sender, DataGridViewCellEventArgs e)
        {
            // Mono's check box cell marks nothing dirty when clicked, so the click ends the edit itself, which posts the value
            var g = attached.Grid;
            if (g.CurrentCell is DataGridViewCheckBoxCell && g.IsCurrentCellInEditMode) g.EndEdit();
        }

        private void OnCellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            // A right click focuses the row under the mouse before the context menu opens.
            if (e.Button == MouseButtons.Right && e.RowIndex >= 0 && e.RowIndex < attached.Grid.Rows.Count)
            {
                var g = attached.Grid;
                var col = e.ColumnIndex >= 0 ? e.ColumnIndex : 0;
                if (col < g.Columns.Count && g.Rows[e.RowIndex].Cells[col].Visible) g.CurrentCell = g.Rows[e.RowIndex].Cells[col];
                g.Rows[e.RowIndex].Selected = true;
            }
        }

        private void OnGridClick(object sender, EventArgs e) { var h = Click; if (h != null) h(this, e); }
        private void OnGridDoubleClick(object sender, EventArgs e) { var h = DoubleClick; if (h != null) h(this, e); }
        private void OnGridKeyDown(object sender, KeyEventArgs e) { var h = KeyDown; if (h != null) h(this, e); }
        private void OnGridMouseDown(object sender, MouseEventArgs e) { var h = MouseDown; if (h != null) h(this, e); }
        private void OnGridMouseUp(object sender, MouseEventArgs e) { var h = MouseUp; if (h != null) h(this, e); }

        private void ShowCell(int rowHandle, GridColumn column)
        {
            if (attached == null || filling && updateCount > 0) return;
            int ci = shown.IndexOf(column);
            var g = attached.Grid;
            if (ci < 0 || rowHandle < 0 || rowHandle >= g.Rows.Count) return;
            bool was = filling;
            filling = true;
            try { g.Rows[rowHandle].Cells[ci].Value = ToCellValue(GetRowCellValue(rowHandle, column), g.Columns[ci]); }
            finally { filling = was; }
        }

        private static object ToCellValue(object v, DataGridViewColumn col)
        {
            if (v is DBNull) v = null;
            if (col is DataGridViewImageColumn)
            {
                var icon = v as Icon;
                if (icon != null) return icon.ToBitmap();
                return v as Image;
            }
            if (col is DataGridViewCheckBoxColumn)
            {
                if (v == null) return false;
                if (v is bool) return v;
                bool b;
                return bool.TryParse(Convert.ToString(v), out b) && b;
            }
            return v;
        }

        private Type FieldType(GridColumn c)
        {
            var p = FindProperty(c.FieldName);
            if (p != null) return Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
            switch (c.UnboundType)
            {
                case UnboundColumnType.Boolean: return typeof(bool);
                case UnboundColumnType.Integer: return typeof(int);
                case UnboundColumnType.Decimal: return typeof(decimal);
                case UnboundColumnType.DateTime: return typeof(DateTime);
                case UnboundColumnType.String: return typeof(string);
                default: return typeof(object);
            }
        }

        /// <summary>Rebuilds the DataGridView's columns and rows.</summary>
        internal void Fill()
        {
            if (attached == null || updateCount > 0 || filling) return;
            var g = attached.Grid;
            filling = true;
            try
            {
                int keepRow = focusedRowHandle;
                g.SuspendLayout();
                g.Rows.Clear();
                g.Columns.Clear();
                shown.Clear();
                var visible = new List<GridColumn>();
                foreach (GridColumn c in columns) if (c.Visible && c.VisibleIndex >= 0) visible.Add(c);
                visible.Sort((a, b) => a.VisibleIndex != b.VisibleIndex ? a.VisibleIndex.CompareTo(b.VisibleIndex) : columns.IndexOf(a).CompareTo(columns.IndexOf(b)));
                var gv = this as GridView;
                foreach (var c in visible)
                {
                    var type = FieldType(c);
                    DataGridViewColumn col;
                    if (c.ColumnEdit is RepositoryItemPictureEdit || typeof(Image).IsAssignableFrom(type) || typeof(Icon).IsAssignableFrom(type))
                        col = new DataGridViewImageColumn { ImageLayout = DataGridViewImageCellLayout.Zoom, DefaultCellStyle = { NullValue = null } };
                    else if (type == typeof(bool))
                        col = new DataGridViewCheckBoxColumn();
                    else
                        col = new DataGridViewTextBoxColumn();
                    col.HeaderText = c.GetCaption();
                    col.Name = c.Name ?? c.FieldName;
                    col.Width = Math.Max(c.MinWidth, Math.Max(5, c.Width));
                    // Every column is made NotSortable, so clicking a header never sorts. A
                    // DevExpress grid sorts on a header click while OptionsCustomization.AllowSort
                    // is true, and that setting is not read here.
                    col.SortMode = DataGridViewColumnSortMode.NotSortable;
                    col.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly
                        || (c.ColumnEdit != null && c.ColumnEdit.ReadOnly);
                    if (c.AppearanceCell.HasForeColor) col.DefaultCellStyle.ForeColor = c.AppearanceCell.ForeColor;
                    if (c.AppearanceCell.HasBackColor) col.DefaultCellStyle.BackColor = c.AppearanceCell.BackColor;
                    if (c.AppearanceCell.HasFont) col.DefaultCellStyle.Font = c.AppearanceCell.Font;
                    if (c.AppearanceCell.HasHAlignment) col.DefaultCellStyle.Alignment = ToCellAlignment(c.AppearanceCell.TextOptions.HAlignment);
                    if (c.AppearanceHeader.HasHAlignment) col.HeaderCell.Style.Alignment = ToCellAlignment(c.AppearanceHeader.TextOptions.HAlignment);
                    g.Columns.Add(col);
                    shown.Add(c);
                }
                // ShowGroupPanel and ShowDetailButtons are never read, so no group panel appears.
                // DevExpress shows a group panel above the column headers while ShowGroupPanel is
                // true.
                g.ColumnHeadersVisible = OptionsView.ShowColumnHeaders;
                g.MultiSelect = OptionsSelection.MultiSelect;
                g.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving;
                g.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly;
                if (gv != null) gv.ApplyAppearance(g);
                int count = RowCount;
                for (int r = 0; r < count; r++)
                {
                    var values = new object[shown.Count];
                    for (int i = 0; i < shown.Count; i++)
                    {
                        object v;
                        try { v = GetRowCellValue(r, shown[i]); } catch (Exception) { v = null; }
                        values[i] = ToCellValue(v, g.Columns[i]);
                    }
                    g.Rows.Add(values);
                }
                g.ResumeLayout();
                int newFocus = count == 0 ? -1 : Math.Max(0, Math.Min(keepRow < 0 ? 0 : keepRow, count - 1));
                if (newFocus >= 0 && shown.Count > 0)
                {
                    g.CurrentCell = g.Rows[newFocus].Cells[0];
                    g.Rows[newFocus].Selected = true;
                }
                else g.ClearSelection();
                filling = false;
                SetFocusedRow(newFocus);
            }
            finally { filling = false; }
        }

        private static DataGridViewContentAlignment ToCellAlignment(HorzAlignment a)
        {
            switch (a)
            {
                case HorzAlignment.Center: return DataGridViewContentAlignment.MiddleCenter;
                case HorzAlignment.Far: return DataGridViewContentAlignment.MiddleRight;
                default: return DataGridViewContentAlignment.MiddleLeft;
            }
        }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }

    /// <summary>The appearance entries a grid view's designer sets.</summary>
    public class GridViewAppearances
    {
        public AppearanceObject ColumnFilterButton { get; } = new AppearanceObject();
        public AppearanceObject ColumnFilterButtonActive { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject FilterCloseButton { get; } = new AppearanceObject();
        public AppearanceObject FilterPanel { get; } = new AppearanceObject();
        public AppearanceObject FixedLine { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupButton { get; } = new AppearanceObject();
        public AppearanceObject GroupFooter { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject HorzLine { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject RowSeparator { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject VertLine { get; } = new AppearanceObject();
    }

    public class RowClickEventArgs : MouseEventArgs
    {
        public RowClickEventArgs(MouseEventArgs e, int rowHandle) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; }
        public int RowHandle { get; private set; }
    }
    public delegate void RowClickEventHandler(object sender, RowClickEventArgs e);

    /// <summary>The tabular view: rows and columns of a GridControl.</summary>
    public class GridView : ColumnView
    {
        public GridView()
        {
            Appearance = new GridViewAppearances();
        }

        public GridViewAppearances Appearance { get; private set; }
        public DrawFocusRectStyle FocusRectStyle { get; set; }

        public event RowClickEventHandler RowClick;

        internal void ApplyAppearance(DataGridView g)
        {
            var row = Appearance.Row;
            if (row.HasBackColor) { g.DefaultCellStyle.BackColor = row.BackColor; }
            if (row.HasForeColor) g.DefaultCellStyle.ForeColor = row.ForeColor;
            if (row.HasFont) g.DefaultCellStyle.Font = row.Font;
            if (Appearance.Empty.HasBackColor) g.BackgroundColor = Appearance.Empty.BackColor;
            // Appearance.EvenRow is never applied, even when EnableAppearanceEvenRow is set.
            // DevExpress paints even rows with that appearance when the option is on.
            if (OptionsView.EnableAppearanceOddRow && Appearance.OddRow.HasBackColor)
                g.AlternatingRowsDefaultCellStyle.BackColor = Appearance.OddRow.BackColor;
            var sel = OptionsSelection.EnableAppearanceFocusedRow ? Appearance.FocusedRow : Appearance.SelectedRow;
            if (sel.HasBackColor) g.DefaultCellStyle.SelectionBackColor = sel.BackColor;
            if (sel.HasForeColor) g.DefaultCellStyle.SelectionForeColor = sel.ForeColor;
            var header = Appearance.HeaderPanel;
            if (header.HasBackColor || header.HasForeColor) g.EnableHeadersVisualStyles = false;
            if (header.HasBackColor) g.ColumnHeadersDefaultCellStyle.BackColor = header.BackColor;
            if (header.HasForeColor) g.ColumnHeadersDefaultCellStyle.ForeColor = header.ForeColor;
            if (header.HasFont) g.ColumnHeadersDefaultCellStyle.Font = header.Font;
            if (Appearance.HorzLine.HasBackColor) g.GridColor = Appearance.HorzLine.BackColor;
            g.RowHeadersVisible = false;
            g.CellMouseClick -= OnCellMouseClick;
            g.CellMouseClick += OnCellMouseClick;
        }

        private void OnCellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0) return;
            var h = RowClick;
            if (h != null) h(this, new RowClickEventArgs(e, e.RowIndex));
        }
    }
}
