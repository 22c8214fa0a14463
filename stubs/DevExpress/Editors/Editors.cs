// Stand-in for DevExpress written for this project: the data editors (TextEdit, ComboBoxEdit, LookUpEdit,
// CheckEdit) as plain WinForms controls hosting a TextBox, ComboBox or CheckBox. Text and EditValue stay
// in step and EditValueChanged fires on every change, typed or set in code.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils.Menu;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>What an editor's StyleController accepts (a LayoutControl).</summary>
    public interface IStyleController { }

    public abstract class BaseEdit : Control
    {
        object editValue;
        RepositoryItem properties;
        /// <summary>True while the editor writes its own inner control, so that control's events are ignored.</summary>
        protected bool Syncing;
        protected readonly Control Inner;

        protected BaseEdit()
        {
            properties = CreateProperties();
            Inner = CreateInner();
            Inner.Dock = DockStyle.Fill;
            Inner.KeyPress += (s, e) => OnKeyPress(e);
            Inner.KeyDown += (s, e) => OnKeyDown(e);
            Inner.KeyUp += (s, e) => OnKeyUp(e);
            Inner.Click += (s, e) => OnClick(e);
            Controls.Add(Inner);
            SetStyle(ControlStyles.Selectable, false); // Tab and Shift+Tab reach the inner control, not this shell
        }

        protected abstract RepositoryItem CreateProperties();
        protected abstract Control CreateInner();

        public RepositoryItem Properties => properties;
        public IStyleController StyleController { get; set; }
        public IDXMenuManager MenuManager { get; set; }

        public event EventHandler EditValueChanged;

        public object EditValue { get => editValue; set => SetEditValue(value, true); }

        /// <summary>Stores a new value; updateDisplay shows it in the inner control. Raises EditValueChanged when it differs.</summary>
        protected void SetEditValue(object value, bool updateDisplay)
        {
            if (Equals(editValue, value)) return;
            editValue = value;
            if (updateDisplay) UpdateDisplay();
            OnEditValueChanged(EventArgs.Empty);
        }

        protected virtual void UpdateDisplay() { }
        protected virtual void OnEditValueChanged(EventArgs e) => EditValueChanged?.Invoke(this, e);

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Inner.Focus(); }
    }

    public class TextEdit : BaseEdit
    {
        string shownText = "";

        public TextEdit()
        {
            Size = new Size(100, 20);
            Inner.TextChanged += (s, e) => { if (!Syncing) OnInnerTextChanged(); };
        }

        protected override RepositoryItem CreateProperties() => new RepositoryItemTextEdit();
        protected override Control CreateInner() => new TextBox();
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)base.Properties;

        public override string Text
        {
            get => Inner == null ? base.Text : shownText;
            set
            {
                if (Inner == null) { base.Text = value; return; }
                SetInnerText(value ?? "");
            }
        }

        protected virtual void SetInnerText(string value) { Inner.Text = value; SyncText(value, true); }
        protected virtual void OnInnerTextChanged() => SyncText(Inner.Text, true);

        /// <summary>Records the text now shown: raises TextChanged and, when setValue, makes it the EditValue.</summary>
        protected void SyncText(string text, bool setValue)
        {
            if (text == shownText) return;
            shownText = text;
            OnTextChanged(EventArgs.Empty);
            if (setValue) SetEditValue(text, false);
            OnShownTextChanged();
        }

        protected virtual void OnShownTextChanged() { }

        protected override void UpdateDisplay()
        {
            string text = Convert.ToString(EditValue);
            Syncing = true;
            try { Inner.Text = text; } finally { Syncing = false; }
            SyncText(text, false);
        }

        public void Select(int start, int length)
        {
            if (Inner is TextBoxBase box) box.Select(start, length);
            else if (Inner is ComboBox combo) combo.Select(start, length);
        }

        public void SelectAll()
        {
            if (Inner is TextBoxBase box) box.SelectAll();
            else if (Inner is ComboBox combo) combo.SelectAll();
        }
    }

    public class ButtonEdit : TextEdit
    {
        protected override RepositoryItem CreateProperties() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;
    }

    public class PopupBaseEdit : ButtonEdit
    {
        protected override Control CreateInner() => new ComboBox();
        protected ComboBox Combo => (ComboBox)Inner;
    }

    /// <summary>A text box with a dropdown of Properties.Items; free text is allowed.</summary>
    public class ComboBoxEdit : PopupBaseEdit
    {
        int selectedIndex = -1;

        public ComboBoxEdit()
        {
            Combo.DropDownStyle = ComboBoxStyle.DropDown;
            Combo.SelectedIndexChanged += (s, e) =>
            {
                if (!Syncing && Combo.SelectedIndex >= 0) SyncText(Combo.GetItemText(Combo.SelectedItem), true);
            };
            Properties.Items.Changed += (s, e) => FillItems();
        }

        protected override RepositoryItem CreateProperties() => new RepositoryItemComboBox();
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)base.Properties;

        public event EventHandler SelectedIndexChanged;

        void FillItems()
        {
            Syncing = true;
            try
            {
                Combo.BeginUpdate();
                Combo.Items.Clear();
                foreach (var item in Properties.Items) Combo.Items.Add(item ?? "");
                Combo.EndUpdate();
                Combo.Text = Text;
            }
            finally { Syncing = false; }
        }

        protected override void SetInnerText(string value)
        {
            Syncing = true;
            try
            {
                int i = IndexOf(value);
                if (i >= 0) Combo.SelectedIndex = i; else { Combo.SelectedIndex = -1; Combo.Text = value; }
            }
            finally { Syncing = false; }
            SyncText(value, true);
        }

        int IndexOf(string text)
        {
            for (int i = 0; i < Properties.Items.Count; i++)
                if (Convert.ToString(Properties.Items[i]) == text) return i;
            return -1;
        }

        protected override void OnShownTextChanged()
        {
            int i = IndexOf(Text);
            if (i == selectedIndex) return;
            selectedIndex = i;
            SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
        }
    }

    /// <summary>Picks a row of Properties.DataSource: EditValue is its ValueMember column, Text its DisplayMember column.</summary>
    public class LookUpEdit : PopupBaseEdit
    {
        DataView view;
        readonly List<DataRowView> rows = new List<DataRowView>();
        int index = -1;

        public LookUpEdit()
        {
            // The DropDownList style allows no typing beyond WinForms' first-letter jump between
            // rows, so the incremental search DevExpress's LookUpEdit does as the user types (set
            // through AutoSearchColumnIndex) does not happen in this stub.
            Combo.DropDownStyle = ComboBoxStyle.DropDownList;
            Combo.DropDown += (s, e) => Rebuild();
            Combo.GotFocus += (s, e) => EnsureRows();
            Combo.SelectedIndexChanged += (s, e) => { if (!Syncing) SelectRow(Combo.SelectedIndex); };
            Properties.DataChanged += (s, e) => Rebuild();
        }

        protected override RepositoryItem CreateProperties() => new RepositoryItemLookUpEdit();
        public new RepositoryItemLookUpEdit Properties => (RepositoryItemLookUpEdit)base.Properties;

        /// <summary>Position of the selected row in DataSource (-1: none). Setting selects that row.</summary>
        public int ItemIndex
        {
            get { EnsureRows(); return index; }
            set { EnsureRows(); SelectRow(value >= 0 && value < rows.Count ? value : -1); }
        }

        /// <summary>The value of any DataSource column in the selected row; null when nothing is selected.</summary>
        public object GetColumnValue(string fieldName)
        {
            EnsureRows();
            return index >= 0 ? Cell(rows[index], fieldName) : null;
        }

        /// <summary>The selected row as a DataRowView; null when nothing is selected.</summary>
        public object GetSelectedDataRow()
        {
            EnsureRows();
            return index >= 0 ? rows[index] : null;
        }

        protected override void OnInnerTextChanged() { }

        protected override void SetInnerText(string value)
        {
            EnsureRows();
            int found = -1;
            if (value != "")
                for (int i = 0; i < rows.Count && found < 0; i++)
                    if (string.Equals(Display(rows[i]), value, StringComparison.OrdinalIgnoreCase)) found = i;
            SelectRow(found);
        }

        void SelectRow(int i)
        {
            index = i;
            ShowIndex();
            SetEditValue(i >= 0 ? Cell(rows[i], Properties.ValueMember) : null, false);
        }

        protected override void UpdateDisplay()
        {
            EnsureRows();
            index = Find(EditValue);
            ShowIndex();
        }

        void ShowIndex()
        {
            Syncing = true;
            try { if (Combo.SelectedIndex != index) Combo.SelectedIndex = index; } finally { Syncing = false; }
            SyncText(index >= 0 ? Display(rows[index]) : "", false);
        }

        /// <summary>Rebuilds the list when the DataSource rows changed since it was last read.</summary>
        void EnsureRows()
        {
            bool same = view != null ? view.Count == rows.Count : rows.Count == 0;
            for (int i = 0; same && i < rows.Count; i++) same = view[i].Row == rows[i].Row;
            if (!same) Rebuild();
        }

        void Rebuild()
        {
            var source = Properties.DataSource;
            // Only a DataTable or DataView is read here, and any other DataSource, such as a list
            // or a BindingSource that DevExpress would bind, leaves the list empty with no row
            // selectable.
            view = source as DataView ?? (source is DataTable table ? new DataView(table) : null);
            rows.Clear();
            if (view != null) foreach (DataRowView row in view) rows.Add(row);
            Syncing = true;
            try
            {
                Combo.BeginUpdate();
                Combo.Items.Clear();
                foreach (var row in rows) Combo.Items.Add(Display(row));
                Combo.EndUpdate();
            }
            finally { Syncing = false; }
            index = Find(EditValue);
            ShowIndex();
        }

        string Display(DataRowView row) => Convert.ToString(Cell(row, Properties.DisplayMember) ?? Cell(row, Properties.ValueMember));

        static object Cell(DataRowView row, string column) =>
            !string.IsNullOrEmpty(column) && row.Row.Table.Columns.Contains(column) ? row[column] : null;

        int Find(object value)
        {
            if (value == null || value == DBNull.Value) return -1;
            for (int i = 0; i < rows.Count; i++)
                if (SameKey(Cell(rows[i], Properties.ValueMember), value)) return i;
            return -1;
        }

        /// <summary>Keys match loosely: numbers by value when either side is a number, otherwise as trimmed text.</summary>
        static bool SameKey(object a, object b)
        {
            if (a == null || a == DBNull.Value) return false;
            if (Equals(a, b)) return true;
            if ((IsNumber(a) || IsNumber(b)) && decimal.TryParse(Convert.ToString(a), out var x) && decimal.TryParse(Convert.ToString(b), out var y))
                return x == y;
            return string.Equals(Convert.ToString(a).Trim(), Convert.ToString(b).Trim(), StringComparison.OrdinalIgnoreCase);
        }

        static bool IsNumber(object o) => o is int || o is long || o is decimal || o is double || o is float || o is short || o is byte || o is uint || o is ulong;
    }

    /// <summary>A check box; EditValue is its checked state (bool), Properties.Caption its text.</summary>
    public class CheckEdit : BaseEdit
    {
        public CheckEdit()
        {
            Size = new Size(75, 20);
            base.EditValue = false;
            CheckBox.CheckedChanged += (s, e) => { if (!Syncing) SetEditValue(CheckBox.Checked, false); };
            Properties.CaptionChanged += (s, e) => CheckBox.Text = Properties.Caption;
        }

        CheckBox CheckBox => (CheckBox)Inner;
        protected override RepositoryItem CreateProperties() => new RepositoryItemCheckEdit();
        protected override Control CreateInner() => new CheckBox();
        public new RepositoryItemCheckEdit Properties => (RepositoryItemCheckEdit)base.Properties;

        protected override void UpdateDisplay()
        {
            Syncing = true;
            // A value that is not a bool goes through Convert.ToBoolean in this stub, so a string
            // other than True or False throws, whereas DevExpress compares EditValue with
            // Properties.ValueChecked and ValueUnchecked, which this stub does not have.
            try { CheckBox.Checked = EditValue is bool b ? b : EditValue != null && EditValue != DBNull.Value && Convert.ToBoolean(EditValue); }
            finally { Syncing = false; }
        }
    }
}
