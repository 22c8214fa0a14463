// Stand-in for DevExpress written for this project: DevExpress.XtraCharts, the series of an XRChart.
// The chart fills each series' Points from its data when the report is rendered.
using System.Collections.Generic;

namespace DevExpress.XtraCharts
{
    public enum ViewType { Bar, StackedBar, Line, Area, Point, Pie }

    public class Series
    {
        public Series() { }
        public Series(string name, ViewType viewType) { Name = name; ViewType = viewType; }
        public string Name { get; set; } = "";
        internal ViewType ViewType { get; }
        public string ArgumentDataMember { get; set; } = "";
        public List<string> ValueDataMembers { get; } = new List<string>();
        public List<SeriesPoint> Points { get; } = new List<SeriesPoint>();
    }

    public class SeriesPoint
    {
        public SeriesPoint(object argument, params double[] values) { Argument = argument; Values = values; }
        public object Argument { get; }
        public double[] Values { get; }
    }

    public abstract class Diagram { }

    public class XYDiagram : Diagram
    {
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
    }

    public class Axis
    {
        public AxisLabel Label { get; } = new AxisLabel();
    }

    public class AxisLabel
    {
        public int Angle { get; set; }
        public string TextPattern { get; set; } = "";
    }
}
