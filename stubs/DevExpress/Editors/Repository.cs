// Stand-in for DevExpress written for this project: the repository items (an editor's Properties,
// a grid column's ColumnEdit, a bar edit item's Edit). Cosmetic members only store their values.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Repository
{
    public abstract class RepositoryItem : Component, ISupportInitialize
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool AutoHeight { get; set; } = true;
        public string Name { get; set; } = "";
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }

    public class RepositoryItemCollection : List<RepositoryItem> { }

    public class RepositoryItemTextEdit : RepositoryItem { }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit { }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
    }

    public class RepositoryItemComboBox : RepositoryItemButtonEdit
    {
        /// <summary>The items offered in the dropdown; the editor follows every change.</summary>
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
    }

    /// <summary>The rows a LookUpEdit offers: DataSource (a DataTable or DataView), the column giving
    /// EditValue (ValueMember) and the column giving Text (DisplayMember).</summary>
    public class RepositoryItemLookUpEdit : RepositoryItemButtonEdit
    {
        object dataSource;
        string valueMember = "", displayMember = "";
        /// <summary>Raised when DataSource, ValueMember or DisplayMember change, so the editor rebuilds its list.</summary>
        internal event EventHandler DataChanged;

        public object DataSource { get => dataSource; set { dataSource = value; DataChanged?.Invoke(this, EventArgs.Empty); } }
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; DataChanged?.Invoke(this, EventArgs.Empty); } }
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; DataChanged?.Invoke(this, EventArgs.Empty); } }
        public int AutoSearchColumnIndex { get; set; }
        public BestFitMode BestFitMode { get; set; }
        public void BestFit() { }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        internal event EventHandler CaptionChanged;
        public string Caption { get => caption; set { caption = value ?? ""; CaptionChanged?.Invoke(this, EventArgs.Empty); } }
    }

    public class RepositoryItemFontEdit : RepositoryItem { }
    public class RepositoryItemPopupGalleryEdit : RepositoryItem { }
    public class RepositoryItemHyperLinkEdit : RepositoryItem { }
    public class RepositoryItemHypertextLabel : RepositoryItem { }
}
