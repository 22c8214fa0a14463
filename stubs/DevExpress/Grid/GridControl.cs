// Stand-in for DevExpress written for this project: the grid control. It shows its MainView in a
// plain DataGridView (virtual mode) with a footer line for the navigator text and the column
// summaries; a master-detail level shows the focused master row's detail rows in a second area.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    public enum ColumnGroupInterval { Default, Value, Date, DateMonth, DateYear, DateRange, Alphabetical, DisplayText }

    public class GridLevelNode
    {
        public string RelationName { get; set; } = "";
        public BaseView LevelTemplate { get; set; }
    }

    public class GridLevelNodeCollection : IEnumerable<GridLevelNode>, IEnumerable
    {
        readonly List<GridLevelNode> items = new List<GridLevelNode>();
        readonly GridControl grid;
        internal GridLevelNodeCollection(GridControl grid) { this.grid = grid; }

        public int Count => items.Count;
        public GridLevelNode Add(GridLevelNode node) { items.Add(node); grid?.LevelsChanged(); return node; }
        public void AddRange(GridLevelNode[] nodes) { if (nodes != null) items.AddRange(nodes); grid?.LevelsChanged(); }
        public void Clear() { items.Clear(); grid?.LevelsChanged(); }

        public IEnumerator<GridLevelNode> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class GridLevelTree
    {
        internal GridLevelTree(GridControl grid) { Nodes = new GridLevelNodeCollection(grid); }
        public GridLevelNodeCollection Nodes { get; }
    }

    public class GridControl : Control, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue;

        object dataSource;
        string dataMember = "";
        BaseView mainView;
        readonly GridPane mainPane, detailPane;
        readonly Label footer, detailFooter;
        readonly Panel detailArea;
        DataRelation detailRelation;
        ColumnView detailView;
        int detailMasterHandle = InvalidRowHandle;
        bool refreshPending, columnsDirty;

        public GridControl()
        {
            ViewCollection = new ViewCollection(this);
            LevelTree = new GridLevelTree(this);
            mainPane = new GridPane(this) { Dock = DockStyle.Fill };
            footer = new Label { Dock = DockStyle.Bottom, Height = 20, Visible = false, TextAlign = ContentAlignment.MiddleLeft, AutoEllipsis = true };
            detailPane = new GridPane(this) { Dock = DockStyle.Fill };
            detailFooter = new Label { Dock = DockStyle.Bottom, Height = 20, Visible = false, TextAlign = ContentAlignment.MiddleLeft, AutoEllipsis = true };
            detailArea = new Panel { Dock = DockStyle.Bottom, Height = 160, Visible = false };
            detailArea.Controls.Add(detailPane);
            detailArea.Controls.Add(detailFooter);
            Controls.Add(mainPane);
            Controls.Add(footer);
            Controls.Add(detailArea);
            Size = new Size(400, 200);
        }

        // ---- designer plumbing ----

        public ViewCollection ViewCollection { get; }
        public GridLevelTree LevelTree { get; }
        public ControlNavigator EmbeddedNavigator { get; } = new ControlNavigator();
        bool useNavigator;
        public bool UseEmbeddedNavigator { get => useNavigator; set { useNavigator = value; RefreshPanes(false); } }
        public DevExpress.Utils.Menu.IDXMenuManager MenuManager { get; set; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();

        public BaseView MainView
        {
            get => mainView;
            set
            {
                if (mainView == value) return;
                mainView = value;
                if (value != null) { ViewCollection.AddInternal(value); value.GridControl = this; }
                Bind();
            }
        }

        /// <summary>
        /// BeginInit and EndInit do nothing in this stub, whereas DevExpress holds back layout and
        /// data updates between the two calls; here every property set in between rebinds or
        /// refreshes at once.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }

        // ---- data ----

        /// <summary>A DataTable, a DataView, or a DataSet (with DataMember naming the table).</summary>
        public object DataSource
        {
            get => dataSource;
            set { dataSource = value; Bind(); }
        }

        public string DataMember
        {
            get => dataMember;
            set { dataMember = value ?? ""; Bind(); }
        }

        /// <summary>
        /// Only a DataTable, a DataView or a DataSet gives a table here. Any other source, such as
        /// a list or a BindingSource, which DevExpress accepts, resolves to null, and the view then
        /// gets no data.
        /// </summary>
        DataTable ResolvedTable()
        {
            switch (dataSource)
            {
                case DataTable t: return t;
                case DataView v: return v.Table;
                case DataSet ds:
                    if (!string.IsNullOrEmpty(dataMember) && ds.Tables.Contains(dataMember)) return ds.Tables[dataMember];
                    return ds.Tables.Count > 0 ? ds.Tables[0] : null;
                default: return null;
            }
        }

        void Bind()
        {
            if (!(mainView is ColumnView view)) { RefreshPanes(true); return; }
            object src = dataSource is DataView ? dataSource : ResolvedTable();
            detailRelation = null;
            view.SetData(src);
            LevelsChanged();
        }

        /// <summary>Makes the main view's columns exist (from the data source) when it has none.</summary>
        public void ForceInitialize()
        {
            if (mainView is ColumnView cv && cv.Columns.Count == 0 && ResolvedTable() != null) cv.PopulateColumns();
        }

        // ---- master-detail ----

        internal void LevelsChanged()
        {
            detailRelation = null;
            detailView = null;
            var table = ResolvedTable();
            if (mainView is GridView gv && gv.OptionsDetail.EnableMasterViewMode && table != null)
            {
                foreach (var node in LevelTree.Nodes)
                {
                    if (node.LevelTemplate is ColumnView tv && table.ChildRelations.Contains(node.RelationName))
                    {
                        detailRelation = table.ChildRelations[node.RelationName];
                        detailView = tv;
                        break;
                    }
                }
            }
            detailMasterHandle = InvalidRowHandle;
            if (mainView is ColumnView mv) FocusedRowMoved(mv);
            RefreshPanes(true);
        }

        internal DataTable TemplateTable(ColumnView view)
        {
            var table = ResolvedTable();
            if (table == null) return null;
            foreach (var node in LevelTree.Nodes)
                if (node.LevelTemplate == view && table.ChildRelations.Contains(node.RelationName))
                    return table.ChildRelations[node.RelationName].ChildTable;
            return null;
        }

        /// <summary>Called when a view's focused row moves: the detail area follows the master row.</summary>
        internal void FocusedRowMoved(ColumnView view)
        {
            if (view != mainView || detailRelation == null || detailView == null) return;
            var master = view.GetFocusedRow() as DataRowView;
            int handle = master == null ? InvalidRowHandle : view.FocusedRowHandle;
            detailView.SetData(master?.CreateChildView(detailRelation), true);
            detailMasterHandle = handle;
            // DevExpress raises MasterRowExpanded only when a master row is actually expanded.
            // This stub raises it whenever the focused master row is set again and has detail
            // rows, or when empty details are allowed.
            if (master != null && view is GridView gv
                && (detailView.RowCount > 0 || gv.OptionsDetail.AllowExpandEmptyDetails))
                gv.RaiseMasterRowExpanded(new CustomMasterRowEventArgs(handle, detailRelation.ParentTable.ChildRelations.IndexOf(detailRelation)));
            RefreshPanes(false);
        }

        internal BaseView DetailViewFor(GridView view, int rowHandle, int relationIndex)
        {
            if (view != mainView || detailView == null || rowHandle != detailMasterHandle || rowHandle < 0) return null;
            return detailRelation.ParentTable.ChildRelations.IndexOf(detailRelation) == relationIndex ? detailView : null;
        }

        // ---- display ----

        /// <summary>Redraws the panes soon (once per burst of changes).</summary>
        internal void RefreshPanes(bool columns)
        {
            columnsDirty |= columns;
            if (refreshPending || IsDisposed || !IsHandleCreated) return;
            refreshPending = true;
            try { BeginInvoke((MethodInvoker)RefreshNow); }
            catch (InvalidOperationException) { refreshPending = false; }
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            columnsDirty = true;
            RefreshNow();
        }

        void RefreshNow()
        {
            refreshPending = false;
            if (IsDisposed) return;
            bool cols = columnsDirty;
            columnsDirty = false;
            var mv = mainView as ColumnView;
            mainPane.Show(mv, cols);
            footer.Text = FooterText(mv, true);
            footer.Visible = footer.Text.Length > 0;
            bool detail = detailView != null && detailRelation != null;
            detailArea.Visible = detail;
            if (detail)
            {
                detailArea.Height = Math.Max(60, Math.Min(Height / 2, mv?.DetailHeight ?? 160));
                detailPane.Show(detailView, cols);
                detailFooter.Text = FooterText(detailView, false);
                detailFooter.Visible = detailFooter.Text.Length > 0;
            }
        }

        string FooterText(ColumnView view, bool navigator)
        {
            if (view == null) return "";
            var sb = new StringBuilder();
            // The embedded navigator appears only as its formatted text in the footer line.
            // DevExpress draws a bar with navigation buttons beside that text.
            if (navigator && UseEmbeddedNavigator)
            {
                var fmt = string.IsNullOrEmpty(EmbeddedNavigator.TextStringFormat) ? "{0} / {1}" : EmbeddedNavigator.TextStringFormat;
                try { sb.Append(string.Format(fmt, view.FocusedRowHandle + 1 > 0 ? view.FocusedRowHandle + 1 : 0, view.RowCount)); } catch (FormatException) { }
            }
            if (view is GridView gv && gv.OptionsView.ShowFooter)
                foreach (var col in view.Columns)
                    foreach (var item in col.Summary)
                    {
                        if (item.SummaryType == DevExpress.Data.SummaryItemType.None) continue;
                        if (sb.Length > 0) sb.Append("    ");
                        sb.Append(col.GetCaption()).Append(": ").Append(item.GetDisplayText(item.SummaryValue));
                    }
            return sb.ToString();
        }

        // Events of the panes are raised on the grid control as well as on the view.
        internal void RaiseClick(EventArgs e) => OnClick(e);
        internal void RaiseDoubleClick(EventArgs e) => OnDoubleClick(e);
        internal void RaiseKeyPress(KeyPressEventArgs e) => OnKeyPress(e);

        protected override void OnContextMenuStripChanged(EventArgs e)
        {
            base.OnContextMenuStripChanged(e);
            mainPane.ContextMenuStrip = ContextMenuStrip;
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            mainPane.Focus();
        }

        // ---- print preview ----

        public void ShowRibbonPrintPreview() => ShowPrintPreview();

        /// <summary>Shows the main view's visible rows as a text table in a preview window.</summary>
        public void ShowPrintPreview()
        {
            // Unlike DevExpress, which builds a printable document through its printing library,
            // this stub opens a plain text table of the visible rows, and the only way to save it
            // is as CSV. It shows no page layout and has no ribbon.
            var preview = new GridPreviewForm(Text.Length > 0 ? Text : FindForm()?.Text ?? Name, BuildTable(mainView as ColumnView));
            try { preview.Show(FindForm()); }
            catch (Exception) { preview.Show(); }
        }

        internal static List<string[]> BuildTable(ColumnView view)
        {
            var lines = new List<string[]>();
            if (view == null) return lines;
            var cols = GridPane.VisibleColumns(view);
            var header = new string[cols.Count];
            for (int c = 0; c < cols.Count; c++) header[c] = cols[c].GetCaption();
            lines.Add(header);
            for (int r = 0; r < view.RowCount; r++)
            {
                var line = new string[cols.Count];
                for (int c = 0; c < cols.Count; c++) line[c] = cols[c].DisplayFormat.Format(view.GetRowCellValue(r, cols[c]));
                lines.Add(line);
            }
            var sums = new string[cols.Count];
            bool any = false;
            for (int c = 0; c < cols.Count; c++)
                foreach (var item in cols[c].Summary) { sums[c] = item.GetDisplayText(item.SummaryValue); any = true; break; }
            if (any) lines.Add(sums);
            return lines;
        }
    }

    /// <summary>The DataGridView that draws a view (virtual mode: cells are read from the view).</summary>
    internal sealed class GridPane : DataGridView
    {
        readonly GridControl grid;
        ColumnView view;
        bool syncing;

        public GridPane(GridControl grid)
        {
            this.grid = grid;
            VirtualMode = true;
            AutoGenerateColumns = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            AllowUserToOrderColumns = false;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            MultiSelect = false;
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2;
            BackgroundColor = SystemColors.Window;
            RowHeadersWidth = 24;
        }

        internal static List<GridColumn> VisibleColumns(ColumnView view)
        {
            var list = new List<GridColumn>();
            foreach (var c in view.Columns) if (c.Visible && c.VisibleIndex >= 0) list.Add(c);
            var order = new List<GridColumn>(view.Columns);
            list.Sort((a, b) => a.VisibleIndex != b.VisibleIndex ? a.VisibleIndex.CompareTo(b.VisibleIndex) : order.IndexOf(a).CompareTo(order.IndexOf(b)));
            return list;
        }

        public void Show(ColumnView newView, bool rebuildColumns)
        {
            syncing = true;
            try
            {
                if (IsCurrentCellInEditMode && (rebuildColumns || newView != view)) CancelEdit();
                if (newView != view) { view = newView; rebuildColumns = true; }
                if (view == null) { RowCount = 0; Columns.Clear(); return; }
                if (rebuildColumns) BuildColumns();
                int n = Columns.Count == 0 ? 0 : view.RowCount;
                if (RowCount != n) { if (n == 0) Rows.Clear(); else RowCount = n; }
                int h = view.FocusedRowHandle;
                if (h >= 0 && h < n && (CurrentCell == null || CurrentCell.RowIndex != h))
                {
                    int c = CurrentCell?.ColumnIndex ?? 0;
                    CurrentCell = Rows[h].Cells[c < Columns.Count ? c : 0];
                }
                Invalidate();
            }
            catch (InvalidOperationException) { }
            finally { syncing = false; }
        }

        void BuildColumns()
        {
            Columns.Clear();
            var gv = view as GridView;
            bool fill = gv == null || gv.OptionsView.ColumnAutoWidth;
            AutoSizeColumnsMode = fill ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
            RowHeadersVisible = gv == null || gv.OptionsView.ShowIndicator;
            foreach (var col in VisibleColumns(view))
            {
                // Header clicks never sort here because every column is NotSortable, while
                // DevExpress columns sort on a header click by default.
                var dc = new DataGridViewTextBoxColumn
                {
                    HeaderText = col.GetCaption(),
                    Tag = col,
                    SortMode = DataGridViewColumnSortMode.NotSortable,
                    MinimumWidth = Math.Max(2, col.MinWidth),
                    Width = Math.Max(Math.Max(2, col.MinWidth), col.Width),
                    FillWeight = Math.Max(1, Math.Min(col.Width, 1000)),
                };
                Columns.Add(dc);
            }
        }

        GridColumn ColumnAt(int index) => index >= 0 && index < Columns.Count ? Columns[index].Tag as GridColumn : null;

        protected override void OnCellValueNeeded(DataGridViewCellValueEventArgs e)
        {
            base.OnCellValueNeeded(e);
            var col = ColumnAt(e.ColumnIndex);
            var v = view == null || col == null ? null : view.GetRowCellValue(e.RowIndex, col);
            e.Value = v is DBNull ? null : v;
        }

        protected override void OnCellFormatting(DataGridViewCellFormattingEventArgs e)
        {
            base.OnCellFormatting(e);
            var col = ColumnAt(e.ColumnIndex);
            if (col == null) return;
            if (e.Value != null && !string.IsNullOrEmpty(col.DisplayFormat.FormatString))
            {
                e.Value = col.DisplayFormat.Format(e.Value);
                e.FormattingApplied = true;
            }
            if (col.AppearanceCell.BackColor.A != 0) e.CellStyle.BackColor = col.AppearanceCell.BackColor;
            else if (view is GridView gv && e.RowIndex >= 0)
            {
                var ap = e.RowIndex % 2 == 0 ? (gv.OptionsView.EnableAppearanceEvenRow ? gv.Appearance.EvenRow : null)
                                             : (gv.OptionsView.EnableAppearanceOddRow ? gv.Appearance.OddRow : null);
                if (ap != null && ap.BackColor.A != 0) e.CellStyle.BackColor = ap.BackColor;
            }
        }

        protected override void OnCellBeginEdit(DataGridViewCellCancelEventArgs e)
        {
            base.OnCellBeginEdit(e);
            if (!(view is GridView gv) || !gv.CanEdit(ColumnAt(e.ColumnIndex))) e.Cancel = true;
        }

        protected override void OnCellValuePushed(DataGridViewCellValueEventArgs e)
        {
            base.OnCellValuePushed(e);
            try { view?.SetRowCellValue(e.RowIndex, ColumnAt(e.ColumnIndex), e.Value); }
            catch (Exception) { }
        }

        // Only the user's mouse and keys move the view's focus; the DataGridView's own choice of a
        // current cell (when it is created or its rows change) is put back to the view's focus.
        int userInput;

        protected override void OnCurrentCellChanged(EventArgs e)
        {
            base.OnCurrentCellChanged(e);
            if (syncing || view == null || CurrentCell == null || CurrentCell.RowIndex == view.FocusedRowHandle) return;
            if (userInput > 0) view.FocusedRowHandle = CurrentCell.RowIndex;
            else grid.RefreshPanes(false);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            userInput++;
            try { base.OnMouseDown(e); } finally { userInput--; }
        }

        /// <summary>A right click focuses the row too, so the context menu acts on it.</summary>
        protected override void OnCellMouseDown(DataGridViewCellMouseEventArgs e)
        {
            base.OnCellMouseDown(e);
            if (e.Button != MouseButtons.Right || e.RowIndex < 0 || e.ColumnIndex < 0) return;
            userInput++;
            try { CurrentCell = Rows[e.RowIndex].Cells[e.ColumnIndex]; }
            catch (InvalidOperationException) { }
            finally { userInput--; }
        }

        protected override bool ProcessDataGridViewKey(KeyEventArgs e)
        {
            userInput++;
            try { return base.ProcessDataGridViewKey(e); } finally { userInput--; }
        }

        protected override bool ProcessDialogKey(Keys keyData)
        {
            userInput++;
            try { return base.ProcessDialogKey(keyData); } finally { userInput--; }
        }

        bool doubleRaised;

        protected override void OnCellMouseClick(DataGridViewCellMouseEventArgs e)
        {
            base.OnCellMouseClick(e);
            doubleRaised = e.Clicks >= 2;
            if (e.RowIndex >= 0 && view is GridView gv)
                gv.RaiseRowCellClick(new RowCellClickEventArgs(e.Button, Math.Max(1, e.Clicks), e.X, e.Y, e.RowIndex, ColumnAt(e.ColumnIndex)));
        }

        protected override void OnCellMouseDoubleClick(DataGridViewCellMouseEventArgs e)
        {
            base.OnCellMouseDoubleClick(e);
            if (!doubleRaised && e.RowIndex >= 0 && view is GridView gv)
                gv.RaiseRowCellClick(new RowCellClickEventArgs(e.Button, 2, e.X, e.Y, e.RowIndex, ColumnAt(e.ColumnIndex)));
            doubleRaised = false;
        }

        protected override void OnClick(EventArgs e) { base.OnClick(e); grid.RaiseClick(e); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); view?.RaiseDoubleClick(e); grid.RaiseDoubleClick(e); }
        protected override void OnKeyPress(KeyPressEventArgs e) { base.OnKeyPress(e); view?.RaiseKeyPress(e); if (!e.Handled) grid.RaiseKeyPress(e); }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            userInput++;
            try { base.OnKeyDown(e); } finally { userInput--; }
        }

        /// <summary>Enter outside a cell editor stays on the row and is raised as a KeyPress (picks the row).</summary>
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (keyData == Keys.Enter && !IsCurrentCellInEditMode)
            {
                OnKeyPress(new KeyPressEventArgs('\r'));
                return true;
            }
            return base.ProcessCmdKey(ref msg, keyData);
        }
    }

    /// <summary>The preview window of ShowRibbonPrintPreview: the rows as a text table, savable as CSV.</summary>
    internal sealed class GridPreviewForm : Form
    {
        readonly List<string[]> lines;

        public GridPreviewForm(string title, List<string[]> lines)
        {
            this.lines = lines;
            Text = "Print Preview - " + title;
            Size = new Size(900, 600);
            StartPosition = FormStartPosition.CenterParent;
            var box = new TextBox
            {
                Multiline = true, ReadOnly = true, WordWrap = false, ScrollBars = ScrollBars.Both,
                Dock = DockStyle.Fill, Font = new Font(FontFamily.GenericMonospace, 9f), Text = AsText(),
            };
            var save = new Button { Text = "Simpan CSV...", Dock = DockStyle.Bottom, Height = 28 };
            save.Click += (s, e) => SaveCsv();
            Controls.Add(box);
            Controls.Add(save);
        }

        string AsText()
        {
            if (lines.Count == 0) return "";
            var widths = new int[lines[0].Length];
            foreach (var l in lines) for (int i = 0; i < l.Length; i++) widths[i] = Math.Max(widths[i], Math.Min(40, (l[i] ?? "").Length));
            var sb = new StringBuilder();
            for (int r = 0; r < lines.Count; r++)
            {
                for (int i = 0; i < lines[r].Length; i++)
                {
                    var cell = lines[r][i] ?? "";
                    if (cell.Length > 40) cell = cell.Substring(0, 40);
                    sb.Append(cell.PadRight(widths[i] + 2));
                }
                sb.AppendLine();
                if (r == 0) sb.AppendLine(new string('-', Math.Max(1, sb.Length - 2)));
            }
            return sb.ToString();
        }

        void SaveCsv()
        {
            using (var dlg = new SaveFileDialog { Filter = "CSV (*.csv)|*.csv", FileName = "grid.csv" })
            {
                if (dlg.ShowDialog(this) != DialogResult.OK) return;
                var sb = new StringBuilder();
                foreach (var l in lines)
                    sb.AppendLine(string.Join(",", Array.ConvertAll(l, c => "\"" + (c ?? "").Replace("\"", "\"\"") + "\"")));
                File.WriteAllText(dlg.FileName, sb.ToString(), Encoding.UTF8);
            }
        }
    }
}
