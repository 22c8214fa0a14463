namespace TALDEDOR
{
    using Microsoft.VisualBasic.CompilerServices;
    
    
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class LAPORANHUTANGPERIODE : DevExpress.XtraReports.UI.XtraReport
    {
        
        public LAPORANHUTANGPERIODE()
        {
            InitializeComponent();
        }
        
        //XtraReport overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if ((disposing && (components != null)))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        
        //Required by the Designer
        private System.ComponentModel.IContainer components;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Detail")]
        private DevExpress.XtraReports.UI.DetailBand _Detail;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TopMargin")]
        private DevExpress.XtraReports.UI.TopMarginBand _TopMargin;
        [System.Runtime.CompilerServices.AccessedThroughProperty("BottomMargin")]
        private DevExpress.XtraReports.UI.BottomMarginBand _BottomMargin;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrPageInfo1")]
        private DevExpress.XtraReports.UI.XRPageInfo _XrPageInfo1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrPageInfo2")]
        private DevExpress.XtraReports.UI.XRPageInfo _XrPageInfo2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("SqlDataSource1")]
        private DevExpress.DataAccess.Sql.SqlDataSource _SqlDataSource1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("ReportHeaderBand1")]
        private DevExpress.XtraReports.UI.ReportHeaderBand _ReportHeaderBand1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("GroupHeaderBand1")]
        private DevExpress.XtraReports.UI.GroupHeaderBand _GroupHeaderBand1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("GroupHeaderBand2")]
        private DevExpress.XtraReports.UI.GroupHeaderBand _GroupHeaderBand2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Title")]
        private DevExpress.XtraReports.UI.XRControlStyle _Title;
        [System.Runtime.CompilerServices.AccessedThroughProperty("GroupCaption3")]
        private DevExpress.XtraReports.UI.XRControlStyle _GroupCaption3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("GroupData3")]
        private DevExpress.XtraReports.UI.XRControlStyle _GroupData3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("DetailCaption3")]
        private DevExpress.XtraReports.UI.XRControlStyle _DetailCaption3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("DetailData3")]
        private DevExpress.XtraReports.UI.XRControlStyle _DetailData3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("DetailData3_Odd")]
        private DevExpress.XtraReports.UI.XRControlStyle _DetailData3_Odd;
        [System.Runtime.CompilerServices.AccessedThroughProperty("DetailCaptionBackground3")]
        private DevExpress.XtraReports.UI.XRControlStyle _DetailCaptionBackground3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("PageInfo")]
        private DevExpress.XtraReports.UI.XRControlStyle _PageInfo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("DocumentViewerRibbonController1")]
        private DevExpress.XtraPrinting.Preview.DocumentViewerRibbonController _DocumentViewerRibbonController1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("namaperusahaan")]
        private DevExpress.XtraReports.Parameters.Parameter _namaperusahaan;
        [System.Runtime.CompilerServices.AccessedThroughProperty("daritanggal")]
        private DevExpress.XtraReports.Parameters.Parameter _daritanggal;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sampaitanggal")]
        private DevExpress.XtraReports.Parameters.Parameter _sampaitanggal;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel30")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel30;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel29")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel29;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel28")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel28;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel1")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel7")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel7;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel6")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel6;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel5")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel5;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel3")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel11")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel11;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLine2")]
        private DevExpress.XtraReports.UI.XRLine _XrLine2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel4")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel4;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel2")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel8")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel8;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel15")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel15;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLine1")]
        private DevExpress.XtraReports.UI.XRLine _XrLine1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("GroupFooter1")]
        private DevExpress.XtraReports.UI.GroupFooterBand _GroupFooter1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel10")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel10;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel9")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel9;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLine4")]
        private DevExpress.XtraReports.UI.XRLine _XrLine4;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLine3")]
        private DevExpress.XtraReports.UI.XRLine _XrLine3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("ReportFooter")]
        private DevExpress.XtraReports.UI.ReportFooterBand _ReportFooter;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLine5")]
        private DevExpress.XtraReports.UI.XRLine _XrLine5;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLine6")]
        private DevExpress.XtraReports.UI.XRLine _XrLine6;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel12")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel12;
        [System.Runtime.CompilerServices.AccessedThroughProperty("XrLabel13")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel13;

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DevExpress.DataAccess.Sql.SelectQuery SelectQuery = new DevExpress.DataAccess.Sql.SelectQuery();
            DevExpress.DataAccess.Sql.Column Column = new DevExpress.DataAccess.Sql.Column();
            DevExpress.DataAccess.Sql.ColumnExpression ColumnExpression = new DevExpress.DataAccess.Sql.ColumnExpression();
            DevExpress.DataAccess.Sql.Table Table = new DevExpress.DataAccess.Sql.Table();
            DevExpress.DataAccess.Sql.Column Column1 = new DevExpress.DataAccess.Sql.Column();
            DevExpress.DataAccess.Sql.ColumnExpression ColumnExpression1 = new DevExpress.DataAccess.Sql.ColumnExpression();
            DevExpress.DataAccess.Sql.Column Column2 = new DevExpress.DataAccess.Sql.Column();
            DevExpress.DataAccess.Sql.ColumnExpression ColumnExpression2 = new DevExpress.DataAccess.Sql.ColumnExpression();
            DevExpress.DataAccess.Sql.Column Column3 = new DevExpress.DataAccess.Sql.Column();
            DevExpress.DataAccess.Sql.ColumnExpression ColumnExpression3 = new DevExpress.DataAccess.Sql.ColumnExpression();
            DevExpress.DataAccess.Sql.Column Column4 = new DevExpress.DataAccess.Sql.Column();
            DevExpress.DataAccess.Sql.ColumnExpression ColumnExpression4 = new DevExpress.DataAccess.Sql.ColumnExpression();
            DevExpress.DataAccess.Sql.Column Column5 = new DevExpress.DataAccess.Sql.Column();
            DevExpress.DataAccess.Sql.ColumnExpression ColumnExpression5 = new DevExpress.DataAccess.Sql.ColumnExpression();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(LAPORANHUTANGPERIODE));
            DevExpress.XtraReports.UI.XRSummary XrSummary1 = new DevExpress.XtraReports.UI.XRSummary();
            DevExpress.XtraReports.UI.XRSummary XrSummary2 = new DevExpress.XtraReports.UI.XRSummary();
            Detail = new DevExpress.XtraReports.UI.DetailBand();
            TopMargin = new DevExpress.XtraReports.UI.TopMarginBand();
            BottomMargin = new DevExpress.XtraReports.UI.BottomMarginBand();
            XrPageInfo1 = new DevExpress.XtraReports.UI.XRPageInfo();
            XrPageInfo2 = new DevExpress.XtraReports.UI.XRPageInfo();
            SqlDataSource1 = new DevExpress.DataAccess.Sql.SqlDataSource(components);
            ReportHeaderBand1 = new DevExpress.XtraReports.UI.ReportHeaderBand();
            DocumentViewerRibbonController1 = new DevExpress.XtraPrinting.Preview.DocumentViewerRibbonController(components);
            GroupHeaderBand1 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            GroupHeaderBand2 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            Title = new DevExpress.XtraReports.UI.XRControlStyle();
            GroupCaption3 = new DevExpress.XtraReports.UI.XRControlStyle();
            GroupData3 = new DevExpress.XtraReports.UI.XRControlStyle();
            DetailCaption3 = new DevExpress.XtraReports.UI.XRControlStyle();
            DetailData3 = new DevExpress.XtraReports.UI.XRControlStyle();
            DetailData3_Odd = new DevExpress.XtraReports.UI.XRControlStyle();
            DetailCaptionBackground3 = new DevExpress.XtraReports.UI.XRControlStyle();
            PageInfo = new DevExpress.XtraReports.UI.XRControlStyle();
            namaperusahaan = new DevExpress.XtraReports.Parameters.Parameter();
            daritanggal = new DevExpress.XtraReports.Parameters.Parameter();
            sampaitanggal = new DevExpress.XtraReports.Parameters.Parameter();
            XrLabel30 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel29 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel28 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel1 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel11 = new DevExpress.XtraReports.UI.XRLabel();
            XrLine2 = new DevExpress.XtraReports.UI.XRLine();
            XrLabel4 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel2 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel8 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel15 = new DevExpress.XtraReports.UI.XRLabel();
            XrLine1 = new DevExpress.XtraReports.UI.XRLine();
            XrLabel3 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel5 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel6 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel7 = new DevExpress.XtraReports.UI.XRLabel();
            GroupFooter1 = new DevExpress.XtraReports.UI.GroupFooterBand();
            XrLine3 = new DevExpress.XtraReports.UI.XRLine();
            XrLine4 = new DevExpress.XtraReports.UI.XRLine();
            XrLabel9 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel10 = new DevExpress.XtraReports.UI.XRLabel();
            ReportFooter = new DevExpress.XtraReports.UI.ReportFooterBand();
            XrLine5 = new DevExpress.XtraReports.UI.XRLine();
            XrLine6 = new DevExpress.XtraReports.UI.XRLine();
            XrLabel12 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel13 = new DevExpress.XtraReports.UI.XRLabel();
            ((System.ComponentModel.ISupportInitialize)(DocumentViewerRibbonController1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this)).BeginInit();
            // 
            // Detail
            // 
            this.Detail.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.XrLabel7,
            this.XrLabel6,
            this.XrLabel5,
            this.XrLabel3});
            this.Detail.HeightF = 17.5F;
            this.Detail.Name = "Detail";
            this.Detail.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.Detail.SortFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] {
            new DevExpress.XtraReports.UI.GroupField("tanggalmasuk", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)});
            this.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // TopMargin
            // 
            this.TopMargin.HeightF = 24F;
            this.TopMargin.Name = "TopMargin";
            this.TopMargin.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // BottomMargin
            // 
            this.BottomMargin.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.XrPageInfo1,
            this.XrPageInfo2});
            this.BottomMargin.HeightF = 36.49999F;
            this.BottomMargin.Name = "BottomMargin";
            this.BottomMargin.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100F);
            this.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // XrPageInfo1
            // 
            this.XrPageInfo1.LocationFloat = new DevExpress.Utils.PointFloat(5F, 5F);
            this.XrPageInfo1.Name = "XrPageInfo1";
            this.XrPageInfo1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime;
            this.XrPageInfo1.SizeF = new System.Drawing.SizeF(315F, 23F);
            this.XrPageInfo1.StyleName = "PageInfo";
            // 
            // XrPageInfo2
            // 
            this.XrPageInfo2.LocationFloat = new DevExpress.Utils.PointFloat(485F, 5F);
            this.XrPageInfo2.Name = "XrPageInfo2";
            this.XrPageInfo2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrPageInfo2.SizeF = new System.Drawing.SizeF(315F, 23F);
            this.XrPageInfo2.StyleName = "PageInfo";
            this.XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.XrPageInfo2.TextFormatString = "Page {0} of {1}";
            // 
            // SqlDataSource1
            // 
            this.SqlDataSource1.ConnectionName = "localhost_sdm_Connection 2";
            this.SqlDataSource1.Name = "SqlDataSource1";
            ColumnExpression.ColumnName = "kodepi";
            Table.Name = "vwhutangdasar2";
            ColumnExpression.Table = Table;
            Column.Expression = ColumnExpression;
            ColumnExpression1.ColumnName = "tanggalmasuk";
            ColumnExpression1.Table = Table;
            Column1.Expression = ColumnExpression1;
            ColumnExpression2.ColumnName = "kodesupplier";
            ColumnExpression2.Table = Table;
            Column2.Expression = ColumnExpression2;
            ColumnExpression3.ColumnName = "netto";
            ColumnExpression3.Table = Table;
            Column3.Expression = ColumnExpression3;
            ColumnExpression4.ColumnName = "namasupplier";
            ColumnExpression4.Table = Table;
            Column4.Expression = ColumnExpression4;
            ColumnExpression5.ColumnName = "alamat";
            ColumnExpression5.Table = Table;
            Column5.Expression = ColumnExpression5;
            SelectQuery.Columns.Add(Column);
            SelectQuery.Columns.Add(Column1);
            SelectQuery.Columns.Add(Column2);
            SelectQuery.Columns.Add(Column3);
            SelectQuery.Columns.Add(Column4);
            SelectQuery.Columns.Add(Column5);
            SelectQuery.Name = "vwhutangdasar2";
            SelectQuery.Tables.Add(Table);
            this.SqlDataSource1.Queries.AddRange(new DevExpress.DataAccess.Sql.SqlQuery[] {
            SelectQuery});
            this.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable");
            // 
            // ReportHeaderBand1
            // 
            this.ReportHeaderBand1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.XrLabel1,
            this.XrLabel30,
            this.XrLabel29,
            this.XrLabel28});
            this.ReportHeaderBand1.HeightF = 101.1944F;
            this.ReportHeaderBand1.Name = "ReportHeaderBand1";
            // 
            // GroupHeaderBand1
            // 
            this.GroupHeaderBand1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.XrLabel11,
            this.XrLine2,
            this.XrLabel4,
            this.XrLabel2,
            this.XrLabel8,
            this.XrLabel15,
            this.XrLine1});
            this.GroupHeaderBand1.GroupFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] {
            new DevExpress.XtraReports.UI.GroupField("kodesupplier", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)});
            this.GroupHeaderBand1.GroupUnion = DevExpress.XtraReports.UI.GroupUnion.WithFirstDetail;
            this.GroupHeaderBand1.HeightF = 62.33342F;
            this.GroupHeaderBand1.Name = "GroupHeaderBand1";
            // 
            // GroupHeaderBand2
            // 
            this.GroupHeaderBand2.GroupUnion = DevExpress.XtraReports.UI.GroupUnion.WithFirstDetail;
            this.GroupHeaderBand2.HeightF = 0F;
            this.GroupHeaderBand2.Level = 1;
            this.GroupHeaderBand2.Name = "GroupHeaderBand2";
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
            this.namaperusahaan.Type = typeof(string);
            // 
            // daritanggal
            // 
            this.daritanggal.Description = "daritanggal";
            this.daritanggal.Name = "daritanggal";
            this.daritanggal.Type = typeof(System.DateTime);
            // 
            // sampaitanggal
            // 
            this.sampaitanggal.Description = "sampaitanggal";
            this.sampaitanggal.Name = "sampaitanggal";
            this.sampaitanggal.Type = typeof(System.DateTime);
            // 
            // XrLabel30
            // 
            this.XrLabel30.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Parameters].[daritanggal]")});
            this.XrLabel30.LocationFloat = new DevExpress.Utils.PointFloat(279.3555F, 60.69443F);
            this.XrLabel30.Name = "XrLabel30";
            this.XrLabel30.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel30.SizeF = new System.Drawing.SizeF(255.1086F, 16.33331F);
            this.XrLabel30.StylePriority.UseTextAlignment = false;
            this.XrLabel30.Text = "XrLabel24";
            this.XrLabel30.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // XrLabel29
            // 
            this.XrLabel29.Font = new DevExpress.Drawing.DXFont("Times New Roman", 14F, DevExpress.Drawing.DXFontStyle.Bold | DevExpress.Drawing.DXFontStyle.Underline);
            this.XrLabel29.LocationFloat = new DevExpress.Utils.PointFloat(219.0722F, 37.69442F);
            this.XrLabel29.Name = "XrLabel29";
            this.XrLabel29.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel29.SizeF = new System.Drawing.SizeF(352.0833F, 23F);
            this.XrLabel29.StylePriority.UseFont = false;
            this.XrLabel29.StylePriority.UseTextAlignment = false;
            this.XrLabel29.Text = "LAPORAN HUTANG PERIODE";
            this.XrLabel29.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // XrLabel28
            // 
            this.XrLabel28.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Parameters].[namaperusahaan]")});
            this.XrLabel28.Font = new DevExpress.Drawing.DXFont("Times New Roman", 14F, DevExpress.Drawing.DXFontStyle.Bold);
            this.XrLabel28.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.XrLabel28.Name = "XrLabel28";
            this.XrLabel28.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel28.SizeF = new System.Drawing.SizeF(409.0278F, 23F);
            this.XrLabel28.StylePriority.UseFont = false;
            this.XrLabel28.Text = "XrLabel21";
            // 
            // XrLabel1
            // 
            this.XrLabel1.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[Parameters].[sampaitanggal]")});
            this.XrLabel1.LocationFloat = new DevExpress.Utils.PointFloat(279.3555F, 77.02774F);
            this.XrLabel1.Name = "XrLabel1";
            this.XrLabel1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel1.SizeF = new System.Drawing.SizeF(255.1086F, 16.33331F);
            this.XrLabel1.StylePriority.UseTextAlignment = false;
            this.XrLabel1.Text = "XrLabel24";
            this.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            // 
            // XrLabel11
            // 
            this.XrLabel11.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[kodesupplier]")});
            this.XrLabel11.Font = new DevExpress.Drawing.DXFont("Times New Roman", 9.75F, DevExpress.Drawing.DXFontStyle.Bold);
            this.XrLabel11.LocationFloat = new DevExpress.Utils.PointFloat(0F, 0F);
            this.XrLabel11.Name = "XrLabel11";
            this.XrLabel11.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel11.SizeF = new System.Drawing.SizeF(355.408F, 17.99999F);
            this.XrLabel11.StylePriority.UseFont = false;
            this.XrLabel11.Text = "XrLabel11";
            this.XrLabel11.TextFormatString = "KODE SUPPLIER ::{0}";
            // 
            // XrLine2
            // 
            this.XrLine2.LocationFloat = new DevExpress.Utils.PointFloat(93.05563F, 58.55555F);
            this.XrLine2.Name = "XrLine2";
            this.XrLine2.SizeF = new System.Drawing.SizeF(407.3802F, 3.77787F);
            // 
            // XrLabel4
            // 
            this.XrLabel4.LocationFloat = new DevExpress.Utils.PointFloat(373.4928F, 38.08332F);
            this.XrLabel4.Name = "XrLabel4";
            this.XrLabel4.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel4.SizeF = new System.Drawing.SizeF(126.943F, 20.47224F);
            this.XrLabel4.StylePriority.UseTextAlignment = false;
            this.XrLabel4.Text = "Total";
            this.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // XrLabel2
            // 
            this.XrLabel2.LocationFloat = new DevExpress.Utils.PointFloat(232.5F, 38.08332F);
            this.XrLabel2.Name = "XrLabel2";
            this.XrLabel2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel2.SizeF = new System.Drawing.SizeF(140.9929F, 20.47224F);
            this.XrLabel2.Text = "Tanggal Faktur";
            // 
            // XrLabel8
            // 
            this.XrLabel8.LocationFloat = new DevExpress.Utils.PointFloat(93.05563F, 38.08332F);
            this.XrLabel8.Name = "XrLabel8";
            this.XrLabel8.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel8.SizeF = new System.Drawing.SizeF(139.4444F, 20.47224F);
            this.XrLabel8.Text = "Kode";
            // 
            // XrLabel15
            // 
            this.XrLabel15.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[namasupplier]")});
            this.XrLabel15.Font = new DevExpress.Drawing.DXFont("Times New Roman", 9.75F, DevExpress.Drawing.DXFontStyle.Bold);
            this.XrLabel15.LocationFloat = new DevExpress.Utils.PointFloat(0F, 17.99998F);
            this.XrLabel15.Name = "XrLabel15";
            this.XrLabel15.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel15.SizeF = new System.Drawing.SizeF(500.4358F, 18F);
            this.XrLabel15.StylePriority.UseFont = false;
            this.XrLabel15.Text = "XrLabel15";
            this.XrLabel15.TextFormatString = "NAMA SUPPLIER::{0}";
            // 
            // XrLine1
            // 
            this.XrLine1.LocationFloat = new DevExpress.Utils.PointFloat(93.05563F, 35.99998F);
            this.XrLine1.Name = "XrLine1";
            this.XrLine1.SizeF = new System.Drawing.SizeF(407.3802F, 2.083332F);
            // 
            // XrLabel3
            // 
            this.XrLabel3.LocationFloat = new DevExpress.Utils.PointFloat(56.66667F, 0F);
            this.XrLabel3.Multiline = true;
            this.XrLabel3.Name = "XrLabel3";
            this.XrLabel3.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this.XrLabel3.SizeF = new System.Drawing.SizeF(36.66667F, 17.5F);
            this.XrLabel3.Text = ">>";
            // 
            // XrLabel5
            // 
            this.XrLabel5.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[kodepi]")});
            this.XrLabel5.LocationFloat = new DevExpress.Utils.PointFloat(93.33334F, 0F);
            this.XrLabel5.Multiline = true;
            this.XrLabel5.Name = "XrLabel5";
            this.XrLabel5.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this.XrLabel5.SizeF = new System.Drawing.SizeF(139.1667F, 17.5F);
            this.XrLabel5.Text = "XrLabel5";
            // 
            // XrLabel6
            // 
            this.XrLabel6.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[netto]")});
            this.XrLabel6.LocationFloat = new DevExpress.Utils.PointFloat(373.4928F, 0F);
            this.XrLabel6.Multiline = true;
            this.XrLabel6.Name = "XrLabel6";
            this.XrLabel6.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this.XrLabel6.SizeF = new System.Drawing.SizeF(126.943F, 17.5F);
            this.XrLabel6.Text = "XrLabel6";
            this.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.XrLabel6.TextFormatString = "{0:#,#}";
            // 
            // XrLabel7
            // 
            this.XrLabel7.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "[tanggalmasuk]")});
            this.XrLabel7.LocationFloat = new DevExpress.Utils.PointFloat(232.5F, 0F);
            this.XrLabel7.Multiline = true;
            this.XrLabel7.Name = "XrLabel7";
            this.XrLabel7.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96F);
            this.XrLabel7.SizeF = new System.Drawing.SizeF(140.9928F, 17.5F);
            this.XrLabel7.Text = "XrLabel7";
            this.XrLabel7.TextFormatString = "{0:dd-MMM-yyyy}";
            // 
            // GroupFooter1
            // 
            this.GroupFooter1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.XrLabel10,
            this.XrLabel9,
            this.XrLine4,
            this.XrLine3});
            this.GroupFooter1.HeightF = 64.16666F;
            this.GroupFooter1.Name = "GroupFooter1";
            // 
            // XrLine3
            // 
            this.XrLine3.LocationFloat = new DevExpress.Utils.PointFloat(93.33334F, 0F);
            this.XrLine3.Name = "XrLine3";
            this.XrLine3.SizeF = new System.Drawing.SizeF(407.3802F, 3.77787F);
            // 
            // XrLine4
            // 
            this.XrLine4.LocationFloat = new DevExpress.Utils.PointFloat(93.33334F, 22.05546F);
            this.XrLine4.Name = "XrLine4";
            this.XrLine4.SizeF = new System.Drawing.SizeF(407.3802F, 3.77787F);
            // 
            // XrLabel9
            // 
            this.XrLabel9.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "sumSum([netto])")});
            this.XrLabel9.LocationFloat = new DevExpress.Utils.PointFloat(373.4928F, 4.55546F);
            this.XrLabel9.Multiline = true;
            this.XrLabel9.Name = "XrLabel9";
            this.XrLabel9.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel9.SizeF = new System.Drawing.SizeF(126.943F, 17.5F);
            XrSummary1.Running = DevExpress.XtraReports.UI.SummaryRunning.Group;
            this.XrLabel9.Summary = XrSummary1;
            this.XrLabel9.Text = "XrLabel6";
            this.XrLabel9.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.XrLabel9.TextFormatString = "{0:#,#}";
            // 
            // XrLabel10
            // 
            this.XrLabel10.LocationFloat = new DevExpress.Utils.PointFloat(93.33334F, 3.777873F);
            this.XrLabel10.Multiline = true;
            this.XrLabel10.Name = "XrLabel10";
            this.XrLabel10.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel10.SizeF = new System.Drawing.SizeF(139.1667F, 17.5F);
            this.XrLabel10.Text = "TOTAL";
            // 
            // ReportFooter
            // 
            this.ReportFooter.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] {
            this.XrLine5,
            this.XrLine6,
            this.XrLabel12,
            this.XrLabel13});
            this.ReportFooter.HeightF = 28.33333F;
            this.ReportFooter.Name = "ReportFooter";
            // 
            // XrLine5
            // 
            this.XrLine5.LocationFloat = new DevExpress.Utils.PointFloat(93.33334F, 0F);
            this.XrLine5.Name = "XrLine5";
            this.XrLine5.SizeF = new System.Drawing.SizeF(407.3802F, 3.77787F);
            // 
            // XrLine6
            // 
            this.XrLine6.LocationFloat = new DevExpress.Utils.PointFloat(93.33334F, 22.05546F);
            this.XrLine6.Name = "XrLine6";
            this.XrLine6.SizeF = new System.Drawing.SizeF(407.3802F, 3.77787F);
            // 
            // XrLabel12
            // 
            this.XrLabel12.ExpressionBindings.AddRange(new DevExpress.XtraReports.UI.ExpressionBinding[] {
            new DevExpress.XtraReports.UI.ExpressionBinding("BeforePrint", "Text", "sumSum([netto])")});
            this.XrLabel12.LocationFloat = new DevExpress.Utils.PointFloat(373.4928F, 4.55546F);
            this.XrLabel12.Multiline = true;
            this.XrLabel12.Name = "XrLabel12";
            this.XrLabel12.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel12.SizeF = new System.Drawing.SizeF(126.943F, 17.5F);
            XrSummary2.Running = DevExpress.XtraReports.UI.SummaryRunning.Report;
            this.XrLabel12.Summary = XrSummary2;
            this.XrLabel12.Text = "XrLabel6";
            this.XrLabel12.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            this.XrLabel12.TextFormatString = "{0:#,#}";
            // 
            // XrLabel13
            // 
            this.XrLabel13.LocationFloat = new DevExpress.Utils.PointFloat(93.33334F, 3.777873F);
            this.XrLabel13.Multiline = true;
            this.XrLabel13.Name = "XrLabel13";
            this.XrLabel13.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100F);
            this.XrLabel13.SizeF = new System.Drawing.SizeF(139.1667F, 17.5F);
            this.XrLabel13.Text = "TOTAL";
            // 
            // LAPORANHUTANGPERIODE
            // 
            this.Bands.AddRange(new DevExpress.XtraReports.UI.Band[] {
            this.Detail,
            this.TopMargin,
            this.BottomMargin,
            this.ReportHeaderBand1,
            this.GroupHeaderBand1,
            this.GroupHeaderBand2,
            this.GroupFooter1,
            this.ReportFooter});
            this.ComponentStorage.AddRange(new System.ComponentModel.IComponent[] {
            this.SqlDataSource1});
            this.DataMember = "vwhutangdasar2";
            this.DataSource = this.SqlDataSource1;
            this.Margins = new DevExpress.Drawing.DXMargins(25F, 25F, 24F, 36F);
            this.Parameters.AddRange(new DevExpress.XtraReports.Parameters.Parameter[] {
            this.namaperusahaan,
            this.daritanggal,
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
            ((System.ComponentModel.ISupportInitialize)(DocumentViewerRibbonController1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this)).EndInit();

        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.DetailBand Detail
        {
            get
            {
                return this._Detail;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Detail = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.TopMarginBand TopMargin
        {
            get
            {
                return this._TopMargin;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TopMargin = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.BottomMarginBand BottomMargin
        {
            get
            {
                return this._BottomMargin;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._BottomMargin = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRPageInfo XrPageInfo1
        {
            get
            {
                return this._XrPageInfo1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrPageInfo1 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRPageInfo XrPageInfo2
        {
            get
            {
                return this._XrPageInfo2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrPageInfo2 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.DataAccess.Sql.SqlDataSource SqlDataSource1
        {
            get
            {
                return this._SqlDataSource1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._SqlDataSource1 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.ReportHeaderBand ReportHeaderBand1
        {
            get
            {
                return this._ReportHeaderBand1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._ReportHeaderBand1 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.GroupHeaderBand GroupHeaderBand1
        {
            get
            {
                return this._GroupHeaderBand1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._GroupHeaderBand1 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.GroupHeaderBand GroupHeaderBand2
        {
            get
            {
                return this._GroupHeaderBand2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._GroupHeaderBand2 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRControlStyle Title
        {
            get
            {
                return this._Title;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Title = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRControlStyle GroupCaption3
        {
            get
            {
                return this._GroupCaption3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._GroupCaption3 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRControlStyle GroupData3
        {
            get
            {
                return this._GroupData3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._GroupData3 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRControlStyle DetailCaption3
        {
            get
            {
                return this._DetailCaption3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._DetailCaption3 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRControlStyle DetailData3
        {
            get
            {
                return this._DetailData3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._DetailData3 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRControlStyle DetailData3_Odd
        {
            get
            {
                return this._DetailData3_Odd;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._DetailData3_Odd = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRControlStyle DetailCaptionBackground3
        {
            get
            {
                return this._DetailCaptionBackground3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._DetailCaptionBackground3 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRControlStyle PageInfo
        {
            get
            {
                return this._PageInfo;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._PageInfo = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraPrinting.Preview.DocumentViewerRibbonController DocumentViewerRibbonController1
        {
            get
            {
                return this._DocumentViewerRibbonController1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._DocumentViewerRibbonController1 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.Parameters.Parameter namaperusahaan
        {
            get
            {
                return this._namaperusahaan;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._namaperusahaan = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.Parameters.Parameter daritanggal
        {
            get
            {
                return this._daritanggal;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._daritanggal = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.Parameters.Parameter sampaitanggal
        {
            get
            {
                return this._sampaitanggal;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sampaitanggal = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel30
        {
            get
            {
                return this._XrLabel30;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel30 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel29
        {
            get
            {
                return this._XrLabel29;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel29 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel28
        {
            get
            {
                return this._XrLabel28;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel28 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel1
        {
            get
            {
                return this._XrLabel1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel1 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel7
        {
            get
            {
                return this._XrLabel7;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel7 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel6
        {
            get
            {
                return this._XrLabel6;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel6 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel5
        {
            get
            {
                return this._XrLabel5;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel5 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel3
        {
            get
            {
                return this._XrLabel3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel3 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel11
        {
            get
            {
                return this._XrLabel11;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel11 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLine XrLine2
        {
            get
            {
                return this._XrLine2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLine2 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel4
        {
            get
            {
                return this._XrLabel4;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel4 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel2
        {
            get
            {
                return this._XrLabel2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel2 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel8
        {
            get
            {
                return this._XrLabel8;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel8 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel15
        {
            get
            {
                return this._XrLabel15;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel15 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLine XrLine1
        {
            get
            {
                return this._XrLine1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLine1 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.GroupFooterBand GroupFooter1
        {
            get
            {
                return this._GroupFooter1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._GroupFooter1 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel10
        {
            get
            {
                return this._XrLabel10;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel10 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel9
        {
            get
            {
                return this._XrLabel9;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel9 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLine XrLine4
        {
            get
            {
                return this._XrLine4;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLine4 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLine XrLine3
        {
            get
            {
                return this._XrLine3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLine3 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.ReportFooterBand ReportFooter
        {
            get
            {
                return this._ReportFooter;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._ReportFooter = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLine XrLine5
        {
            get
            {
                return this._XrLine5;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLine5 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLine XrLine6
        {
            get
            {
                return this._XrLine6;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLine6 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel12
        {
            get
            {
                return this._XrLabel12;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel12 = value;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel13
        {
            get
            {
                return this._XrLabel13;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._XrLabel13 = value;
            }
        }
    }
}
