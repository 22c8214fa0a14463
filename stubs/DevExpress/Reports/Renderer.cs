// Stand-in for DevExpress written for this project: renders an XtraReport into pages of text lines.
// Bands print in report order (top margin, report header, page header, groups and details, report
// footer, page footer, bottom margin), one detail per data row, detail reports after each master row;
// pages break by band heights. Controls are placed in columns by their position (7 report units a
// character); bound values replace the designer text.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using DevExpress.Drawing;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraReports.UI
{
    internal sealed class ReportRenderer
    {
        private const float CharWidth = 7f, LineHeight = 18f;

        /// <summary>The rows a band sees: the current one and the ranges its summaries run over.</summary>
        private sealed class Frame
        {
            public List<DataRow> Rows;
            public int Current, GroupStart, GroupEnd, ReportEnd, PageStart;
            public DataRow Row => Current >= 0 && Current < Rows.Count ? Rows[Current] : null;

            public void Set(int current, int groupStart, int groupEnd, int reportEnd)
            {
                Current = current; GroupStart = groupStart; GroupEnd = groupEnd; ReportEnd = reportEnd;
            }
        }

        private sealed class Item
        {
            public float X, Y, W;
            public string Text;
            public TextAlignment Align;
            public bool Rule;
        }

        private readonly XtraReport report;
        private readonly int totalPages;
        private readonly float bodyHeight, footerHeight;
        private readonly List<List<string>> pages = new List<List<string>>();
        private List<string> page;
        private float y;
        private int bodyBands;
        private Frame master;

        private ReportRenderer(XtraReport report, int totalPages)
        {
            this.report = report;
            this.totalPages = totalPages;
            bodyHeight = report.PageHeight - report.Margins.Top - report.Margins.Bottom;
            if (bodyHeight <= 0) bodyHeight = float.MaxValue;
            footerHeight = Band<PageFooterBand>(report)?.HeightF ?? 0;
        }

        internal static List<List<string>> Render(XtraReport report)
        {
            var pages = new ReportRenderer(report, 1).Run();
            // Page totals ("Page {0} of {1}") are known after one pass; breaks depend on heights only.
            return pages.Count == 1 ? pages : new ReportRenderer(report, pages.Count).Run();
        }

        private List<List<string>> Run()
        {
            master = new Frame { Rows = Rows(report.DataSource, report.DataMember, true) };
            int last = master.Rows.Count - 1;
            master.Set(0, 0, last, last);
            page = new List<string>();
            pages.Add(page);
            Emit(Band<TopMarginBand>(report), master, true);
            Emit(Band<ReportHeaderBand>(report), master, false);
            Emit(Band<PageHeaderBand>(report), master, true);
            Body(report, master);
            master.Set(last, 0, last, last);
            Emit(Band<ReportFooterBand>(report), master, false);
            EndPage();
            return pages;
        }

        private static T Band<T>(XtraReportBase owner) where T : Band => owner.Bands.OfType<T>().FirstOrDefault();

        /// <summary>DataTable/DataView: its rows. DataSet: the DataMember table (first table if none
        /// matches; one empty record if DataMember is empty). No source: one empty record. A report
        /// still on its designer SqlDataSource has no rows.</summary>
        private static List<DataRow> Rows(object source, string member, bool root)
        {
            DataTable table = null;
            switch (source)
            {
                case null:
                    return new List<DataRow> { null };
                case DataView view:
                    return view.Cast<DataRowView>().Select(r => r.Row).ToList();
                case DataTable t:
                    table = t;
                    break;
                case DataSet set:
                    if (string.IsNullOrEmpty(member) && root) return new List<DataRow> { null };
                    table = set.Tables.Contains(member ?? "") ? set.Tables[member] : set.Tables.Count > 0 ? set.Tables[0] : null;
                    break;
            }
            return table == null ? new List<DataRow>()
                : table.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted).ToList();
        }

        // ---- bands and pages ----

        private void Emit(Band band, Frame f, bool pageBand)
        {
            if (band == null) return;
            if (!pageBand)
            {
                if (bodyBands > 0 && y + band.HeightF > bodyHeight - footerHeight)
                {
                    EndPage();
                    page = new List<string>();
                    pages.Add(page);
                    y = 0;
                    bodyBands = 0;
                    f.PageStart = f.Current;
                    Emit(Band<TopMarginBand>(report), master, true);
                    Emit(Band<PageHeaderBand>(report), master, true);
                }
                bodyBands++;
            }
            if (!(band is TopMarginBand || band is BottomMarginBand)) y += band.HeightF;
            page.AddRange(Layout(band, f));
        }

        private void EndPage()
        {
            Emit(Band<PageFooterBand>(report), master, true);
            Emit(Band<BottomMarginBand>(report), master, true);
        }

        /// <summary>Sorts the rows by the group and sort fields, then prints the groups (outer level
        /// first), the details and, after each detail, the detail reports.</summary>
        private void Body(XtraReportBase owner, Frame f)
        {
            var headers = owner.Bands.OfType<GroupHeaderBand>().ToList();
            var footers = owner.Bands.OfType<GroupFooterBand>().ToList();
            var levels = headers.Select(h => h.Level).Union(footers.Select(g => g.Level)).OrderByDescending(l => l).ToList();
            var sortFields = levels.SelectMany(l => headers.Where(h => h.Level == l).SelectMany(h => h.GroupFields))
                .Concat(Band<DetailBand>(owner)?.SortFields ?? new List<GroupField>())
                .Where(g => g.SortOrder != XRColumnSortOrder.None).ToList();
            if (sortFields.Count > 0)
            {
                IOrderedEnumerable<DataRow> sorted = null;
                foreach (var g in sortFields)
                {
                    Func<DataRow, object> key = r => Field(r, g.FieldName);
                    bool desc = g.SortOrder == XRColumnSortOrder.Descending;
                    sorted = sorted == null
                        ? (desc ? f.Rows.OrderByDescending(key, ValueComparer.Instance) : f.Rows.OrderBy(key, ValueComparer.Instance))
                        : (desc ? sorted.ThenByDescending(key, ValueComparer.Instance) : sorted.ThenBy(key, ValueComparer.Instance));
                }
                f.Rows = sorted.ToList();
            }
            Groups(owner, f, headers, footers, levels, 0, 0, f.Rows.Count - 1);
        }

        private void Groups(XtraReportBase owner, Frame f, List<GroupHeaderBand> headers, List<GroupFooterBand> footers,
            List<int> levels, int depth, int start, int end)
        {
            int last = f.Rows.Count - 1;
            if (depth == levels.Count)
            {
                for (int i = start; i <= end; i++)
                {
                    f.Set(i, start, i, i);
                    Emit(Band<DetailBand>(owner), f, false);
                    foreach (var sub in owner.Bands.OfType<DetailReportBand>()) SubReport(sub, f);
                }
                return;
            }
            var header = headers.FirstOrDefault(h => h.Level == levels[depth]);
            var footer = footers.FirstOrDefault(h => h.Level == levels[depth]);
            var fields = header?.GroupFields ?? new List<GroupField>();
            for (int i = start; i <= end;)
            {
                int j = i;
                while (j < end && fields.All(g => Equals(Field(f.Rows[i], g.FieldName), Field(f.Rows[j + 1], g.FieldName)))) j++;
                f.Set(i, i, j, last);
                Emit(header, f, false);
                Groups(owner, f, headers, footers, levels, depth + 1, i, j);
                f.Set(j, i, j, last);
                Emit(footer, f, false);
                i = j + 1;
            }
        }

        private void SubReport(DetailReportBand sub, Frame parent)
        {
            var f = new Frame { Rows = Rows(sub.DataSource ?? report.DataSource, sub.DataMember, false) };
            if (f.Rows.Count == 0) return;
            int last = f.Rows.Count - 1;
            f.Set(0, 0, last, last);
            Emit(Band<ReportHeaderBand>(sub), f, false);
            Body(sub, f);
            f.Set(last, 0, last, last);
            Emit(Band<ReportFooterBand>(sub), f, false);
        }

        // ---- values ----

        private static object Field(DataRow row, string name)
        {
            if (row == null || string.IsNullOrEmpty(name)) return null;
            if (!row.Table.Columns.Contains(name))
            {
                name = name.Substring(name.LastIndexOf('.') + 1);
                if (!row.Table.Columns.Contains(name)) return null;
            }
            return row[name];
        }

        private object ParameterValue(string name) => report.Parameters[name]?.Value;

        private static (int start, int end) Range(Frame f, SummaryRunning running) =>
            running == SummaryRunning.Group ? (f.GroupStart, f.GroupEnd)
            : running == SummaryRunning.Page ? (Math.Min(f.PageStart, f.Current), f.ReportEnd)
            : (0, f.ReportEnd);

        private static readonly Regex Aggregate = new Regex(@"^(sum\w+)\s*\((.*)\)$", RegexOptions.IgnoreCase);
        private static readonly Regex ParameterRef = new Regex(@"^\[Parameters\]\.\[([^\]]+)\]$", RegexOptions.IgnoreCase);
        private static readonly Regex FieldRef = new Regex(@"^\[([^\]]+)\]$");

        /// <summary>The expressions the reports use: [field], [Parameters].[name] and the aggregates
        /// sumSum/sumCount/sumAvg/sumMin/sumMax([field]) over the summary's running range.</summary>
        private object Evaluate(string expression, Frame f, int row, SummaryRunning running)
        {
            string e = (expression ?? "").Trim();
            Match m;
            if ((m = ParameterRef.Match(e)).Success) return ParameterValue(m.Groups[1].Value);
            if ((m = FieldRef.Match(e)).Success) return row >= 0 && row < f.Rows.Count ? Field(f.Rows[row], m.Groups[1].Value) : null;
            if ((m = Aggregate.Match(e)).Success)
            {
                var (start, end) = Range(f, running);
                var values = new List<object>();
                for (int i = Math.Max(start, 0); i <= end; i++) values.Add(Evaluate(m.Groups[2].Value, f, i, running));
                return Summarize(m.Groups[1].Value.Substring(3), values);
            }
            return e;
        }

        private static object Summarize(string func, List<object> values)
        {
            var numbers = values.Select(ToNumber).Where(n => n.HasValue).Select(n => n.Value).ToList();
            switch (func.ToLowerInvariant())
            {
                case "count": return values.Count(v => v != null && v != DBNull.Value);
                case "avg": return numbers.Count == 0 ? (object)null : numbers.Average();
                case "min": return numbers.Count == 0 ? (object)null : numbers.Min();
                case "max": return numbers.Count == 0 ? (object)null : numbers.Max();
                default: return numbers.Sum();
            }
        }

        private static decimal? ToNumber(object v)
        {
            if (v == null || v == DBNull.Value) return null;
            if (v is string s)
                return decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out var d)
                    || decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, out d) ? d : (decimal?)null;
            try { return Convert.ToDecimal(v, CultureInfo.CurrentCulture); }
            catch (Exception ex) when (ex is InvalidCastException || ex is FormatException || ex is OverflowException) { return null; }
        }

        internal static string Format(string format, object value)
        {
            if (value == null || value == DBNull.Value) return "";
            if (string.IsNullOrEmpty(format)) return Convert.ToString(value, CultureInfo.CurrentCulture);
            if (!format.Contains("{")) format = "{0:" + format + "}";
            if (value is string s && format.Contains("{0:"))
            {
                if (ToNumber(s) is decimal d) value = d;
                else if (DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, out var t)) value = t;
            }
            try { return string.Format(CultureInfo.CurrentCulture, format, value); }
            catch (FormatException) { return Convert.ToString(value, CultureInfo.CurrentCulture); }
        }

        /// <summary>What a control shows: its expression binding, else its data or parameter binding
        /// (summed when its summary runs), else a record number summary, else its own text.</summary>
        private string ValueText(XRControl c, Frame f)
        {
            if (c is XRPageInfo info) return PageInfoText(info);
            var label = c as XRLabel;
            var summary = label?.Summary;
            bool summed = summary != null && summary.Running != SummaryRunning.None;
            var expression = c.ExpressionBindings.FirstOrDefault(b => b.PropertyName == "Text");
            if (expression != null)
                return Format(First(label?.TextFormatString, summary?.FormatString),
                    Evaluate(expression.Expression, f, f.Current, summary?.Running ?? SummaryRunning.None));
            var binding = c.DataBindings.FirstOrDefault(b => b.PropertyName == "Text");
            if (binding != null)
            {
                object value;
                if (binding.Parameter != null) value = binding.Parameter.Value;
                else if (!summed) value = Field(f.Row, binding.DataMember);
                else
                {
                    var (start, end) = Range(f, summary.Running);
                    var values = new List<object>();
                    for (int i = Math.Max(start, 0); i <= end; i++) values.Add(Field(f.Rows[i], binding.DataMember));
                    value = summary.Func == SummaryFunc.RecordNumber ? end - start + 1 : Summarize(summary.Func.ToString(), values);
                }
                return Format(First(binding.FormatString, summed ? summary.FormatString : "", label?.TextFormatString), value);
            }
            if (summed && summary.Func == SummaryFunc.RecordNumber)
                return Format(First(summary.FormatString, label.TextFormatString), f.Current - Range(f, summary.Running).start + 1);
            return c.Text;
        }

        private static string First(params string[] formats) => formats.FirstOrDefault(s => !string.IsNullOrEmpty(s)) ?? "";

        private string PageInfoText(XRPageInfo info)
        {
            string format = First(info.TextFormatString, info.Format);
            switch (info.PageInfo)
            {
                case PageInfo.DateTime: return Format(First(format, "{0}"), DateTime.Now);
                case PageInfo.Number: return string.Format(First(format, "{0}"), pages.Count);
                case PageInfo.NumberOfTotal: return string.Format(First(format, "{0} / {1}"), pages.Count, totalPages);
                case PageInfo.UserName: return Format(First(format, "{0}"), Environment.UserName);
                default: return info.Text;
            }
        }

        // ---- layout ----

        private List<string> Layout(Band band, Frame f)
        {
            var items = new List<Item>();
            foreach (var c in band.Controls) Collect(c, 0, 0, f, items);
            var lines = new List<string>();
            float? lineY = null, previousY = null;
            var row = new List<Item>();
            foreach (var item in items.Where(i => i.Text.Length > 0).OrderBy(i => i.Y).ThenBy(i => i.X))
            {
                // A ruled line gets a text line of its own.
                if (lineY.HasValue && (item.Y - lineY.Value >= LineHeight / 2 || item.Rule != row[0].Rule))
                {
                    AddLine(lines, row, ref previousY, lineY.Value);
                    row.Clear();
                    lineY = null;
                }
                if (!lineY.HasValue) lineY = item.Y;
                row.Add(item);
            }
            if (lineY.HasValue) AddLine(lines, row, ref previousY, lineY.Value);
            return lines;
        }

        private static void AddLine(List<string> lines, List<Item> row, ref float? previousY, float y)
        {
            if (previousY.HasValue)
                for (int k = Math.Min(3, (int)((y - previousY.Value) / LineHeight) - 1); k > 0; k--) lines.Add("");
            previousY = y;
            var sb = new StringBuilder();
            foreach (var item in row.OrderBy(i => i.X))
            {
                int column = (int)Math.Round(item.X / CharWidth), width = (int)Math.Round(item.W / CharWidth);
                string name = item.Align.ToString();
                int start = name.EndsWith("Right") ? column + width - item.Text.Length
                    : name.EndsWith("Center") ? column + (width - item.Text.Length) / 2 : column;
                start = Math.Max(start, sb.Length == 0 ? 0 : sb.Length + 1);
                sb.Append(' ', start - sb.Length).Append(item.Text);
            }
            lines.Add(sb.ToString().TrimEnd());
        }

        private TextAlignment Alignment(XRControl c) =>
            c.alignment ?? report.StyleSheet[c.StyleName]?.alignment ?? TextAlignment.TopLeft;

        private void Add(List<Item> items, float x, float y, float w, string text, TextAlignment align, bool rule = false)
        {
            var parts = (text ?? "").Replace("\r\n", "\n").Split('\n');
            for (int k = 0; k < parts.Length; k++)
                items.Add(new Item { X = x, Y = y + k * LineHeight, W = w, Text = parts[k].TrimEnd(), Align = align, Rule = rule });
        }

        private void Collect(XRControl c, float ox, float oy, Frame f, List<Item> items)
        {
            float x = ox + c.LocationFloat.X, top = oy + c.LocationFloat.Y;
            switch (c)
            {
                case XRTable table:
                    foreach (var r in table.Rows)
                    {
                        float rowHeight = r.HeightF > 0 ? r.HeightF : table.HeightF / Math.Max(1, table.Rows.Count);
                        double weights = r.Cells.Sum(cell => cell.Weight > 0 ? cell.Weight : 1);
                        float cx = x;
                        foreach (var cell in r.Cells)
                        {
                            float w = cell.WidthF > 0 ? cell.WidthF : (float)(table.WidthF * (cell.Weight > 0 ? cell.Weight : 1) / weights);
                            Add(items, cx, top, w, ValueText(cell, f), Alignment(cell));
                            cx += w;
                        }
                        top += rowHeight;
                    }
                    return;
                case XRLine line:
                    string pattern = line.LineStyle == DXDashStyle.Dash ? "- " : line.LineStyle == DXDashStyle.DashDot ? "-." : line.LineWidth >= 2 ? "=" : "-";
                    int length = Math.Max(1, (int)Math.Round(line.WidthF / CharWidth));
                    bool vertical = line.HeightF > 2 * line.WidthF;
                    Add(items, x, top, line.WidthF, vertical ? "|" : string.Concat(Enumerable.Repeat(pattern, length)).Substring(0, length),
                        TextAlignment.TopLeft, !vertical);
                    return;
                case XRBarCode barcode:
                    string code = ValueText(barcode, f);
                    Add(items, x, top, barcode.WidthF, code.Length == 0 ? "" : "||| " + code + " |||", Alignment(barcode));
                    return;
                case XRChart chart:
                    var chartLines = ChartLines(chart);
                    for (int k = 0; k < chartLines.Count; k++) Add(items, x, top + k * LineHeight, chart.WidthF, chartLines[k], TextAlignment.TopLeft);
                    return;
            }
            Add(items, x, top, c.WidthF, ValueText(c, f), Alignment(c));
            foreach (var child in c.Controls) Collect(child, x, top, f, items);
        }

        /// <summary>Fills each series' points from the chart's table and draws them as bars of '#'.</summary>
        private List<string> ChartLines(XRChart chart)
        {
            var rows = Rows(chart.DataSource ?? report.DataSource, chart.DataMember, false);
            foreach (var series in chart.Series)
            {
                series.Points.Clear();
                foreach (var row in rows.Where(r => r != null))
                    series.Points.Add(new XtraCharts.SeriesPoint(Field(row, series.ArgumentDataMember),
                        series.ValueDataMembers.Select(m => (double)(ToNumber(Field(row, m)) ?? 0)).ToArray()));
            }
            string pattern = (chart.Diagram as XtraCharts.XYDiagram)?.AxisY.Label.TextPattern ?? "";
            string format = string.IsNullOrEmpty(pattern) ? "{0:#,0}" : pattern.Replace("{V", "{0");
            var points = chart.Series.SelectMany(s => s.Points.Select(p => (series: s.Name, arg: Convert.ToString(p.Argument), value: p.Values.FirstOrDefault()))).ToList();
            double max = points.Count == 0 ? 0 : points.Max(p => Math.Abs(p.value));
            int barWidth = Math.Max(10, (int)(chart.WidthF / CharWidth) - 50);
            int argWidth = points.Count == 0 ? 0 : Math.Min(24, points.Max(p => p.arg.Length));
            int seriesWidth = chart.Series.Count == 0 ? 0 : chart.Series.Max(s => s.Name.Length);
            var lines = new List<string>();
            foreach (var arg in points.Select(p => p.arg).Distinct())
            {
                var ofArg = points.Where(p => p.arg == arg).ToList();
                for (int k = 0; k < ofArg.Count; k++)
                    lines.Add(string.Format("{0} {1} {2} {3}", (k == 0 ? arg : "").PadRight(argWidth), ofArg[k].series.PadRight(seriesWidth),
                        new string('#', max == 0 ? 0 : (int)Math.Round(barWidth * Math.Abs(ofArg[k].value) / max)), Format(format, ofArg[k].value)));
            }
            return lines;
        }

        private sealed class ValueComparer : IComparer<object>
        {
            public static readonly ValueComparer Instance = new ValueComparer();
            public int Compare(object a, object b)
            {
                bool na = a == null || a == DBNull.Value, nb = b == null || b == DBNull.Value;
                if (na || nb) return na == nb ? 0 : na ? -1 : 1;
                if (a.GetType() == b.GetType() && a is IComparable ca) return ca.CompareTo(b);
                var da = ToNumber(a);
                var db = ToNumber(b);
                return da.HasValue && db.HasValue ? da.Value.CompareTo(db.Value) : string.CompareOrdinal(a.ToString(), b.ToString());
            }
        }
    }
}
