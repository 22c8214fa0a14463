// Stand-in for DevExpress written for this project: the view base classes. A ColumnView holds the
// rows of its data source that pass ActiveFilterString, addressed by row handles 0..RowCount-1,
// and reads/writes them (bound fields, computed unbound columns, values of plain unbound columns).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.XtraGrid.Columns;

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }

    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle)
        {
            PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle;
        }
        public int PrevFocusedRowHandle { get; }
        public int FocusedRowHandle { get; }
    }

    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    public abstract class BaseView : Component, ISupportInitialize
    {
        GridControl grid;

        public string Name { get; set; } = "";
        public int DetailHeight { get; set; } = 350;

        public GridControl GridControl
        {
            get => grid;
            set { if (grid == value) return; grid = value; value?.ViewCollection.AddInternal(this); }
        }


        /// <summary>
        /// BeginInit and EndInit do nothing in this stub, whereas in DevExpress a view holds back
        /// layout and updates between the two calls.
        /// </summary>
        public virtual void BeginInit() { }
        public virtual void EndInit() { }

        public abstract int RowCount { get; }
        public abstract void RefreshData();

        public event EventHandler DoubleClick;
        public event KeyPressEventHandler KeyPress;

        internal void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        internal void RaiseKeyPress(KeyPressEventArgs e) => KeyPress?.Invoke(this, e);
    }

    public class ColumnView : BaseView
    {
        DataView data;
        bool ownsData, dirty = true, raising;
        List<DataRowView> rows = new List<DataRowView>();
        int focusedHandle = GridControl.InvalidRowHandle;
        DataRow focusedRow;
        string filterText = "";
        CriteriaNode filter;
        readonly Dictionary<GridColumn, Dictionary<DataRow, object>> unboundValues = new Dictionary<GridColumn, Dictionary<DataRow, object>>();

        public ColumnView()
        {
            Columns = new GridColumnCollection(this);
        }

        public GridColumnCollection Columns { get; }
        public GridFormatRuleCollection FormatRules { get; } = new GridFormatRuleCollection();

        public event FocusedRowChangedEventHandler FocusedRowChanged;

        // ---- binding ----

        /// <summary>Binds a DataTable or DataView; a DataView the view owns is disposed on the next binding.</summary>
        internal void SetData(object source, bool ownView = false)
        {
            if (data != null)
            {
                data.ListChanged -= OnListChanged;
                if (ownsData) data.Dispose();
            }
            data = null; ownsData = false;
            if (source is DataTable t) { data = new DataView(t); ownsData = true; }
            else if (source is DataView v) { data = v; ownsData = ownView; }
            if (data != null)
            {
                data.ListChanged += OnListChanged;
                PopulateIfNeeded(data.Table);
            }
            unboundValues.Clear();
            dirty = true;
            focusedRow = null;
            focusedHandle = GridControl.InvalidRowHandle;
            EnsureRows(); // focuses row 0 (FocusedRowChanged) when there are rows
            GridControl?.RefreshPanes(true);
        }

        void PopulateIfNeeded(DataTable table)
        {
            if (table == null) return;
            bool allAuto = Columns.Count > 0;
            foreach (var c in Columns) if (!c.AutoCreated) { allAuto = false; break; }
            if (allAuto)
            {
                // Columns made by an earlier binding stay unless the new table's fields differ.
                bool same = Columns.Count == table.Columns.Count;
                for (int i = 0; same && i < table.Columns.Count; i++)
                    same = string.Equals(Columns[i].FieldName, table.Columns[i].ColumnName, StringComparison.OrdinalIgnoreCase);
                if (!same) Columns.Clear();
            }
            if (Columns.Count == 0) CreateColumns(table);
        }

        void CreateColumns(DataTable table)
        {
            int i = 0;
            foreach (DataColumn dc in table.Columns)
            {
                var col = new GridColumn { FieldName = dc.ColumnName, Caption = dc.Caption ?? dc.ColumnName, Name = "col" + dc.ColumnName, AutoCreated = true };
                Columns.Add(col);
                col.VisibleIndex = i++;
            }
        }

        /// <summary>Makes one column per field of the data source (or of the detail relation's table).</summary>
        public virtual void PopulateColumns()
        {
            var table = data?.Table ?? GridControl?.TemplateTable(this);
            Columns.Clear();
            if (table != null) CreateColumns(table);
        }

        void OnListChanged(object sender, ListChangedEventArgs e)
        {
            // A changed value moves no row unless a filter or grouping depends on values.
            if (e.ListChangedType == ListChangedType.ItemChanged && !HasGrouping() && (filter == null || !dirty && RowLeftFilter(e.NewIndex)))
            {
                GridControl?.RefreshPanes(false);
                return;
            }
            dirty = true;
            GridControl?.RefreshPanes(e.ListChangedType == ListChangedType.PropertyDescriptorAdded
                || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted || e.ListChangedType == ListChangedType.PropertyDescriptorChanged);
        }

        /// <summary>A changed row that still passes stays put; one that no longer passes is dropped.</summary>
        bool RowLeftFilter(int index)
        {
            if (index < 0 || index >= data.Count) return false;
            var row = data[index].Row;
            int at = rows.FindIndex(r => r.Row == row);
            bool passes = Passes(row);
            if (at < 0) return !passes;
            if (!passes) { rows.RemoveAt(at); Refocus(); }
            return true;
        }

        internal void ColumnDataChanged() { dirty = true; GridControl?.RefreshPanes(true); }
        internal void ColumnsLayoutChanged() => GridControl?.RefreshPanes(true);

        bool HasGrouping()
        {
            foreach (var c in Columns) if (c.GroupIndex >= 0) return true;
            return false;
        }

        // ---- rows ----

        internal void EnsureRows()
        {
            if (!dirty) return;
            dirty = false;
            var list = new List<DataRowView>();
            if (data != null)
            {
                foreach (DataRowView r in data)
                {
                    if (Passes(r.Row)) list.Add(r);
                }
            }
            var groups = new List<GridColumn>();
            foreach (var c in Columns) if (c.GroupIndex >= 0) groups.Add(c);
            if (groups.Count > 0)
            {
                groups.Sort((a, b) => a.GroupIndex.CompareTo(b.GroupIndex));
                var keyed = new List<KeyValuePair<int, DataRowView>>();
                for (int i = 0; i < list.Count; i++) keyed.Add(new KeyValuePair<int, DataRowView>(i, list[i]));
                keyed.Sort((x, y) =>
                {
                    foreach (var g in groups)
                    {
                        int c = CompareValues(GetValue(x.Value.Row, g.FieldName), GetValue(y.Value.Row, g.FieldName));
                        if (c != 0) return c;
                    }
                    return x.Key.CompareTo(y.Key);
                });
                list.Clear();
                foreach (var k in keyed) list.Add(k.Value);
            }
            rows = list;
            Refocus();
        }

        bool Passes(DataRow row)
        {
            if (filter == null) return true;
            try { return CriteriaNode.IsTrue(filter.Eval(f => Plain(GetValue(row, f)))); }
            catch (Exception) { return false; }
        }

        /// <summary>Focus stays on the same data row when it is still visible, else on the same position.</summary>
        void Refocus()
        {
            int handle = GridControl.InvalidRowHandle;
            if (focusedRow != null) handle = rows.FindIndex(r => r.Row == focusedRow);
            if (handle < 0 && rows.Count > 0) handle = Math.Min(Math.Max(focusedHandle, 0), rows.Count - 1);
            if (rows.Count == 0) handle = GridControl.InvalidRowHandle;
            SetFocus(handle);
        }

        static object Plain(object v) => v is DBNull ? null : v;

        static int CompareValues(object a, object b)
        {
            a = Plain(a); b = Plain(b);
            if (a == null || b == null) return a == null ? (b == null ? 0 : -1) : 1;
            if (a is IComparable ca && a.GetType() == b.GetType()) return ca.CompareTo(b);
            return string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.OrdinalIgnoreCase);
        }

        void SetFocus(int handle)
        {
            int prev = focusedHandle;
            var prevRow = focusedRow;
            focusedHandle = handle;
            focusedRow = handle >= 0 && handle < rows.Count ? rows[handle].Row : null;
            if ((prev != handle || prevRow != focusedRow) && !raising)
            {
                raising = true;
                try
                {
                    FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, handle));
                    GridControl?.FocusedRowMoved(this);
                }
                finally { raising = false; }
            }
        }

        public override int RowCount { get { EnsureRows(); return rows.Count; } }
        /// <summary>
        /// Grouping here only sorts the rows by the group columns and makes no group rows, so
        /// RowCount always equals DataRowCount. In DevExpress, RowCount also counts group rows,
        /// which have negative handles.
        /// </summary>
        public int DataRowCount => RowCount;

        public override void RefreshData()
        {
            dirty = true;
            EnsureRows();
            GridControl?.RefreshPanes(false);
        }

        public int FocusedRowHandle
        {
            get { EnsureRows(); return focusedHandle; }
            set
            {
                EnsureRows();
                SetFocus(value >= 0 && value < rows.Count ? value : (rows.Count > 0 && value >= rows.Count ? rows.Count - 1 : GridControl.InvalidRowHandle));
                GridControl?.RefreshPanes(false);
            }
        }

        DataRowView RowView(int handle)
        {
            EnsureRows();
            return handle >= 0 && handle < rows.Count ? rows[handle] : null;
        }

        public DataRow GetDataRow(int rowHandle) => RowView(rowHandle)?.Row;
        public DataRow GetFocusedDataRow() => GetDataRow(FocusedRowHandle);
        /// <summary>The DataRowView of the focused row (indexed late-bound by field name).</summary>
        public object GetFocusedRow() => RowView(FocusedRowHandle);

        public object GetRowCellValue(int rowHandle, string fieldName)
        {
            var r = GetDataRow(rowHandle);
            return r == null ? null : GetValue(r, fieldName);
        }

        internal object GetRowCellValue(int rowHandle, GridColumn column)
        {
            var r = GetDataRow(rowHandle);
            return r == null || column == null ? null : GetValue(r, column);
        }

        public void SetRowCellValue(int rowHandle, string fieldName, object value)
        {
            var r = GetDataRow(rowHandle);
            if (r != null) SetValue(r, Columns.ColumnByFieldName(fieldName), fieldName, value);
        }

        public void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            var r = GetDataRow(rowHandle);
            if (r != null && column != null) SetValue(r, column, column.FieldName, value);
        }

        /// <summary>Adds a row to the bound table and focuses it.</summary>
        public void AddNewRow()
        {
            // The new row goes into the table at once and gets an ordinary handle. DevExpress
            // instead focuses its new item row and adds the row to the data source only when that
            // row is committed.
            var table = data?.Table;
            if (table == null) return;
            var row = table.NewRow();
            table.Rows.Add(row);
            dirty = true;
            EnsureRows();
            int h = rows.FindIndex(x => x.Row == row);
            if (h >= 0) FocusedRowHandle = h;
        }

        public void DeleteRow(int rowHandle)
        {
            var rv = RowView(rowHandle);
            if (rv == null) return;
            rv.Delete();
            dirty = true;
            EnsureRows();
            GridControl?.RefreshPanes(false);
        }

        /// <summary>
        /// Empty in this stub, whereas DevExpress resizes the columns to fit their contents.
        /// </summary>
        public void BestFitColumns() { }
        /// <summary>
        /// Does nothing here, whereas DevExpress shows the view's find panel.
        /// </summary>
        public void ShowFindPanel() { }

        // ---- values ----

        internal object GetValue(DataRow row, string fieldName) => GetValue(row, Columns.ColumnByFieldName(fieldName), fieldName, 0);
        internal object GetValue(DataRow row, GridColumn column) => GetValue(row, column, column.FieldName, 0);

        object GetValue(DataRow row, GridColumn column, string fieldName, int depth)
        {
            if (row.RowState == DataRowState.Deleted) return null;
            var dc = string.IsNullOrEmpty(fieldName) ? null : row.Table.Columns[fieldName];
            if (dc != null) return row[dc];
            if (column == null) return null;
            if (column.IsComputed)
            {
                if (depth > 20) return null;
                object v;
                try { v = column.expressionNode.Eval(f => Plain(GetValue(row, Columns.ColumnByFieldName(f), f, depth + 1))); }
                catch (Exception) { v = null; }
                return ConvertUnbound(v, column.UnboundType);
            }
            return unboundValues.TryGetValue(column, out var map) && map.TryGetValue(row, out var stored) ? stored : null;
        }

        static object ConvertUnbound(object v, UnboundColumnType type)
        {
            if (v == null) return null;
            try
            {
                switch (type)
                {
                    case UnboundColumnType.Integer: return CriteriaNode.TryNumber(v, out var i) ? (object)(int)Math.Round(i, MidpointRounding.AwayFromZero) : null;
                    case UnboundColumnType.Decimal: return CriteriaNode.TryNumber(v, out var d) ? (object)d : null;
                    case UnboundColumnType.String: return Convert.ToString(v, CultureInfo.CurrentCulture);
                    case UnboundColumnType.Boolean: return Convert.ToBoolean(v, CultureInfo.CurrentCulture);
                    case UnboundColumnType.DateTime: return Convert.ToDateTime(v, CultureInfo.CurrentCulture);
                    default: return v;
                }
            }
            catch (Exception) { return null; }
        }

        void SetValue(DataRow row, GridColumn column, string fieldName, object value)
        {
            var dc = string.IsNullOrEmpty(fieldName) ? null : row.Table.Columns[fieldName];
            if (dc != null)
            {
                if (value == null || (value is string s && s.Length == 0 && dc.DataType != typeof(string))) value = DBNull.Value;
                row[dc] = value;
                return;
            }
            if (column == null || column.IsComputed) return;
            if (!unboundValues.TryGetValue(column, out var map)) unboundValues[column] = map = new Dictionary<DataRow, object>();
            map[row] = value;
            if (filter != null || HasGrouping()) dirty = true;
            GridControl?.RefreshPanes(false);
        }

        // ---- filter ----

        /// <summary>Row filter in the criteria syntax the code writes; an invalid text filters nothing out.</summary>
        public string ActiveFilterString
        {
            get => filterText;
            set
            {
                filterText = value ?? "";
                try { filter = CriteriaNode.Parse(filterText); }
                catch (FormatException) { filter = null; }
                dirty = true;
                EnsureRows();
                GridControl?.RefreshPanes(false);
            }
        }
    }

    public class ViewCollection : IEnumerable<BaseView>, IEnumerable
    {
        readonly List<BaseView> items = new List<BaseView>();
        readonly GridControl grid;
        internal ViewCollection(GridControl grid) { this.grid = grid; }

        internal void AddInternal(BaseView view)
        {
            if (view == null || items.Contains(view)) return;
            items.Add(view);
            view.GridControl = grid;
        }

        public void Add(BaseView view) => AddInternal(view);
        public void AddRange(BaseView[] views) { if (views != null) foreach (var v in views) AddInternal(v); }

        public IEnumerator<BaseView> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }
}
