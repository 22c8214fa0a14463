// Stand-in for DevExpress written for this project: DevExpress.Utils, DevExpress.Data and the other
// small namespaces the code imports. Cosmetic members only store their values.
using System;
using System.ComponentModel;
using System.Drawing;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum FormatType { None, Numeric }
    public enum HorzAlignment { Default, Center, Far }
    public enum WordWrap { Default, Wrap }
    public enum Locations { Default, Top, Left }

    public struct PointFloat
    {
        public PointFloat(float x, float y) { X = x; Y = y; }
        public float X { get; set; }
        public float Y { get; set; }
    }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
    }

    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseFont { get; set; }
        public bool UseTextOptions { get; set; }
    }

    public class AppearanceOptionsEx : AppearanceOptions { }

    public class AppearanceObject
    {
        public AppearanceObject() { Options = CreateOptions(); }
        protected virtual AppearanceOptions CreateOptions() => new AppearanceOptions();
        public AppearanceOptions Options { get; }
        public TextOptions TextOptions { get; } = new TextOptions();
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public Font Font { get; set; }
    }

    public class AppearanceObjectEx : AppearanceObject
    {
        protected override AppearanceOptions CreateOptions() => new AppearanceOptionsEx();
        public new AppearanceOptionsEx Options => (AppearanceOptionsEx)base.Options;
    }

    /// <summary>How a grid column shows its values: FormatString applied to numbers (and numeric text).</summary>
    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";

        public string Format(object value)
        {
            if (value == null || value == DBNull.Value) return "";
            if (string.IsNullOrEmpty(FormatString)) return Convert.ToString(value);
            if (FormatType == FormatType.Numeric && value is string s
                && decimal.TryParse(s, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.CurrentCulture, out var d))
                value = d;
            try { return string.Format("{0:" + FormatString + "}", value); }
            catch (FormatException) { return Convert.ToString(value); }
        }
    }

    /// <summary>
    /// This stub stores no images, whereas the DevExpress ImageCollection keeps a list of images
    /// for controls to show.
    /// </summary>
    public class ImageCollection : Component
    {
        public ImageCollection() { }
        public ImageCollection(IContainer container) { container?.Add(this); }
    }
}

namespace DevExpress.Utils.Menu
{
    /// <summary>Given to editors and grids as their MenuManager (a BarManager does).</summary>
    public interface IDXMenuManager { }
}

namespace DevExpress.Utils.Svg
{
    public class SvgImage
    {
        public static implicit operator SvgImage(byte[] data) => new SvgImage { Data = data };
        public static implicit operator SvgImage(Image image) => new SvgImage { Image = image };
        public byte[] Data { get; set; }
        public Image Image { get; set; }
    }
}

namespace DevExpress.Data
{
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }
}

namespace DevExpress.LookAndFeel
{
    public class UserLookAndFeel
    {
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        public string SkinName { get; set; } = "Office 2019 Colorful";
    }
}

namespace DevExpress.Export
{
    /// <summary>Placeholder: the namespace is imported but none of its types is used.</summary>
    public class ExportSettings { }
}
