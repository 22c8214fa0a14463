// Stand-in for DevExpress written for this project: forms, buttons, labels, panels, the grid's record
// navigator and format-rule settings of DevExpress.XtraEditors. Cosmetic members only store their values.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Svg;

namespace DevExpress.XtraEditors
{
    public class XtraForm : Form
    {
        public FormIconOptions IconOptions { get; } = new FormIconOptions();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class FormIconOptions
    {
        public Image Image { get; set; }
        public Icon Icon { get; set; }
    }

    public enum LabelAutoSizeMode { Default, None, Horizontal }

    /// <summary>A label; its Text round-trips exactly (the code keeps totals in it).</summary>
    public class LabelControl : Label
    {
        LabelAutoSizeMode autoSizeMode;
        public LabelControl() { AutoSize = true; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            set { autoSizeMode = value; AutoSize = value != LabelAutoSizeMode.None; }
        }
    }

    public class SimpleButton : Button
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public SimpleButtonImageOptions ImageOptions { get; } = new SimpleButtonImageOptions();
        public IStyleController StyleController { get; set; }
    }

    public class SimpleButtonImageOptions
    {
        public SvgImage SvgImage { get; set; }
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class SidePanel : Panel { }

    /// <summary>The grid's record navigator (GridControl.EmbeddedNavigator).</summary>
    public class ControlNavigator
    {
        public Padding Margin { get; set; }
        public string TextStringFormat { get; set; } = "";
        public NavigatorButtons Buttons { get; } = new NavigatorButtons();
    }

    public class NavigatorButtons
    {
        public NavigatorButton First { get; } = new NavigatorButton();
        public NavigatorButton Prev { get; } = new NavigatorButton();
        public NavigatorButton PrevPage { get; } = new NavigatorButton();
        public NavigatorButton Next { get; } = new NavigatorButton();
        public NavigatorButton NextPage { get; } = new NavigatorButton();
        public NavigatorButton Last { get; } = new NavigatorButton();
        public NavigatorButton Append { get; } = new NavigatorButton();
        public NavigatorButton Remove { get; } = new NavigatorButton();
        public NavigatorButton Edit { get; } = new NavigatorButton();
        public NavigatorButton EndEdit { get; } = new NavigatorButton();
        public NavigatorButton CancelEdit { get; } = new NavigatorButton();
    }

    public class NavigatorButton
    {
        public bool Visible { get; set; } = true;
    }

    public enum FormatConditionComparisonType { GreaterOrEqual }
    public enum FormatConditionValueType { Automatic, Percent }

    /// <summary>Common base of the conditional-format rules (the type of the grid's GridFormatRule.Rule).</summary>
    public abstract class FormatConditionRuleBase { }

    public class FormatConditionRuleIconSet : FormatConditionRuleBase
    {
        public FormatConditionIconSet IconSet { get; set; }
    }

    public class FormatConditionIconSet
    {
        public FormatConditionIconSetIconCollection Icons { get; } = new FormatConditionIconSetIconCollection();
        public string CategoryName { get; set; } = "";
        public string Name { get; set; } = "";
        public FormatConditionValueType ValueType { get; set; }
    }

    public class FormatConditionIconSetIcon
    {
        public string PredefinedName { get; set; } = "";
        public FormatConditionComparisonType ValueComparison { get; set; }
        public decimal Value { get; set; }
    }

    public class FormatConditionIconSetIconCollection : List<FormatConditionIconSetIcon> { }
}

namespace DevExpress.XtraEditors.ColorWheel
{
    /// <summary>The skin colour dialog of the main menu: a plain dialog form.</summary>
    public class ColorWheelForm : Form
    {
        /// <summary>
        /// This stub shows only an OK button, so no colour wheel is drawn and no colour can be
        /// picked, unlike the DevExpress form.
        /// </summary>
        public ColorWheelForm()
        {
            Text = "Color";
            StartPosition = FormStartPosition.CenterParent;
            var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Dock = DockStyle.Bottom };
            Controls.Add(ok);
            AcceptButton = ok;
        }
    }
}

namespace DevExpress.XtraEditors.Container
{
    /// <summary>Placeholder: the namespace is imported but none of its types is used.</summary>
    public class EditorContainer { }
}
