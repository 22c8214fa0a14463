// Stand-in for DevExpress written for this project: the bands and the report (DevExpress.XtraReports.UI).
// CreateDocument renders the bands with their data into text pages (ReportRenderer); ShowPreview* shows
// them in a window, Print and ExportTo* write them to a file (ReportOutput).
using System.Collections.Generic;
using System.ComponentModel;
using DevExpress.Drawing;
using DevExpress.Drawing.Printing;
using DevExpress.XtraReports.Parameters;

namespace DevExpress.XtraReports.UI
{
    public abstract class Band : XRControl
    {
        public bool KeepTogether { get; set; }
    }

    public class DetailBand : Band
    {
        public List<GroupField> SortFields { get; } = new List<GroupField>();
    }

    public class TopMarginBand : Band { }
    public class BottomMarginBand : Band { }
    public class ReportHeaderBand : Band { }
    public class PageHeaderBand : Band { }
    public class PageFooterBand : Band { }

    public class ReportFooterBand : Band
    {
        public bool PrintAtBottom { get; set; }
    }

    public abstract class GroupBand : Band
    {
        /// <summary>Nesting: a higher level is an outer group.</summary>
        public int Level { get; set; }
    }

    public class GroupHeaderBand : GroupBand
    {
        public List<GroupField> GroupFields { get; } = new List<GroupField>();
        public GroupUnion GroupUnion { get; set; }
    }

    public class GroupFooterBand : GroupBand
    {
        public GroupFooterUnion GroupUnion { get; set; }
    }

    /// <summary>A report or a detail report: bands printed once per row of DataSource/DataMember.</summary>
    public abstract class XtraReportBase : Band
    {
        public List<Band> Bands { get; } = new List<Band>();
        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
    }

    /// <summary>Prints its bands once per row of its DataMember table, after each master row.</summary>
    public class DetailReportBand : XtraReportBase { }

    public class XtraReport : XtraReportBase, ISupportInitialize
    {
        private int pageWidth, pageHeight;
        internal List<List<string>> Pages;

        public ParameterCollection Parameters { get; } = new ParameterCollection();
        public XRControlStyleSheet StyleSheet { get; } = new XRControlStyleSheet();
        public List<IComponent> ComponentStorage { get; } = new List<IComponent>();
        public DXMargins Margins { get; set; } = new DXMargins();
        public DXPaperKind PaperKind { get; set; } = DXPaperKind.Letter;
        public bool Landscape { get; set; }
        public ScriptLanguage ScriptLanguage { get; set; }
        public string Version { get; set; } = "";
        public string DisplayName { get; set; } = "";
        public string PrinterName { get; set; } = "";

        /// <summary>In hundredths of an inch: the value set, else the paper kind's size.</summary>
        public int PageWidth { get => pageWidth > 0 ? pageWidth : PaperSize(Landscape); set => pageWidth = value; }
        public int PageHeight { get => pageHeight > 0 ? pageHeight : PaperSize(!Landscape); set => pageHeight = value; }

        private int PaperSize(bool longSide)
        {
            int shortSide = PaperKind == DXPaperKind.A4 ? 827 : PaperKind == DXPaperKind.A5 ? 583 : 850;
            int longOne = PaperKind == DXPaperKind.A4 ? 1169 : PaperKind == DXPaperKind.A5 ? 827 : PaperKind == DXPaperKind.Legal ? 1400 : 1100;
            return longSide ? longOne : shortSide;
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }

        public void CreateDocument() => CreateDocument(false);
        public void CreateDocument(bool buildPagesInBackground) => Pages = ReportRenderer.Render(this);

        /// <summary>Writes the document as a text file into the print folder (no printer, no dialog).</summary>
        public void Print(string printerName = "") => ReportOutput.PrintToFile(this);

        public void ShowPreview() => ReportOutput.ShowPreview(this, false);
        public void ShowPreviewDialog() => ReportOutput.ShowPreview(this, true);
        public void ShowRibbonPreview() => ReportOutput.ShowPreview(this, false);
        public void ShowRibbonPreviewDialog() => ReportOutput.ShowPreview(this, true);

        public void ExportToPdf(string path) => ReportOutput.ExportToPdf(this, path);
        public void ExportToText(string path) => ReportOutput.ExportToText(this, path);
    }
}
