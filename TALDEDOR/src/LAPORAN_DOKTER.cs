/*
 * Defines a DevExpress printed report that lists items per doctor from the vwlaporandokter view,
 * read through one SqlDataSource. Rows are grouped by kodedokter and, inside each doctor, by
 * kodesi, both ascending. Each kodesi group prints a header line, one detail row per item and a
 * footer summing hargatotal, and each doctor group ends with a bold sum of the same column. The
 * report header shows the company parameters and the date range, and the report footer holds two
 * signature blocks. The constructor builds everything in InitializeComponent through the
 * designer-style properties, which store into the underscore fields.
 */
namespace TALDEDOR {
    using DevExpress.DataAccess.Sql;
    using DevExpress.Drawing;
    using DevExpress.XtraPrinting;
    using DevExpress.XtraReports.Expressions;
    using DevExpress.XtraReports.UI;
    using DevExpress.Utils;
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Summary description for LAPORAN_DOKTER.
    /// </summary>
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class LAPORAN_DOKTER : DevExpress.XtraReports.UI.XtraReport {
        
        /// <summary>
        /// Container that owns SqlDataSource1, which is passed to the data source's constructor, so
        /// that Dispose releases the data source with it; it stays null until InitializeComponent
        /// runs.
        /// </summary>
        private IContainer components;
        
        /// <summary>
        /// Backing field for Detail, the band repeated once per row; it holds the five item labels
        /// for code, name, quantity, unit and total.
        /// </summary>
        private DetailBand _Detail;

        private TopMarginBand _TopMargin;

        private BottomMarginBand _BottomMargin;

        /// <summary>
        /// Backing field for SqlDataSource1, the report's only data source. Its single query is
        /// named vwlaporandokter and the report's DataMember points at that query by name, so
        /// renaming one means renaming the other.
        /// </summary>
        private SqlDataSource _SqlDataSource1;

        private ReportHeaderBand _ReportHeaderBand1;

        /// <summary>
        /// Backing field for GroupHeaderBand1, the outer group (Level 1) keyed on kodedokter.
        /// Besides the doctor code and name, it carries the caption rows for the kodesi line and
        /// for the item columns, so those captions print at the start of each doctor.
        /// </summary>
        private GroupHeaderBand _GroupHeaderBand1;

        /// <summary>
        /// Backing field for GroupHeaderBand2, a Level 2 header with no group fields and zero
        /// height, so it adds no visible output.
        /// </summary>
        private GroupHeaderBand _GroupHeaderBand2;

        /// <summary>
        /// Backing field for GroupFooterBand1. It keeps the default Level 0, so it closes each
        /// kodesi group, the innermost grouping paired with GroupHeader1, with that group's
        /// hargatotal sum.
        /// </summary>
        private GroupFooterBand _GroupFooterBand1;

        /// <summary>
        /// Backing fields for the eight styles added to the report's StyleSheet. Only PageInfo is
        /// named by controls (both page-info fields), and even there the controls override its
        /// font; the labels set their own fonts.
        /// </summary>
        private XRControlStyle _Title;

        private XRControlStyle _GroupCaption3;

        private XRControlStyle _GroupData3;

        private XRControlStyle _DetailCaption3;

        private XRControlStyle _DetailData3;

        private XRControlStyle _DetailData3_Odd;

        private XRControlStyle _DetailCaptionBackground3;

        private XRControlStyle _PageInfo;

        /// <summary>
        /// Backing fields for the four report parameters. namaperusahaan and alamatperusahaan keep
        /// the default string type and feed the first two header lines. drtanggal and sampaitanggal
        /// are DateTime, and in this class they are read only by the header's expression bindings.
        /// </summary>
        private DevExpress.XtraReports.Parameters.Parameter _namaperusahaan;

        private DevExpress.XtraReports.Parameters.Parameter _alamatperusahaan;

        private DevExpress.XtraReports.Parameters.Parameter _drtanggal;

        private DevExpress.XtraReports.Parameters.Parameter _sampaitanggal;
        
        /// <summary>
        /// Backing fields for the report-header labels. XrLabel1 and XrLabel3 bind the company
        /// parameters, XrLabel4 is the fixed title, and XrLabel5, XrLabel7 and XrLabel6 form the
        /// date range line.
        /// </summary>
        private XRLabel _XrLabel1;

        private XRLabel _XrLabel3;

        private XRLabel _XrLabel4;

        private XRLabel _XrLabel5;

        private XRLabel _XrLabel6;

        private XRLabel _XrLabel7;

        private XRLabel _XrLabel2;

        private XRLabel _XrLabel8;

        private XRLabel _XrLabel13;

        private XRLabel _XrLabel14;

        private XRLabel _XrLabel15;

        private XRLabel _XrLabel16;

        /// <summary>
        /// Backing field for GroupHeader1, the inner group (default Level 0) keyed on kodesi. It
        /// prints kodesi, tanggalfaktur and namapasien on a tinted background between two thin
        /// lines at y 0 and y 18.
        /// </summary>
        private GroupHeaderBand _GroupHeader1;

        /// <summary>
        /// Backing fields for the Detail labels, bound to hargatotal, satuan, qty, namabarang and
        /// kodebarang in this declaration order.
        /// </summary>
        private XRLabel _XrLabel23;

        private XRLabel _XrLabel22;

        private XRLabel _XrLabel21;

        private XRLabel _XrLabel20;

        private XRLabel _XrLabel19;

        private XRLine _XrLine3;

        private XRLabel _XrLabel11;

        private XRLabel _XrLabel10;

        private XRLabel _XrLabel9;

        private XRLine _XrLine2;

        private XRLabel _XrLabel18;

        private XRLabel _XrLabel17;

        private XRLabel _XrLabel12;

        private XRLine _XrLine4;

        private XRLine _XrLine1;

        /// <summary>
        /// Backing fields for the item column captions in GroupHeaderBand1. Each caption shares its
        /// x position and width with the Detail label under it; for example, QTY sits at 397.5 with
        /// width 71.67, the same as the qty label. Moving a detail column therefore means moving
        /// its caption too.
        /// </summary>
        private XRLabel _XrLabel28;   

        private XRLabel _XrLabel27;

        private XRLabel _XrLabel26;

        private XRLabel _XrLabel25;

        private XRLabel _XrLabel24;

        /// <summary>
        /// Backing fields for the kodesi group footer: a Total caption, the running group sum of
        /// hargatotal, and the rules above and below it.
        /// </summary>
        private XRLabel _XrLabel30;

        private XRLabel _XrLabel29;

        private XRLine _XrLine6;

        private XRLine _XrLine5;

        /// <summary>
        /// Backing field for ReportFooter, printed once after all doctors; it holds only the two
        /// signature blocks and no grand total.
        /// </summary>
        private ReportFooterBand _ReportFooter;

        /// <summary>
        /// Backing field for GroupFooter1. Its Level 1 makes it close each kodedokter group, so its
        /// bold sum covers every item of that doctor across all of that doctor's kodesi groups.
        /// </summary>
        private GroupFooterBand _GroupFooter1;

        private XRLine _XrLine7;

        private XRLine _XrLine8;

        private XRLabel _XrLabel31;

        private XRLabel _XrLabel32;

        private XRLabel _XrLabel33;

        private XRLabel _XrLabel34;

        private XRLabel _XrLabel35;

        private XRLabel _XrLabel36;

        /// <summary>
        /// Backing fields for the bottom-margin fields. XrPageInfo2 is right-aligned with the
        /// format Page {0} of {1}, and XrPageInfo1 is set to show the date and time.
        /// </summary>
        private XRPageInfo _XrPageInfo2;

        private XRPageInfo _XrPageInfo1;

        /// <summary>
        /// Builds the layout, data source and parameters; every band and control field stays null
        /// until this call.
        /// </summary>
        public LAPORAN_DOKTER() {
            this.InitializeComponent();
        }
        
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing) {
            // components is null until InitializeComponent has created it, so the check covers a
            // report whose construction stopped early. Disposing the container also releases
            // SqlDataSource1, which was registered with it.
            if ((disposing && (this.components != null))) {
                this.components.Dispose();
            }
            // Runs whether or not disposing is true, so the base report always releases its own
            // resources.
            base.Dispose(disposing);
        }
        
        #region Designer generated code
        
        /// <summary>
        /// Creates each band, style, parameter and control through its property, then configures
        /// the controls through the underscore fields; this works because each setter stores into
        /// its field first. It builds one SelectQuery of 13 columns from the view and binds labels
        /// with BeforePrint expressions. Bands, data source, parameters and styles are attached
        /// between BeginInit and EndInit. Amounts use {0:#,#}: 1234567 prints as 1,234,567 with the
        /// culture's group separator, and 0 prints as an empty string. The date line tiles exactly:
        /// 232.17 + 175.54 = 407.71 where s/d begins, and 407.71 + 26.44 = 434.15 where
        /// sampaitanggal begins.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent() {
            this.components = new System.ComponentModel.Container();
            SelectQuery selectQuery1 = new SelectQuery();
            Column column1 = new Column();
            ColumnExpression columnExpression1 = new ColumnExpression();
            Table table1 = new Table();
            Column column2 = new Column();
            ColumnExpression columnExpression2 = new ColumnExpression();
            Column column3 = new Column();
            ColumnExpression columnExpression3 = new ColumnExpression();
            Column column4 = new Column();
            ColumnExpression columnExpression4 = new ColumnExpression();
            Column column5 = new Column();
            ColumnExpression columnExpression5 = new ColumnExpression();
            Column column6 = new Column();
            ColumnExpression columnExpression6 = new ColumnExpression();
            Column column7 = new Column();
            ColumnExpression columnExpression7 = new ColumnExpression();
            Column column8 = new Column();
            ColumnExpression columnExpression8 = new ColumnExpression();
            Column column9 = new Column();
            ColumnExpression columnExpression9 = new ColumnExpression();
            Column column10 = new Column();
            ColumnExpression columnExpression10 = new ColumnExpression();
            Column column11 = new Column();
            ColumnExpression columnExpression11 = new ColumnExpression();
            Column column12 = new Column();
            ColumnExpression columnExpression12 = new ColumnExpression();
            Column column13 = new Column();
            ColumnExpression columnExpression13 = new ColumnExpression();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(LAPORAN_DOKTER));
            XRSummary xrSummary1 = new DevExpress.XtraReports.UI.XRSummary();
            XRSummary xrSummary2 = new XRSummary();
            this.Detail = new DevExpress.XtraReports.UI.DetailBand();
            this.TopMargin = new DevExpress.XtraReports.UI.TopMarginBand();
            this.BottomMargin = new DevExpress.XtraReports.UI.BottomMarginBand();
            this.SqlDataSource1 = new DevExpress.DataAccess.Sql.SqlDataSource(this.components);
            this.ReportHeaderBand1 = new DevExpress.XtraReports.UI.ReportHeaderBand();
            this.GroupHeaderBand1 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            this.GroupHeaderBand2 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            this.GroupFooterBand1 = new DevExpress.XtraReports.UI.GroupFooterBand();
            this.Title = new DevExpress.XtraReports.UI.XRControlStyle();
            this.GroupCaption3 = new DevExpress.XtraReports.UI.XRControlStyle();
            this.GroupData3 = new DevExpress.XtraReports.UI.XRControlStyle();
            this.DetailCaption3 = new DevExpress.XtraReports.UI.XRControlStyle();
            this.DetailData3 = new DevExpress.XtraReports.UI.XRControlStyle();
            this.DetailData3_Odd = new DevExpress.XtraReports.UI.XRControlStyle();
            this.DetailCaptionBackground3 = new DevExpress.XtraReports.UI.XRControlStyle();
            this.PageInfo = new DevExpress.XtraReports.UI.XRControlStyle();
            this.namaperusahaan = new DevExpress.XtraReports.Parameters.Parameter();
            this.alamatperusahaan = new DevExpress.XtraReports.Parameters.Parameter();
            this.drtanggal = new DevExpress.XtraReports.Parameters.Parameter();
            this.sampaitanggal = new DevExpress.XtraReports.Parameters.Parameter();
            this.XrLabel1 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel3 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel4 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel5 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel6 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel7 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel2 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel8 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel13 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel14 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel15 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel16 = new DevExpress.XtraReports.UI.XRLabel();
            this.GroupHeader1 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            this.XrLine1 = new DevExpress.XtraReports.UI.XRLine();
            this.XrLine2 = new DevExpress.XtraReports.UI.XRLine();
            this.XrLabel9 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel10 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel11 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLine3 = new DevExpress.XtraReports.UI.XRLine();
            this.XrLine4 = new DevExpress.XtraReports.UI.XRLine();
            this.XrLabel12 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel17 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel18 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel19 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel20 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel21 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel22 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel23 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel24 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel25 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel26 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel27 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel28 = new DevExpress.XtraReports.UI.XRLabel();
            this.ReportFooter = new DevExpress.XtraReports.UI.ReportFooterBand();
            this.GroupFooter1 = new DevExpress.XtraReports.UI.GroupFooterBand();
            this.XrLine5 = new DevExpress.XtraReports.UI.XRLine();
            this.XrLine6 = new DevExpress.XtraReports.UI.XRLine();
            this.XrLabel29 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel30 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLine7 = new DevExpress.XtraReports.UI.XRLine();
            this.XrLine8 = new DevExpress.XtraReports.UI.XRLine();
            this.XrLabel31 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel32 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel33 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel34 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel35 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrLabel36 = new DevExpress.XtraReports.UI.XRLabel();
            this.XrPageInfo2 = new DevExpress.XtraReports.UI.XRPageInfo();
            this.XrPageInfo1 = new DevExpress.XtraReports.UI.XRPageInfo();
            ((System.ComponentModel.ISupportInitialize)(this)).BeginInit();
            // 
            // Detail
            // 
            this.Detail.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this._XrLabel23,
            this._XrLabel22,
            this._XrLabel21,
            this._XrLabel20,
            this._XrLabel19});
            this.Detail.HeightF = 18.00001F;
            this.Detail.Name = "Detail";
            this.Detail.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // TopMargin
            // 
            this.TopMargin.HeightF = 28.33333F;
            this.TopMargin.Name = "TopMargin";
            this.TopMargin.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // BottomMargin
            // 
            this.BottomMargin.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this._XrPageInfo2,
            this._XrPageInfo1});
            this.BottomMargin.HeightF = 26.50001F;
            this.BottomMargin.Name = "BottomMargin";
            this.BottomMargin.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // SqlDataSource1
            // 
            this.SqlDataSource1.ConnectionName = "203.0.113.10_taldedor_Connection";
            this.SqlDataSource1.Name = "SqlDataSource1";
            columnExpression1.ColumnName = "kodesi";
            table1.Name = "vwlaporandokter";
            columnExpression1.Table = table1;
            column1.Expression = columnExpression1;
            columnExpression2.ColumnName = "tanggalfaktur";
            columnExpression2.Table = table1;
            column2.Expression = columnExpression2;
            columnExpression3.ColumnName = "kodedokter";
            columnExpression3.Table = table1;
            column3.Expression = columnExpression3;
            columnExpression4.ColumnName = "namadokter";
            columnExpression4.Table = table1;
            column4.Expression = columnExpression4;
            columnExpression5.ColumnName = "kodebarang";
            columnExpression5.Table = table1;
            column5.Expression = columnExpression5;
            columnExpression6.ColumnName = "namabarang";
            columnExpression6.Table = table1;
            column6.Expression = columnExpression6;
            columnExpression7.ColumnName = "namapasien";
            columnExpression7.Table = table1;
            column7.Expression = columnExpression7;
            columnExpression8.ColumnName = "kodekategori";
            columnExpression8.Table = table1;
            column8.Expression = columnExpression8;
            columnExpression9.ColumnName = "qty";
            columnExpression9.Table = table1;
            column9.Expression = columnExpression9;
            columnExpression10.ColumnName = "konversi";
            columnExpression10.Table = table1;
            column10.Expression = columnExpression10;
            columnExpression11.ColumnName = "satuan";
            columnExpression11.Table = table1;
            column11.Expression = columnExpression11;
            columnExpression12.ColumnName = "potongan";
            columnExpression12.Table = table1;
            column12.Expression = columnExpression12;
            columnExpression13.ColumnName = "hargatotal";
            columnExpression13.Table = table1;
            column13.Expression = columnExpression13;
            selectQuery1.Columns.Add(column1);
            selectQuery1.Columns.Add(column2);
            selectQuery1.Columns.Add(column3);
            selectQuery1.Columns.Add(column4);
            selectQuery1.Columns.Add(column5);
            selectQuery1.Columns.Add(column6);
            selectQuery1.Columns.Add(column7);
            selectQuery1.Columns.Add(column8);
            selectQuery1.Columns.Add(column9);
            selectQuery1.Columns.Add(column10);
            selectQuery1.Columns.Add(column11);
            selectQuery1.Columns.Add(column12);
            selectQuery1.Columns.Add(column13);
            selectQuery1.Name = "vwlaporandokter";
            selectQuery1.Tables.Add(table1);
            this.SqlDataSource1.Queries.AddRange(new DevExpress.DataAccess.Sql.SqlQuery[] {
            selectQuery1});
            this.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable");
            // 
            // ReportHeaderBand1
            // 
            this.ReportHeaderBand1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this._XrLabel1,
            this._XrLabel3,
            this._XrLabel4,
            this._XrLabel5,
            this._XrLabel6,
            this._XrLabel7});
            this.ReportHeaderBand1.HeightF = 77.83335F;
            this.ReportHeaderBand1.Name = "ReportHeaderBand1";
            // 
            // GroupHeaderBand1
            // 
            this.GroupHeaderBand1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this._XrLabel28,
            this._XrLabel27,
            this._XrLabel26,
            this._XrLabel25,
            this._XrLabel24,
            this._XrLine3,
            this._XrLabel11,
            this._XrLabel10,
            this._XrLabel9,
            this._XrLine2,
            this._XrLabel2,
            this._XrLabel8,
            this._XrLabel13,
            this._XrLabel14,
            this._XrLabel15,
            this._XrLabel16});
            this.GroupHeaderBand1.GroupFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] {
            new DevExpress.XtraReports.UI.GroupField("kodedokter", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)});
            this.GroupHeaderBand1.GroupUnion = DevExpress.XtraReports.UI.GroupUnion.WithFirstDetail;
            this.GroupHeaderBand1.HeightF = 84.33334F;
            this.GroupHeaderBand1.Level = 1;
            this.GroupHeaderBand1.Name = "GroupHeaderBand1";
            // 
            // GroupHeaderBand2
            // 
            this.GroupHeaderBand2.GroupUnion = DevExpress.XtraReports.UI.GroupUnion.WithFirstDetail;
            this.GroupHeaderBand2.HeightF = 0F;
            this.GroupHeaderBand2.Level = 2;
            this.GroupHeaderBand2.Name = "GroupHeaderBand2";
            // 
            // GroupFooterBand1
            // 
            this.GroupFooterBand1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this._XrLabel30,
            this._XrLabel29,
            this._XrLine6,
            this._XrLine5});
            this.GroupFooterBand1.GroupUnion = DevExpress.XtraReports.UI.GroupFooterUnion.WithLastDetail;
            this.GroupFooterBand1.HeightF = 42.16665F;
            this.GroupFooterBand1.Name = "GroupFooterBand1";
            // 
            // Title
            // 
            this.Title.BackColor = System.Drawing.Color.Transparent;
            this.Title.BorderColor = System.Drawing.Color.Black;
            this.Title.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.Title.BorderWidth = 1F;
            this.Title.Font = new DevExpress.Drawing.DXFont("Tahoma", 14F);
            this.Title.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(75)))), ((int)(((byte)(75)))), ((int)(((byte)(75)))));
            this.Title.Name = "Title";
            // 
            // GroupCaption3
            // 
            this.GroupCaption3.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(137)))), ((int)(((byte)(137)))), ((int)(((byte)(137)))));
            this.GroupCaption3.BorderColor = System.Drawing.Color.White;
            this.GroupCaption3.Borders = DevExpress.XtraPrinting.BorderSide.Bottom;
            this.GroupCaption3.BorderWidth = 2F;
            this.GroupCaption3.Font = new DevExpress.Drawing.DXFont("Tahoma", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this.GroupCaption3.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(228)))), ((int)(((byte)(228)))), ((int)(((byte)(228)))));
            this.GroupCaption3.Name = "GroupCaption3";
            this.GroupCaption3.Padding = new DevExpress.XtraPrinting.PaddingInfo(6, 2, 0, 0, 100F);
            this.GroupCaption3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // GroupData3
            // 
            this.GroupData3.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(137)))), ((int)(((byte)(137)))), ((int)(((byte)(137)))));
            this.GroupData3.BorderColor = System.Drawing.Color.White;
            this.GroupData3.Borders = DevExpress.XtraPrinting.BorderSide.Bottom;
            this.GroupData3.BorderWidth = 2F;
            this.GroupData3.Font = new DevExpress.Drawing.DXFont("Tahoma", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this.GroupData3.ForeColor = System.Drawing.Color.White;
            this.GroupData3.Name = "GroupData3";
            this.GroupData3.Padding = new DevExpress.XtraPrinting.PaddingInfo(6, 2, 0, 0, 100F);
            this.GroupData3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // DetailCaption3
            // 
            this.DetailCaption3.BackColor = System.Drawing.Color.Transparent;
            this.DetailCaption3.BorderColor = System.Drawing.Color.Transparent;
            this.DetailCaption3.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.DetailCaption3.Font = new DevExpress.Drawing.DXFont("Tahoma", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this.DetailCaption3.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(75)))), ((int)(((byte)(75)))), ((int)(((byte)(75)))));
            this.DetailCaption3.Name = "DetailCaption3";
            this.DetailCaption3.Padding = new DevExpress.XtraPrinting.PaddingInfo(6, 6, 0, 0, 100F);
            this.DetailCaption3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // DetailData3
            // 
            this.DetailData3.Font = new DevExpress.Drawing.DXFont("Tahoma", 8F);
            this.DetailData3.ForeColor = System.Drawing.Color.Black;
            this.DetailData3.Name = "DetailData3";
            this.DetailData3.Padding = new DevExpress.XtraPrinting.PaddingInfo(6, 6, 0, 0, 100F);
            this.DetailData3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // DetailData3_Odd
            // 
            this.DetailData3_Odd.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(231)))), ((int)(((byte)(231)))), ((int)(((byte)(231)))));
            this.DetailData3_Odd.BorderColor = System.Drawing.Color.Transparent;
            this.DetailData3_Odd.Borders = DevExpress.XtraPrinting.BorderSide.None;
            this.DetailData3_Odd.BorderWidth = 1F;
            this.DetailData3_Odd.Font = new DevExpress.Drawing.DXFont("Tahoma", 8F);
            this.DetailData3_Odd.ForeColor = System.Drawing.Color.Black;
            this.DetailData3_Odd.Name = "DetailData3_Odd";
            this.DetailData3_Odd.Padding = new DevExpress.XtraPrinting.PaddingInfo(6, 6, 0, 0, 100F);
            this.DetailData3_Odd.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft;
            // 
            // DetailCaptionBackground3
            // 
            this.DetailCaptionBackground3.BackColor = System.Drawing.Color.Transparent;
            this.DetailCaptionBackground3.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(206)))), ((int)(((byte)(206)))), ((int)(((byte)(206)))));
            this.DetailCaptionBackground3.Borders = DevExpress.XtraPrinting.BorderSide.Top;
            this.DetailCaptionBackground3.BorderWidth = 2F;
            this.DetailCaptionBackground3.Name = "DetailCaptionBackground3";
            // 
            // PageInfo
            // 
            this.PageInfo.Font = new DevExpress.Drawing.DXFont("Tahoma", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this.PageInfo.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(75)))), ((int)(((byte)(75)))), ((int)(((byte)(75)))));
            this.PageInfo.Name = "PageInfo";
            this.PageInfo.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            // 
            // namaperusahaan
            // 
            this.namaperusahaan.Description = "namaperusahaan";
            this.namaperusahaan.Name = "namaperusahaan";
            // 
            // alamatperusahaan
            // 
            this.alamatperusahaan.Description = "alamatperusahaan";
            this.alamatperusahaan.Name = "alamatperusahaan";
            // 
            // drtanggal
            // 
            this.drtanggal.Description = "drtanggal";
            this.drtanggal.Name = "drtanggal";
            this.drtanggal.Type = typeof(System.DateTime);
            // 
            // sampaitanggal
            // 
            this.sampaitanggal.Description = "sampaitanggal";
            this.sampaitanggal.Name = "sampaitanggal";
            this.sampaitanggal.Type = typeof(System.DateTime);
            // 
            // XrLabel1
            // 
            this._XrLabel1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Parameters].[namaperusahaan]")});
            this._XrLabel1.Font = new DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel1.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this._XrLabel1.Multiline = true;
            this._XrLabel1.Name = "XrLabel1";
            this._XrLabel1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel1.SizeF = new System.Drawing.SizeF(315F, 18F);
            this._XrLabel1.StylePriority.UseFont = false;
            this._XrLabel1.Text = "XrLabel1";
            // 
            // XrLabel3
            // 
            this._XrLabel3.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Parameters].[alamatperusahaan]")});
            this._XrLabel3.Font = new DevExpress.Drawing.DXFont("Arial", 9.75F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel3.LocationFloat = new DevExpress.Utils.PointFloat(0F, 18.00001F);
            this._XrLabel3.Multiline = true;
            this._XrLabel3.Name = "XrLabel3";
            this._XrLabel3.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel3.SizeF = new System.Drawing.SizeF(502.5F, 18F);
            this._XrLabel3.StylePriority.UseFont = false;
            this._XrLabel3.Text = "XrLabel3";
            // 
            // XrLabel4
            // 
            this._XrLabel4.Font = new DevExpress.Drawing.DXFont("Arial", 9.75F, (DevExpress.Drawing.DXFontStyle.Bold | DevExpress.Drawing.DXFontStyle.Underline));
            this._XrLabel4.LocationFloat = new DevExpress.Utils.PointFloat(232.1689F, 41.83334F);
            this._XrLabel4.Multiline = true;
            this._XrLabel4.Name = "XrLabel4";
            this._XrLabel4.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel4.SizeF = new System.Drawing.SizeF(370F, 18F);
            this._XrLabel4.StylePriority.UseFont = false;
            this._XrLabel4.StylePriority.UseTextAlignment = false;
            this._XrLabel4.Text = "LAPORAN OBAT ATAU VAKSIN DOKTER";
            this._XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // XrLabel5
            // 
            this._XrLabel5.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Parameters].[drtanggal]")});
            this._XrLabel5.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel5.LocationFloat = new DevExpress.Utils.PointFloat(232.1689F, 59.83334F);
            this._XrLabel5.Multiline = true;
            this._XrLabel5.Name = "XrLabel5";
            this._XrLabel5.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel5.SizeF = new System.Drawing.SizeF(175.538F, 18F);
            this._XrLabel5.StylePriority.UseFont = false;
            this._XrLabel5.StylePriority.UseTextAlignment = false;
            this._XrLabel5.Text = "XrLabel5";
            this._XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this._XrLabel5.TextFormatString = "{0:dd-MMM-yyyy}";
            // 
            // XrLabel6
            // 
            this._XrLabel6.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Parameters].[sampaitanggal]")});
            this._XrLabel6.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel6.LocationFloat = new DevExpress.Utils.PointFloat(434.1479F, 59.83334F);
            this._XrLabel6.Multiline = true;
            this._XrLabel6.Name = "XrLabel6";
            this._XrLabel6.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel6.SizeF = new System.Drawing.SizeF(168.0188F, 18F);
            this._XrLabel6.StylePriority.UseFont = false;
            this._XrLabel6.Text = "XrLabel6";
            this._XrLabel6.TextFormatString = "{0:dd-MMM-yyyy}";
            // 
            // XrLabel7
            // 
            this._XrLabel7.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel7.LocationFloat = new DevExpress.Utils.PointFloat(407.707F, 59.83334F);
            this._XrLabel7.Multiline = true;
            this._XrLabel7.Name = "XrLabel7";
            this._XrLabel7.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel7.SizeF = new System.Drawing.SizeF(26.44092F, 18.00001F);
            this._XrLabel7.StylePriority.UseFont = false;
            this._XrLabel7.Text = "s/d";
            // 
            // XrLabel2
            // 
            this._XrLabel2.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel2.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this._XrLabel2.Multiline = true;
            this._XrLabel2.Name = "XrLabel2";
            this._XrLabel2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel2.SizeF = new System.Drawing.SizeF(70.83334F, 18F);
            this._XrLabel2.StylePriority.UseFont = false;
            this._XrLabel2.Text = "Kode";
            // 
            // XrLabel8
            // 
            this._XrLabel8.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel8.LocationFloat = new DevExpress.Utils.PointFloat(0F, 18.00001F);
            this._XrLabel8.Multiline = true;
            this._XrLabel8.Name = "XrLabel8";
            this._XrLabel8.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel8.SizeF = new System.Drawing.SizeF(70.83334F, 18F);
            this._XrLabel8.StylePriority.UseFont = false;
            this._XrLabel8.Text = "Dokter";
            // 
            // XrLabel13
            // 
            this._XrLabel13.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel13.LocationFloat = new DevExpress.Utils.PointFloat(70.83334F, 0F);
            this._XrLabel13.Multiline = true;
            this._XrLabel13.Name = "XrLabel13";
            this._XrLabel13.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel13.SizeF = new System.Drawing.SizeF(15F, 18F);
            this._XrLabel13.StylePriority.UseFont = false;
            this._XrLabel13.Text = "::";
            // 
            // XrLabel14
            // 
            this._XrLabel14.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel14.LocationFloat = new DevExpress.Utils.PointFloat(70.83334F, 18.00001F);
            this._XrLabel14.Multiline = true;
            this._XrLabel14.Name = "XrLabel14";
            this._XrLabel14.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel14.SizeF = new System.Drawing.SizeF(15F, 18F);
            this._XrLabel14.StylePriority.UseFont = false;
            this._XrLabel14.Text = "::";
            // 
            // XrLabel15
            // 
            this._XrLabel15.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[kodedokter]")});
            this._XrLabel15.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel15.LocationFloat = new DevExpress.Utils.PointFloat(85.83334F, 0F);
            this._XrLabel15.Multiline = true;
            this._XrLabel15.Name = "XrLabel15";
            this._XrLabel15.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel15.SizeF = new System.Drawing.SizeF(215F, 18F);
            this._XrLabel15.StylePriority.UseFont = false;
            this._XrLabel15.Text = "Kode";
            // 
            // XrLabel16
            // 
            this._XrLabel16.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[namadokter]")});
            this._XrLabel16.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel16.LocationFloat = new DevExpress.Utils.PointFloat(85.83334F, 18.00001F);
            this._XrLabel16.Multiline = true;
            this._XrLabel16.Name = "XrLabel16";
            this._XrLabel16.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel16.SizeF = new System.Drawing.SizeF(215F, 18F);
            this._XrLabel16.StylePriority.UseFont = false;
            this._XrLabel16.Text = "Kode";
            // 
            // GroupHeader1
            // 
            this.GroupHeader1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.GroupHeader1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this._XrLabel18,
            this._XrLabel17,
            this._XrLabel12,
            this._XrLine4,
            this._XrLine1});
            this.GroupHeader1.GroupFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] {
            new DevExpress.XtraReports.UI.GroupField("kodesi", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)});
            this.GroupHeader1.HeightF = 20.83333F;
            this.GroupHeader1.Name = "GroupHeader1";
            this.GroupHeader1.StylePriority.UseBackColor = false;
            // 
            // XrLine1
            // 
            this._XrLine1.LocationFloat = new DevExpress.Utils.PointFloat(0F, 18F);
            this._XrLine1.Name = "XrLine1";
            this._XrLine1.SizeF = new System.Drawing.SizeF(788F, 2.833328F);
            // 
            // XrLine2
            // 
            this._XrLine2.LocationFloat = new DevExpress.Utils.PointFloat(0F, 38.33333F);
            this._XrLine2.Name = "XrLine2";
            this._XrLine2.SizeF = new System.Drawing.SizeF(788F, 5F);
            // 
            // XrLabel9
            // 
            this._XrLabel9.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel9.LocationFloat = new DevExpress.Utils.PointFloat(0F, 43.33333F);
            this._XrLabel9.Multiline = true;
            this._XrLabel9.Name = "XrLabel9";
            this._XrLabel9.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel9.SizeF = new System.Drawing.SizeF(100F, 18F);
            this._XrLabel9.StylePriority.UseFont = false;
            this._XrLabel9.Text = "Kode SI";
            // 
            // XrLabel10
            // 
            this._XrLabel10.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel10.LocationFloat = new DevExpress.Utils.PointFloat(100F, 43.33333F);
            this._XrLabel10.Multiline = true;
            this._XrLabel10.Name = "XrLabel10";
            this._XrLabel10.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel10.SizeF = new System.Drawing.SizeF(100F, 18F);
            this._XrLabel10.StylePriority.UseFont = false;
            this._XrLabel10.Text = "Tanggal";
            // 
            // XrLabel11
            // 
            this._XrLabel11.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel11.LocationFloat = new DevExpress.Utils.PointFloat(200F, 43.33333F);
            this._XrLabel11.Multiline = true;
            this._XrLabel11.Name = "XrLabel11";
            this._XrLabel11.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel11.SizeF = new System.Drawing.SizeF(302.5F, 18F);
            this._XrLabel11.StylePriority.UseFont = false;
            this._XrLabel11.Text = "Nama Pasien";
            // 
            // XrLine3
            // 
            this._XrLine3.LocationFloat = new DevExpress.Utils.PointFloat(0F, 79.33334F);
            this._XrLine3.Name = "XrLine3";
            this._XrLine3.SizeF = new System.Drawing.SizeF(788F, 5F);
            // 
            // XrLine4
            // 
            this._XrLine4.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this._XrLine4.Name = "XrLine4";
            this._XrLine4.SizeF = new System.Drawing.SizeF(788F, 2.833328F);
            // 
            // XrLabel12
            // 
            this._XrLabel12.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[kodesi]")});
            this._XrLabel12.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel12.LocationFloat = new DevExpress.Utils.PointFloat(2.543131E-05F, 2.833328F);
            this._XrLabel12.Multiline = true;
            this._XrLabel12.Name = "XrLabel12";
            this._XrLabel12.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this._XrLabel12.SizeF = new System.Drawing.SizeF(100F, 18F);
            this._XrLabel12.StylePriority.UseFont = false;
            this._XrLabel12.Text = "XrLabel12";
            // 
            // XrLabel17
            // 
            this._XrLabel17.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[tanggalfaktur]")});
            this._XrLabel17.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel17.LocationFloat = new DevExpress.Utils.PointFloat(100.0001F, 2.833328F);
            this._XrLabel17.Multiline = true;
            this._XrLabel17.Name = "XrLabel17";
            this._XrLabel17.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this._XrLabel17.SizeF = new System.Drawing.SizeF(100F, 18F);
            this._XrLabel17.StylePriority.UseFont = false;
            this._XrLabel17.Text = "XrLabel17";
            this._XrLabel17.TextFormatString = "{0:d}";
            // 
            // XrLabel18
            // 
            this._XrLabel18.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[namapasien]")});
            this._XrLabel18.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel18.LocationFloat = new DevExpress.Utils.PointFloat(200F, 2.833328F);
            this._XrLabel18.Multiline = true;
            this._XrLabel18.Name = "XrLabel18";
            this._XrLabel18.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this._XrLabel18.SizeF = new System.Drawing.SizeF(588F, 18F);
            this._XrLabel18.StylePriority.UseFont = false;
            this._XrLabel18.Text = "XrLabel18";
            // 
            // XrLabel19
            // 
            this._XrLabel19.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[kodebarang]")});
            this._XrLabel19.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel19.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this._XrLabel19.Multiline = true;
            this._XrLabel19.Name = "XrLabel19";
            this._XrLabel19.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this._XrLabel19.SizeF = new System.Drawing.SizeF(100F, 18F);
            this._XrLabel19.StylePriority.UseFont = false;
            this._XrLabel19.Text = "XrLabel19";
            // 
            // XrLabel20
            // 
            this._XrLabel20.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[namabarang]")});
            this._XrLabel20.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel20.LocationFloat = new DevExpress.Utils.PointFloat(100.0001F, 0F);
            this._XrLabel20.Multiline = true;
            this._XrLabel20.Name = "XrLabel20";
            this._XrLabel20.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this._XrLabel20.SizeF = new System.Drawing.SizeF(297.5F, 17.99998F);
            this._XrLabel20.StylePriority.UseFont = false;
            this._XrLabel20.Text = "XrLabel20";
            // 
            // XrLabel21
            // 
            this._XrLabel21.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[qty]")});
            this._XrLabel21.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel21.LocationFloat = new DevExpress.Utils.PointFloat(397.5F, 0F);
            this._XrLabel21.Multiline = true;
            this._XrLabel21.Name = "XrLabel21";
            this._XrLabel21.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel21.SizeF = new System.Drawing.SizeF(71.66663F, 18.00001F);
            this._XrLabel21.StylePriority.UseFont = false;
            this._XrLabel21.Text = "XrLabel21";
            this._XrLabel21.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this._XrLabel21.TextFormatString = "{0:#,#}";
            // 
            // XrLabel22
            // 
            this._XrLabel22.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[satuan]")});
            this._XrLabel22.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel22.LocationFloat = new DevExpress.Utils.PointFloat(469.1667F, 0F);
            this._XrLabel22.Multiline = true;
            this._XrLabel22.Name = "XrLabel22";
            this._XrLabel22.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this._XrLabel22.SizeF = new System.Drawing.SizeF(83.33322F, 17.99998F);
            this._XrLabel22.StylePriority.UseFont = false;
            this._XrLabel22.Text = "XrLabel22";
            // 
            // XrLabel23
            // 
            this._XrLabel23.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[hargatotal]")});
            this._XrLabel23.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel23.LocationFloat = new DevExpress.Utils.PointFloat(552.4998F, 0F);
            this._XrLabel23.Multiline = true;
            this._XrLabel23.Name = "XrLabel23";
            this._XrLabel23.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this._XrLabel23.SizeF = new System.Drawing.SizeF(100F, 17.99998F);
            this._XrLabel23.StylePriority.UseFont = false;
            this._XrLabel23.Text = "XrLabel23";
            this._XrLabel23.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this._XrLabel23.TextFormatString = "{0:#,#}";
            // 
            // XrLabel24
            // 
            this._XrLabel24.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel24.LocationFloat = new DevExpress.Utils.PointFloat(2.543131E-05F, 61.33334F);
            this._XrLabel24.Multiline = true;
            this._XrLabel24.Name = "XrLabel24";
            this._XrLabel24.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel24.SizeF = new System.Drawing.SizeF(100F, 18F);
            this._XrLabel24.StylePriority.UseFont = false;
            this._XrLabel24.Text = "Kode Barang";
            // 
            // XrLabel25
            // 
            this._XrLabel25.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel25.LocationFloat = new DevExpress.Utils.PointFloat(100.0001F, 61.33334F);
            this._XrLabel25.Multiline = true;
            this._XrLabel25.Name = "XrLabel25";
            this._XrLabel25.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel25.SizeF = new System.Drawing.SizeF(297.5F, 18F);
            this._XrLabel25.StylePriority.UseFont = false;
            this._XrLabel25.Text = "Nama Barang";
            // 
            // XrLabel26
            // 
            this._XrLabel26.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel26.LocationFloat = new DevExpress.Utils.PointFloat(397.5F, 61.33334F);
            this._XrLabel26.Multiline = true;
            this._XrLabel26.Name = "XrLabel26";
            this._XrLabel26.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel26.SizeF = new System.Drawing.SizeF(71.66663F, 18F);
            this._XrLabel26.StylePriority.UseFont = false;
            this._XrLabel26.StylePriority.UseTextAlignment = false;
            this._XrLabel26.Text = "QTY";
            this._XrLabel26.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // XrLabel27
            // 
            this._XrLabel27.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel27.LocationFloat = new DevExpress.Utils.PointFloat(469.1667F, 61.33334F);
            this._XrLabel27.Multiline = true;
            this._XrLabel27.Name = "XrLabel27";
            this._XrLabel27.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel27.SizeF = new System.Drawing.SizeF(83.33322F, 18F);
            this._XrLabel27.StylePriority.UseFont = false;
            this._XrLabel27.StylePriority.UseTextAlignment = false;
            this._XrLabel27.Text = "Satuan";
            this._XrLabel27.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // XrLabel28
            // 
            this._XrLabel28.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel28.LocationFloat = new DevExpress.Utils.PointFloat(552.4998F, 61.33334F);
            this._XrLabel28.Multiline = true;
            this._XrLabel28.Name = "XrLabel28";
            this._XrLabel28.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel28.SizeF = new System.Drawing.SizeF(100F, 18F);
            this._XrLabel28.StylePriority.UseFont = false;
            this._XrLabel28.StylePriority.UseTextAlignment = false;
            this._XrLabel28.Text = "Total";
            this._XrLabel28.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // ReportFooter
            // 
            this.ReportFooter.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this._XrLabel33,
            this._XrLabel34,
            this._XrLabel35,
            this._XrLabel36});
            this.ReportFooter.HeightF = 92.5F;
            this.ReportFooter.Name = "ReportFooter";
            // 
            // GroupFooter1
            // 
            this.GroupFooter1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this._XrLine7,
            this._XrLine8,
            this._XrLabel31,
            this._XrLabel32});
            this.GroupFooter1.HeightF = 68.33334F;
            this.GroupFooter1.Level = 1;
            this.GroupFooter1.Name = "GroupFooter1";
            // 
            // XrLine5
            // 
            this._XrLine5.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this._XrLine5.Name = "XrLine5";
            this._XrLine5.SizeF = new System.Drawing.SizeF(788F, 2.833328F);
            // 
            // XrLine6
            // 
            this._XrLine6.LocationFloat = new DevExpress.Utils.PointFloat(0F, 20.83333F);
            this._XrLine6.Name = "XrLine6";
            this._XrLine6.SizeF = new System.Drawing.SizeF(788F, 2.833328F);
            // 
            // XrLabel29
            // 
            this._XrLabel29.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "sumSum([hargatotal])")});
            this._XrLabel29.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel29.LocationFloat = new DevExpress.Utils.PointFloat(649.6666F, 2.833355F);
            this._XrLabel29.Multiline = true;
            this._XrLabel29.Name = "XrLabel29";
            this._XrLabel29.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel29.SizeF = new System.Drawing.SizeF(100F, 17.99998F);
            this._XrLabel29.StylePriority.UseFont = false;
            xrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Group;
            this._XrLabel29.Summary = xrSummary1;
            this._XrLabel29.Text = "XrLabel23";
            this._XrLabel29.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this._XrLabel29.TextFormatString = "{0:#,#}";
            // 
            // XrLabel30
            // 
            this._XrLabel30.Font = new DevExpress.Drawing.DXFont("Arial", 8F);
            this._XrLabel30.LocationFloat = new DevExpress.Utils.PointFloat(0F, 2.833355F);
            this._XrLabel30.Multiline = true;
            this._XrLabel30.Name = "XrLabel30";
            this._XrLabel30.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel30.SizeF = new System.Drawing.SizeF(100F, 15.66663F);
            this._XrLabel30.StylePriority.UseFont = false;
            this._XrLabel30.StylePriority.UseTextAlignment = false;
            this._XrLabel30.Text = "Total";
            this._XrLabel30.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // XrLine7
            // 
            this._XrLine7.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this._XrLine7.Name = "XrLine7";
            this._XrLine7.SizeF = new System.Drawing.SizeF(788F, 2.833328F);
            // 
            // XrLine8
            // 
            this._XrLine8.LocationFloat = new DevExpress.Utils.PointFloat(0F, 20.83333F);
            this._XrLine8.Name = "XrLine8";
            this._XrLine8.SizeF = new System.Drawing.SizeF(788F, 2.833328F);
            // 
            // XrLabel31
            // 
            this._XrLabel31.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "sumSum([hargatotal])")});
            this._XrLabel31.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel31.LocationFloat = new DevExpress.Utils.PointFloat(649.6666F, 2.833355F);
            this._XrLabel31.Multiline = true;
            this._XrLabel31.Name = "XrLabel31";
            this._XrLabel31.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel31.SizeF = new System.Drawing.SizeF(100F, 17.99998F);
            this._XrLabel31.StylePriority.UseFont = false;
            xrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Group;
            this._XrLabel31.Summary = xrSummary2;
            this._XrLabel31.Text = "XrLabel23";
            this._XrLabel31.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this._XrLabel31.TextFormatString = "{0:#,#}";
            // 
            // XrLabel32
            // 
            this._XrLabel32.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel32.LocationFloat = new DevExpress.Utils.PointFloat(0F, 2.833355F);
            this._XrLabel32.Multiline = true;
            this._XrLabel32.Name = "XrLabel32";
            this._XrLabel32.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel32.SizeF = new System.Drawing.SizeF(100F, 15.66663F);
            this._XrLabel32.StylePriority.UseFont = false;
            this._XrLabel32.StylePriority.UseTextAlignment = false;
            this._XrLabel32.Text = "Total";
            this._XrLabel32.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // XrLabel33
            // 
            this._XrLabel33.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel33.LocationFloat = new DevExpress.Utils.PointFloat(48.99997F, 0F);
            this._XrLabel33.Multiline = true;
            this._XrLabel33.Name = "XrLabel33";
            this._XrLabel33.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel33.SizeF = new System.Drawing.SizeF(115F, 18F);
            this._XrLabel33.StylePriority.UseFont = false;
            this._XrLabel33.StylePriority.UseTextAlignment = false;
            this._XrLabel33.Text = "Telah Diterima,";
            this._XrLabel33.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // XrLabel34
            // 
            this._XrLabel34.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel34.LocationFloat = new DevExpress.Utils.PointFloat(48.99997F, 63.66669F);
            this._XrLabel34.Multiline = true;
            this._XrLabel34.Name = "XrLabel34";
            this._XrLabel34.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel34.SizeF = new System.Drawing.SizeF(115F, 18F);
            this._XrLabel34.StylePriority.UseFont = false;
            this._XrLabel34.StylePriority.UseTextAlignment = false;
            this._XrLabel34.Text = "(..............................)";
            this._XrLabel34.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // XrLabel35
            // 
            this._XrLabel35.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel35.LocationFloat = new DevExpress.Utils.PointFloat(598.1666F, 0F);
            this._XrLabel35.Multiline = true;
            this._XrLabel35.Name = "XrLabel35";
            this._XrLabel35.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel35.SizeF = new System.Drawing.SizeF(115F, 18F);
            this._XrLabel35.StylePriority.UseFont = false;
            this._XrLabel35.StylePriority.UseTextAlignment = false;
            this._XrLabel35.Text = "Disiapkan,";
            this._XrLabel35.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // XrLabel36
            // 
            this._XrLabel36.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrLabel36.LocationFloat = new DevExpress.Utils.PointFloat(598.1666F, 63.66669F);
            this._XrLabel36.Multiline = true;
            this._XrLabel36.Name = "XrLabel36";
            this._XrLabel36.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrLabel36.SizeF = new System.Drawing.SizeF(115F, 18F);
            this._XrLabel36.StylePriority.UseFont = false;
            this._XrLabel36.StylePriority.UseTextAlignment = false;
            this._XrLabel36.Text = "(..............................)";
            this._XrLabel36.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // XrPageInfo2
            // 
            this._XrPageInfo2.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrPageInfo2.LocationFloat = new DevExpress.Utils.PointFloat(473F, 3.50001F);
            this._XrPageInfo2.Name = "XrPageInfo2";
            this._XrPageInfo2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrPageInfo2.SizeF = new System.Drawing.SizeF(315F, 23F);
            this._XrPageInfo2.StyleName = "PageInfo";
            this._XrPageInfo2.StylePriority.UseFont = false;
            this._XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this._XrPageInfo2.TextFormatString = "Page {0} of {1}";
            // 
            // XrPageInfo1
            // 
            this._XrPageInfo1.Font = new DevExpress.Drawing.DXFont("Arial", 8F, DevExpress.Drawing.DXFontStyle.Bold);
            this._XrPageInfo1.LocationFloat = new DevExpress.Utils.PointFloat(2.543131E-05F, 3.50001F);
            this._XrPageInfo1.Name = "XrPageInfo1";
            this._XrPageInfo1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this._XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime;
            this._XrPageInfo1.SizeF = new System.Drawing.SizeF(315F, 23F);
            this._XrPageInfo1.StyleName = "PageInfo";
            this._XrPageInfo1.StylePriority.UseFont = false;
            // 
            // LAPORAN_DOKTER
            // 
            this.Bands.AddRange(new DevExpress.XtraReports.UI.Band[] {
            this.Detail,
            this.TopMargin,
            this.BottomMargin,
            this.ReportHeaderBand1,
            this.GroupHeaderBand1,
            this.GroupHeaderBand2,
            this.GroupFooterBand1,
            this.GroupHeader1,
            this.ReportFooter,
            this.GroupFooter1});
            this.ComponentStorage.AddRange(new System.ComponentModel.IComponent[] {
            this.SqlDataSource1});
            this.DataMember = "vwlaporandokter";
            this.DataSource = this.SqlDataSource1;
            this.Margins = new DevExpress.Drawing.DXMargins(32F, 30F, 28F, 27F);
            this.Parameters.AddRange(new DevExpress.XtraReports.Parameters.Parameter[] {
            this.namaperusahaan,
            this.alamatperusahaan,
            this.drtanggal,
            this.sampaitanggal});
            this.StyleSheet.AddRange(new DevExpress.XtraReports.UI.XRControlStyle[] {
            this.Title,
            this.GroupCaption3,
            this.GroupData3,
            this.DetailCaption3,
            this.DetailData3,
            this.DetailData3_Odd,
            this.DetailCaptionBackground3,
            this.PageInfo});
            this.Version = "18.1";
            ((System.ComponentModel.ISupportInitialize)(this)).EndInit();
        }

        #endregion

        /// <summary>
        /// The setter only replaces the backing field. The report's Bands collection keeps the band
        /// that InitializeComponent added, so assigning a new band here after construction does not
        /// change what prints.
        /// </summary>
        internal virtual DetailBand Detail {
            get {
                return this._Detail;
            }
            // Synchronized locks the report instance for the duration of the assignment; the
            // getters take no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Detail = value;
            }
        }

        internal virtual TopMarginBand TopMargin {
            get {
                return this._TopMargin;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._TopMargin = value;
            }
        }

        /// <summary>
        /// Holds both page-info fields at y 3.5 with height 23, so they end at 26.5, the band's
        /// full height.
        /// </summary>
        internal virtual BottomMarginBand BottomMargin {
            get {
                return this._BottomMargin;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._BottomMargin = value;
            }
        }

        /// <summary>
        /// Replacing the data source here changes only the field; the report's DataSource and
        /// ComponentStorage still refer to the object set in InitializeComponent.
        /// </summary>
        internal virtual SqlDataSource SqlDataSource1 {
            get {
                return this._SqlDataSource1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._SqlDataSource1 = value;
            }
        }

        internal virtual ReportHeaderBand ReportHeaderBand1 {
            get {
                return this._ReportHeaderBand1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._ReportHeaderBand1 = value;
            }
        }

        /// <summary>
        /// WithFirstDetail keeps the doctor header on the same page as that doctor's first detail
        /// row, so the header is not left alone at the foot of a page.
        /// </summary>
        internal virtual GroupHeaderBand GroupHeaderBand1 {
            get {
                return this._GroupHeaderBand1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._GroupHeaderBand1 = value;
            }
        }

        internal virtual GroupHeaderBand GroupHeaderBand2 {
            get {
                return this._GroupHeaderBand2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._GroupHeaderBand2 = value;
            }
        }

        /// <summary>
        /// WithLastDetail keeps this footer on the same page as its kodesi group's final detail
        /// row.
        /// </summary>
        internal virtual GroupFooterBand GroupFooterBand1 {
            get {
                return this._GroupFooterBand1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._GroupFooterBand1 = value;
            }
        }

        internal virtual XRControlStyle Title {
            get {
                return this._Title;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._Title = value;
            }
        }

        internal virtual XRControlStyle GroupCaption3 {
            get {
                return this._GroupCaption3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._GroupCaption3 = value;
            }
        }

        internal virtual XRControlStyle GroupData3 {
            get {
                return this._GroupData3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._GroupData3 = value;
            }
        }

        internal virtual XRControlStyle DetailCaption3 {
            get {
                return this._DetailCaption3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._DetailCaption3 = value;
            }
        }

        internal virtual XRControlStyle DetailData3 {
            get {
                return this._DetailData3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._DetailData3 = value;
            }
        }

        internal virtual XRControlStyle DetailData3_Odd {
            get {
                return this._DetailData3_Odd;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._DetailData3_Odd = value;
            }
        }

        internal virtual XRControlStyle DetailCaptionBackground3 {
            get {
                return this._DetailCaptionBackground3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._DetailCaptionBackground3 = value;
            }
        }

        internal virtual XRControlStyle PageInfo {
            get {
                return this._PageInfo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._PageInfo = value;
            }
        }

        /// <summary>
        /// Replacing the parameter object here leaves the report's Parameters collection and the
        /// [Parameters].[namaperusahaan] binding pointing at the original parameter.
        /// </summary>
        internal virtual DevExpress.XtraReports.Parameters.Parameter namaperusahaan {
            get {
                return this._namaperusahaan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._namaperusahaan = value;
            }
        }

        internal virtual DevExpress.XtraReports.Parameters.Parameter alamatperusahaan {
            get {
                return this._alamatperusahaan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._alamatperusahaan = value;
            }
        }

        /// <summary>
        /// XrLabel5 formats this value with dd-MMM-yyyy: a two-digit day, the culture's abbreviated
        /// month name and a four-digit year, right-aligned against the s/d label.
        /// </summary>
        internal virtual DevExpress.XtraReports.Parameters.Parameter drtanggal {
            get {
                return this._drtanggal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._drtanggal = value;
            }
        }

        internal virtual DevExpress.XtraReports.Parameters.Parameter sampaitanggal {
            get {
                return this._sampaitanggal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._sampaitanggal = value;
            }
        }

        internal virtual XRLabel XrLabel1 {
            get {
                return this._XrLabel1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel1 = value;
            }
        }

        internal virtual XRLabel XrLabel3 {
            get {
                return this._XrLabel3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel3 = value;
            }
        }

        internal virtual XRLabel XrLabel4 {
            get {
                return this._XrLabel4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel4 = value;
            }
        }

        internal virtual XRLabel XrLabel5 {
            get {
                return this._XrLabel5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel5 = value;
            }
        }

        internal virtual XRLabel XrLabel6 {
            get {
                return this._XrLabel6;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel6 = value;
            }
        }

        internal virtual XRLabel XrLabel7 {
            get {
                return this._XrLabel7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel7 = value;
            }
        }

        internal virtual XRLabel XrLabel2 {
            get {
                return this._XrLabel2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel2 = value;
            }
        }

        internal virtual XRLabel XrLabel8 {
            get {
                return this._XrLabel8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel8 = value;
            }
        }

        internal virtual XRLabel XrLabel13 {
            get {
                return this._XrLabel13;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel13 = value;
            }
        }

        internal virtual XRLabel XrLabel14 {
            get {
                return this._XrLabel14;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel14 = value;
            }
        }

        internal virtual XRLabel XrLabel15 {
            get {
                return this._XrLabel15;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel15 = value;
            }
        }

        internal virtual XRLabel XrLabel16 {
            get {
                return this._XrLabel16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel16 = value;
            }
        }

        /// <summary>
        /// Together with GroupHeaderBand1, this band's group field sets the row order: kodedokter
        /// first, then kodesi, both ascending. Rows within one kodesi keep the order in which the
        /// data source returns them.
        /// </summary>
        internal virtual GroupHeaderBand GroupHeader1 {
            get {
                return this._GroupHeader1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._GroupHeader1 = value;
            }
        }

        internal virtual XRLabel XrLabel23 {
            get {
                return this._XrLabel23;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel23 = value;
            }
        }

        internal virtual XRLabel XrLabel22 {
            get {
                return this._XrLabel22;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel22 = value;
            }
        }

        /// <summary>
        /// Right-aligned with {0:#,#}, so a quantity of 1500 prints as 1,500 and a quantity of 0
        /// prints blank.
        /// </summary>
        internal virtual XRLabel XrLabel21 {
            get {
                return this._XrLabel21;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel21 = value;
            }
        }

        internal virtual XRLabel XrLabel20 {
            get {
                return this._XrLabel20;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel20 = value;
            }
        }

        internal virtual XRLabel XrLabel19 {
            get {
                return this._XrLabel19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel19 = value;
            }
        }

        internal virtual XRLine XrLine3 {
            get {
                return this._XrLine3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLine3 = value;
            }
        }

        internal virtual XRLabel XrLabel11 {
            get {
                return this._XrLabel11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel11 = value;
            }
        }

        internal virtual XRLabel XrLabel10 {
            get {
                return this._XrLabel10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel10 = value;
            }
        }

        internal virtual XRLabel XrLabel9 {
            get {
                return this._XrLabel9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel9 = value;
            }
        }

        internal virtual XRLine XrLine2 {
            get {
                return this._XrLine2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLine2 = value;
            }
        }

        internal virtual XRLabel XrLabel18 {
            get {
                return this._XrLabel18;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel18 = value;
            }
        }

        /// <summary>
        /// Formats tanggalfaktur with {0:d}, the culture's short date pattern. Being in a group
        /// header, it shows the value of the group's first row.
        /// </summary>
        internal virtual XRLabel XrLabel17 {
            get {
                return this._XrLabel17;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel17 = value;
            }
        }

        /// <summary>
        /// Bound to kodesi, the key of its own group, so the value it prints is the same for every
        /// row in that group.
        /// </summary>
        internal virtual XRLabel XrLabel12 {
            get {
                return this._XrLabel12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel12 = value;
            }
        }

        internal virtual XRLine XrLine4 {
            get {
                return this._XrLine4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLine4 = value;
            }
        }

        internal virtual XRLine XrLine1 {
            get {
                return this._XrLine1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLine1 = value;
            }
        }

        internal virtual XRLabel XrLabel28 {
            get {
                return this._XrLabel28;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel28 = value;
            }
        }

        internal virtual XRLabel XrLabel27 {
            get {
                return this._XrLabel27;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel27 = value;
            }
        }

        internal virtual XRLabel XrLabel26 {
            get {
                return this._XrLabel26;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel26 = value;
            }
        }

        internal virtual XRLabel XrLabel25 {
            get {
                return this._XrLabel25;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel25 = value;
            }
        }

        internal virtual XRLabel XrLabel24 {
            get {
                return this._XrLabel24;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel24 = value;
            }
        }

        internal virtual XRLabel XrLabel30 {
            get {
                return this._XrLabel30;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel30 = value;
            }
        }

        /// <summary>
        /// sumSum([hargatotal]) with Running set to Group sums hargatotal over the rows of this
        /// footer's kodesi group and resets for the next group. For example, items of 10,000 and
        /// 2,500 in one kodesi print 12,500.
        /// </summary>
        internal virtual XRLabel XrLabel29 {
            get {
                return this._XrLabel29;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel29 = value;
            }
        }

        internal virtual XRLine XrLine6 {
            get {
                return this._XrLine6;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLine6 = value;
            }
        }

        internal virtual XRLine XrLine5 {
            get {
                return this._XrLine5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLine5 = value;
            }
        }

        /// <summary>
        /// Height 92.5 holds, for each signer, a caption at y 0 and a bracketed blank at y 63.67.
        /// That leaves about 45.67 units between the end of the caption (18) and the blank for a
        /// handwritten signature.
        /// </summary>
        internal virtual ReportFooterBand ReportFooter {
            get {
                return this._ReportFooter;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._ReportFooter = value;
            }
        }

        internal virtual GroupFooterBand GroupFooter1 {
            get {
                return this._GroupFooter1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._GroupFooter1 = value;
            }
        }

        internal virtual XRLine XrLine7 {
            get {
                return this._XrLine7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLine7 = value;
            }
        }

        internal virtual XRLine XrLine8 {
            get {
                return this._XrLine8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLine8 = value;
            }
        }

        /// <summary>
        /// Same expression as XrLabel29, but GroupFooter1 is Level 1, so the group is the doctor.
        /// For example, kodesi totals of 12,500 and 7,000 give 19,500.
        /// </summary>
        internal virtual XRLabel XrLabel31 {
            get {
                return this._XrLabel31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel31 = value;
            }
        }

        internal virtual XRLabel XrLabel32 {
            get {
                return this._XrLabel32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel32 = value;
            }
        }

        internal virtual XRLabel XrLabel33 {
            get {
                return this._XrLabel33;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel33 = value;
            }
        }

        internal virtual XRLabel XrLabel34 {
            get {
                return this._XrLabel34;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel34 = value;
            }
        }

        internal virtual XRLabel XrLabel35 {
            get {
                return this._XrLabel35;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel35 = value;
            }
        }

        internal virtual XRLabel XrLabel36 {
            get {
                return this._XrLabel36;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrLabel36 = value;
            }
        }

        /// <summary>
        /// Spans x 473 to 788, so its right edge lines up with the 788-wide rules used throughout
        /// the bands.
        /// </summary>
        internal virtual XRPageInfo XrPageInfo2 {
            get {
                return this._XrPageInfo2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrPageInfo2 = value;
            }
        }

        internal virtual XRPageInfo XrPageInfo1 {
            get {
                return this._XrPageInfo1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                this._XrPageInfo1 = value;
            }
        }
    }
}
