// Stand-in for DevExpress written for this project: grid columns. A column shows a field of the
// view's data source, or a computed (unbound) value; appearance members only store their values.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid.Columns
{
    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
    }

    public class GridColumn : Component
    {
        string fieldName = "", unboundExpression = "";
        int visibleIndex = -1, groupIndex = -1;
        bool visible;
        UnboundColumnType unboundType = UnboundColumnType.Bound;
        internal CriteriaNode expressionNode;

        public GridColumn()
        {
            Summary = new GridColumnSummaryItemCollection(this);
        }

        internal ColumnView View { get; set; }
        /// <summary>Set when binding made the column (no designer columns).</summary>
        internal bool AutoCreated { get; set; }

        public string Name { get; set; } = "";
        public string Caption { get; set; } = "";
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Changed(); } }
        public int Width { get; set; } = 75;
        public int MinWidth { get; set; } = 20;
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public AppearanceObjectEx AppearanceCell { get; } = new AppearanceObjectEx();
        public AppearanceObjectEx AppearanceHeader { get; } = new AppearanceObjectEx();
        public RepositoryItem ColumnEdit { get; set; }
        /// <summary>
        /// This is only stored, and rows are ordered by the raw value of the group column.
        /// DevExpress uses GroupInterval to group, for example, dates by day, month or year.
        /// </summary>
        public ColumnGroupInterval GroupInterval { get; set; }
        public GridColumnSummaryItemCollection Summary { get; }
        public Type UnboundDataType { get; set; }

        public bool Visible
        {
            get => visible;
            set
            {
                if (visible == value) return;
                visible = value;
                if (value && visibleIndex < 0) visibleIndex = View?.Columns.NextVisibleIndex() ?? 0;
                if (!value) visibleIndex = -1;
                View?.ColumnsLayoutChanged();
            }
        }

        public int VisibleIndex
        {
            get => visibleIndex;
            set { visibleIndex = value < 0 ? -1 : value; visible = value >= 0; View?.ColumnsLayoutChanged(); }
        }

        public int GroupIndex
        {
            get => groupIndex;
            set { groupIndex = value < 0 ? -1 : value; Changed(); }
        }

        public UnboundColumnType UnboundType
        {
            get => unboundType;
            set { unboundType = value; Changed(); }
        }

        public string UnboundExpression
        {
            get => unboundExpression;
            set
            {
                unboundExpression = value ?? "";
                try { expressionNode = CriteriaNode.Parse(unboundExpression); }
                catch (FormatException) { expressionNode = null; }
                Changed();
            }
        }

        /// <summary>True when the value is computed from UnboundExpression rather than read from a field.</summary>
        internal bool IsComputed => expressionNode != null && unboundType != UnboundColumnType.Bound;

        internal string GetCaption() => string.IsNullOrEmpty(Caption) ? FieldName : Caption;

        void Changed() => View?.ColumnDataChanged();
    }

    public class GridColumnCollection : IEnumerable<GridColumn>, IEnumerable
    {
        readonly List<GridColumn> items = new List<GridColumn>();
        readonly ColumnView view;

        internal GridColumnCollection(ColumnView view) { this.view = view; }

        public int Count => items.Count;

        public GridColumn this[int index] => index >= 0 && index < items.Count ? items[index] : null;

        /// <summary>Column by field name (case-insensitive, then by Name), or null.</summary>
        public GridColumn this[string fieldName] => ColumnByFieldName(fieldName) ?? ColumnByName(fieldName);

        public GridColumn ColumnByFieldName(string fieldName)
        {
            if (fieldName == null) return null;
            foreach (var c in items) if (string.Equals(c.FieldName, fieldName, StringComparison.Ordinal)) return c;
            foreach (var c in items) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
            return null;
        }

        GridColumn ColumnByName(string name)
        {
            if (name == null) return null;
            foreach (var c in items) if (string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)) return c;
            return null;
        }

        public GridColumn Add(GridColumn column)
        {
            if (column == null || items.Contains(column)) return column;
            items.Add(column);
            column.View = view;
            view.ColumnDataChanged();
            return column;
        }

        public void AddRange(GridColumn[] columns)
        {
            if (columns == null) return;
            foreach (var c in columns) Add(c);
        }

        internal void Clear()
        {
            foreach (var c in items) c.View = null;
            items.Clear();
            view.ColumnDataChanged();
        }

        internal int NextVisibleIndex()
        {
            int max = -1;
            foreach (var c in items) if (c.VisibleIndex > max) max = c.VisibleIndex;
            return max + 1;
        }

        public IEnumerator<GridColumn> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }
}
