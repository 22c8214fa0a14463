// Stand-in for DevExpress written for this project: DevExpress.XtraLayout. A LayoutControl is a panel whose
// child controls keep their own Location/Size; its items link captions and visibility to those controls.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, Custom }

    public class LayoutControl : Panel, ISupportInitialize, IStyleController
    {
        LayoutControlGroup root;
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public LayoutControlGroup Root { get => root; set { root = value; Invalidate(); } }
        public void BeginInit() { }
        public void EndInit() { Invalidate(); }

        /// <summary>Draws each visible item's caption at the item's place (above its control, or left of it).</summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (root != null) PaintCaptions(e.Graphics, root);
        }

        void PaintCaptions(Graphics g, LayoutControlGroup group)
        {
            foreach (var item in group.Items)
            {
                if (item is LayoutControlGroup inner) PaintCaptions(g, inner);
                else if (item is LayoutControlItem ci && ci.TextVisible && !string.IsNullOrEmpty(ci.Text)
                         && ci.Visibility != LayoutVisibility.Never && ci.Control != null)
                {
                    var c = ci.Control;
                    // Every TextLocation other than Top, Right and Bottom included, draws the
                    // caption to the left of the control, whereas DevExpress puts it on the side
                    // that is named.
                    var at = ci.TextLocation == Locations.Top
                        ? new Point(c.Left, c.Top - Font.Height - 2)
                        : new Point(c.Left - TextRenderer.MeasureText(ci.Text, Font).Width - 4, c.Top + 2);
                    TextRenderer.DrawText(g, ci.Text, Font, at, ForeColor);
                }
            }
        }
    }

    public class OptionsCustomizationForm
    {
        public Rectangle? DesignTimeCustomizationFormPositionAndSize { get; set; }
    }

    public abstract class BaseLayoutItem : Component, ISupportInitialize
    {
        LayoutVisibility visibility;
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public string CustomizationFormText { get; set; } = "";
        public bool TextVisible { get; set; } = true;
        public Locations TextLocation { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size TextSize { get; set; }
        public Size MaxSize { get; set; }
        public Size MinSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public bool AllowHotTrack { get; set; } = true;
        public LayoutVisibility Visibility { get => visibility; set { visibility = value; OnVisibilityChanged(); } }
        protected virtual void OnVisibilityChanged() { }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class LayoutControlGroup : BaseLayoutItem
    {
        public LayoutGroupItemCollection Items { get; } = new LayoutGroupItemCollection();
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public bool GroupBordersVisible { get; set; } = true;
    }

    /// <summary>Links a control to the layout; Visibility Never hides that control.</summary>
    public class LayoutControlItem : BaseLayoutItem
    {
        Control control;
        public Control Control { get => control; set { control = value; OnVisibilityChanged(); } }
        public ContentAlignment ControlAlignment { get; set; }

        protected override void OnVisibilityChanged()
        {
            if (control == null) return;
            control.Visible = Visibility != LayoutVisibility.Never;
            control.Parent?.Invalidate();
        }
    }

    public class EmptySpaceItem : BaseLayoutItem { }

    public class LayoutGroupItemCollection : List<BaseLayoutItem> { }
}

namespace DevExpress.XtraLayout.Utils
{
    /// <summary>
    /// Only Always and Never exist in this stub, while DevExpress also has OnlyInCustomization and
    /// OnlyInRuntime.
    /// </summary>
    public enum LayoutVisibility { Always, Never }
}

namespace DevExpress.XtraLayout.Helpers
{
    /// <summary>Placeholder: the namespace is imported but none of its types is used.</summary>
    public class LayoutItemHelper { }
}
