// Stand-in for DevExpress written for this project: DevExpress.XtraEditors.Controls (editor buttons,
// combo items, best-fit modes). Cosmetic members only store their values.
using System;
using System.Collections.Generic;
using System.Collections;

namespace DevExpress.XtraEditors.Controls
{
    public enum BestFitMode { None, BestFit, BestFitResizePopup }
    public enum ButtonPredefines { Combo }

    public class EditorButton
    {
        public EditorButton(ButtonPredefines kind) { Kind = kind; }
        public ButtonPredefines Kind { get; }
    }

    public class EditorButtonCollection : List<EditorButton> { }

    /// <summary>The items of a ComboBoxEdit; Changed tells the editor to refresh its list.</summary>
    public class ComboBoxItemCollection : CollectionBase
    {
        internal event EventHandler Changed;
        public object this[int index] { get => List[index]; set => List[index] = value; }
        public int Add(object item) => List.Add(item);
        public void AddRange(object[] items) { foreach (var item in items) InnerList.Add(item); OnChanged(); }
        protected override void OnInsertComplete(int index, object value) => OnChanged();
        protected override void OnSetComplete(int index, object oldValue, object newValue) => OnChanged();
        protected override void OnRemoveComplete(int index, object value) => OnChanged();
        protected override void OnClearComplete() => OnChanged();
        void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
    }
}
