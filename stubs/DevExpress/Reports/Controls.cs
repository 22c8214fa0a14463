// Stand-in for DevExpress written for this project: DevExpress.XtraReports.UI controls, bindings,
// summaries and styles, DevExpress.XtraReports.Parameters and ScriptLanguage. Layout and look are
// stored; ReportRenderer turns the controls into text lines.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using DevExpress.Drawing;
using DevExpress.Utils;
using DevExpress.XtraPrinting;
using DevExpress.XtraPrinting.BarCode;
using DevExpress.XtraReports.Parameters;

namespace DevExpress.XtraReports
{
    /// <summary>
    /// These controls, styles, bindings and parameters only hold what is set on them, and the
    /// report renderer reads them to build text lines. Finding a parameter by name ignores case,
    /// while finding a style by name is exact. Both lookups use List.Find, so a name with no match
    /// gives null. An alignment left unset reads as TopLeft, and the internal nullable field still
    /// shows whether one was set.
    /// </summary>
    public enum ScriptLanguage { CSharp, VisualBasic, JScript }
}

namespace DevExpress.XtraReports.Expressions
{
    /// <summary>Placeholder: the report files import this namespace but use nothing from it.</summary>
    public static class CustomFunctions { }
}

namespace DevExpress.XtraReports.Parameters
{
    public class Parameter : Component
    {
        public string Name { get; set; } = "";
        public string Description { get; set; } = "";
        public Type Type { get; set; } = typeof(string);
        public object Value { get; set; }
        /// <summary>False means "don't ask the user"; the stand-in never asks.</summary>
        public bool Visible { get; set; } = true;
    }

    public class ParameterCollection : List<Parameter>
    {
        public Parameter this[string name] => Find(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
    }
}

namespace DevExpress.XtraReports.UI
{
    public class StylePriority
    {
        public bool UseFont { get; set; } = true;
        public bool UseTextAlignment { get; set; } = true;
        public bool UseBackColor { get; set; } = true;
        public bool UseForeColor { get; set; } = true;
    }

    public class XRControl : Component
    {
        internal TextAlignment? alignment;

        public string Name { get; set; } = "";
        public virtual string Text { get; set; } = "";
        public PointFloat LocationFloat { get; set; }
        public SizeF SizeF { get; set; }
        public PointF LocationF { get => new PointF(LocationFloat.X, LocationFloat.Y); set => LocationFloat = new PointFloat(value.X, value.Y); }
        public float WidthF { get => SizeF.Width; set => SizeF = new SizeF(value, SizeF.Height); }
        public float HeightF { get => SizeF.Height; set => SizeF = new SizeF(SizeF.Width, value); }
        public RectangleF BoundsF
        {
            get => new RectangleF(LocationF, SizeF);
            set { LocationF = value.Location; SizeF = value.Size; }
        }
        public PaddingInfo Padding { get; set; }
        public DXFont Font { get; set; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public BorderSide Borders { get; set; }
        public TextAlignment TextAlignment { get => alignment ?? TextAlignment.TopLeft; set => alignment = value; }
        public string StyleName { get; set; } = "";
        public StylePriority StylePriority { get; } = new StylePriority();
        public List<XRControl> Controls { get; } = new List<XRControl>();
        public List<XRBinding> DataBindings { get; } = new List<XRBinding>();
        public List<ExpressionBinding> ExpressionBindings { get; } = new List<ExpressionBinding>();
    }

    public class XRFieldEmbeddableControl : XRControl { }

    public class XRLabel : XRFieldEmbeddableControl
    {
        public bool Multiline { get; set; }
        public bool CanGrow { get; set; } = true;
        public string TextFormatString { get; set; } = "";
        public XRSummary Summary { get; set; } = new XRSummary();
    }

    public class XRTableCell : XRLabel
    {
        public double Weight { get; set; }
    }

    public class XRTableRow : XRControl
    {
        public double Weight { get; set; }
        public List<XRTableCell> Cells { get; } = new List<XRTableCell>();
    }

    public class XRTable : XRControl
    {
        public List<XRTableRow> Rows { get; } = new List<XRTableRow>();
    }

    public class XRPageInfo : XRLabel
    {
        public PageInfo PageInfo { get; set; } = PageInfo.NumberOfTotal;
        public string Format { get; set; } = "";
    }

    public class XRLine : XRControl
    {
        public DXDashStyle LineStyle { get; set; }
        public float LineWidth { get; set; } = 1f;
    }

    public class XRBarCode : XRControl
    {
        public bool AutoModule { get; set; }
        public BarCodeGeneratorBase Symbology { get; set; } = new Code128Generator();
    }

    /// <summary>A chart; on rendering its series take their points from DataSource/DataMember.</summary>
    public class XRChart : XRControl
    {
        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
        public List<XtraCharts.Series> Series { get; } = new List<XtraCharts.Series>();
        public XtraCharts.Diagram Diagram { get; } = new XtraCharts.XYDiagram();
    }

    public class XRControlStyle
    {
        internal TextAlignment? alignment;

        public string Name { get; set; } = "";
        public Color BackColor { get; set; }
        public Color BorderColor { get; set; }
        public BorderSide Borders { get; set; }
        public float BorderWidth { get; set; }
        public DXFont Font { get; set; }
        public Color ForeColor { get; set; }
        public PaddingInfo Padding { get; set; }
        public TextAlignment TextAlignment { get => alignment ?? TextAlignment.TopLeft; set => alignment = value; }
    }

    public class XRControlStyleSheet : List<XRControlStyle>
    {
        public XRControlStyle this[string name] => Find(s => s.Name == name);
    }

    /// <summary>Legacy binding: a data field ("view.field": the last part names the column) or a parameter.</summary>
    public class XRBinding
    {
        public XRBinding(string propertyName, object dataSource, string dataMember) : this(propertyName, dataSource, dataMember, "") { }
        public XRBinding(string propertyName, object dataSource, string dataMember, string formatString)
        {
            PropertyName = propertyName; DataSource = dataSource; DataMember = dataMember; FormatString = formatString;
        }
        public XRBinding(Parameter parameter, string propertyName, string formatString)
        {
            Parameter = parameter; PropertyName = propertyName; FormatString = formatString; DataMember = "";
        }
        public string PropertyName { get; }
        public object DataSource { get; }
        public string DataMember { get; }
        public string FormatString { get; set; }
        public Parameter Parameter { get; }
    }

    /// <summary>Expression binding: "[field]", "[Parameters].[name]" or an aggregate such as "sumSum([field])".</summary>
    public class ExpressionBinding
    {
        public ExpressionBinding(string eventName, string propertyName, string expression)
        {
            EventName = eventName; PropertyName = propertyName; Expression = expression;
        }
        public string EventName { get; }
        public string PropertyName { get; }
        public string Expression { get; set; }
    }

    public enum SummaryRunning { None, Group, Page, Report }
    public enum SummaryFunc { Sum, Count, Avg, Min, Max, RecordNumber }
    public enum XRColumnSortOrder { None, Ascending, Descending }
    public enum GroupUnion { None, WholePage, WithFirstDetail }
    public enum GroupFooterUnion { None, WithLastDetail }

    public class XRSummary
    {
        public SummaryRunning Running { get; set; }
        public SummaryFunc Func { get; set; } = SummaryFunc.Sum;
        public string FormatString { get; set; } = "";
    }

    public class GroupField
    {
        public GroupField(string fieldName, XRColumnSortOrder sortOrder) { FieldName = fieldName; SortOrder = sortOrder; }
        public string FieldName { get; set; }
        public XRColumnSortOrder SortOrder { get; set; }
    }
}
