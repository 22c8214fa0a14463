// Stand-in for DevExpress written for this project: footer and group summaries, format rules.
// SummaryValue is computed when it is read, over the rows the view's filter leaves visible.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using DevExpress.Data;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid
{
    /// <summary>
    /// Footer summaries are worked out again on each read of SummaryValue. A column item finds its
    /// view through its collection's column. Compute walks the view's RowCount rows and keeps only
    /// the values CriteriaNode.TryNumber accepts, reading DBNull as null. Count gives the row
    /// count, not the count of numeric values. Sum, Min and Max give 0 when no value is numeric.
    /// Group summaries and format rules are only stored.
    /// </summary>
    public class GridSummaryItem
    {
        public GridSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat)
        {
            SummaryType = summaryType; FieldName = fieldName ?? ""; DisplayFormat = displayFormat ?? "";
        }

        public SummaryItemType SummaryType { get; set; } = SummaryItemType.None;
        public string FieldName { get; set; } = "";
        public string DisplayFormat { get; set; } = "";

        internal virtual ColumnView OwnerView => null;
        internal virtual string EffectiveFieldName => FieldName;

        /// <summary>The summary over the view's visible rows (Sum parses numbers held as text; empty gives 0).</summary>
        public object SummaryValue => OwnerView == null ? (SummaryType == SummaryItemType.Count ? (object)0 : 0m) : Compute(OwnerView);

        internal object Compute(ColumnView view)
        {
            int n = view.RowCount;
            if (SummaryType == SummaryItemType.Count) return n;
            if (SummaryType == SummaryItemType.None || SummaryType == SummaryItemType.Custom) return null;
            decimal sum = 0, min = 0, max = 0; int count = 0;
            for (int i = 0; i < n; i++)
            {
                var v = view.GetRowCellValue(i, EffectiveFieldName);
                if (!CriteriaNode.TryNumber(v is DBNull ? null : v, out var d)) continue;
                if (count == 0) { min = d; max = d; }
                sum += d; count++;
                if (d < min) min = d;
                if (d > max) max = d;
            }
            switch (SummaryType)
            {
                case SummaryItemType.Sum: return sum;
                case SummaryItemType.Min: return min;
                case SummaryItemType.Max: return max;
                case SummaryItemType.Average: return count == 0 ? 0m : sum / count;
                default: return null;
            }
        }

        internal string GetDisplayText(object value)
        {
            if (string.IsNullOrEmpty(DisplayFormat)) return Convert.ToString(value, CultureInfo.CurrentCulture);
            // A format with no brace, such as "n2", is wrapped as "{0:n2}", and a format that
            // throws falls back to plain text.
            try { return string.Format(CultureInfo.CurrentCulture, DisplayFormat.Contains("{") ? DisplayFormat : "{0:" + DisplayFormat + "}", value); }
            catch (FormatException) { return Convert.ToString(value, CultureInfo.CurrentCulture); }
        }
    }

    public class GridColumnSummaryItem : GridSummaryItem
    {
        public GridColumnSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat)
            : base(summaryType, fieldName, displayFormat) { }

        internal GridColumnSummaryItemCollection Collection { get; set; }
        internal override ColumnView OwnerView => Collection?.Column?.View;
        internal override string EffectiveFieldName =>
            string.IsNullOrEmpty(FieldName) ? Collection?.Column?.FieldName ?? "" : FieldName;
    }

    public class GridColumnSummaryItemCollection : IEnumerable<GridColumnSummaryItem>, IEnumerable
    {
        readonly List<GridColumnSummaryItem> items = new List<GridColumnSummaryItem>();
        internal GridColumnSummaryItemCollection(GridColumn column) { Column = column; }

        internal GridColumn Column { get; }
        public GridColumnSummaryItem this[int index] => items[index];

        public GridColumnSummaryItem Add(SummaryItemType summaryType, string fieldName, string displayFormat)
        {
            var item = new GridColumnSummaryItem(summaryType, fieldName, displayFormat);
            Add(item);
            return item;
        }

        void Add(GridSummaryItem item)
        {
            // Any other summary item is copied into a new column item, so later changes to the
            // passed object don't reach the stored one.
            if (!(item is GridColumnSummaryItem ci))
                ci = new GridColumnSummaryItem(item.SummaryType, item.FieldName, item.DisplayFormat);
            ci.Collection = this;
            items.Add(ci);
            Column.View?.ColumnsLayoutChanged();
        }

        public void AddRange(GridSummaryItem[] items)
        {
            if (items == null) return;
            foreach (var i in items) Add(i);
        }

        public void Clear() { items.Clear(); Column.View?.ColumnsLayoutChanged(); }

        public IEnumerator<GridColumnSummaryItem> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class GridGroupSummaryItem : GridSummaryItem
    {
        public GridGroupSummaryItem(SummaryItemType summaryType, string fieldName, GridColumn showInGroupColumnFooter, string displayFormat)
            : base(summaryType, fieldName, displayFormat) { ShowInGroupColumnFooter = showInGroupColumnFooter; }
        public GridColumn ShowInGroupColumnFooter { get; }
    }

    /// <summary>Group summaries are stored (they show only when rows are grouped).</summary>
    public class GridGroupSummaryItemCollection
    {
        readonly List<GridGroupSummaryItem> items = new List<GridGroupSummaryItem>();
        public GridGroupSummaryItem Add(SummaryItemType summaryType, string fieldName, GridColumn showInGroupColumnFooter, string displayFormat)
        {
            var item = new GridGroupSummaryItem(summaryType, fieldName, showInGroupColumnFooter, displayFormat);
            items.Add(item);
            return item;
        }
    }

    /// <summary>A conditional format on a column (stored only).</summary>
    public class GridFormatRule
    {
        public string Name { get; set; } = "";
        public GridColumn Column { get; set; }
        public DevExpress.XtraEditors.FormatConditionRuleBase Rule { get; set; }
    }

    public class GridFormatRuleCollection : List<GridFormatRule> { }
}
