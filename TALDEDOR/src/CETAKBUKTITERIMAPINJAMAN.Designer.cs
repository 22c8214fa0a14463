namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class CETAKBUKTITERIMAPINJAMAN : DevExpress.XtraReports.UI.XtraReport
    {
        public CETAKBUKTITERIMAPINJAMAN() : base()
        {
            InitializeComponent();
        }

        // XtraReport overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Designer
        // It can be modified using the Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(CETAKBUKTITERIMAPINJAMAN));
            Detail = new DevExpress.XtraReports.UI.DetailBand();
            TopMargin = new DevExpress.XtraReports.UI.TopMarginBand();
            BottomMargin = new DevExpress.XtraReports.UI.BottomMarginBand();
            SqlDataSource1 = new DevExpress.DataAccess.Sql.SqlDataSource();
            PageHeaderBand1 = new DevExpress.XtraReports.UI.PageHeaderBand();
            GroupHeaderBand1 = new DevExpress.XtraReports.UI.GroupHeaderBand();
            XrLabel16 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel17 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel18 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel19 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel20 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel21 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel22 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel23 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel24 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel26 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel27 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel28 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel29 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel30 = new DevExpress.XtraReports.UI.XRLabel();
            PageFooterBand1 = new DevExpress.XtraReports.UI.PageFooterBand();
            XrPageInfo1 = new DevExpress.XtraReports.UI.XRPageInfo();
            XrPageInfo2 = new DevExpress.XtraReports.UI.XRPageInfo();
            ReportHeaderBand1 = new DevExpress.XtraReports.UI.ReportHeaderBand();
            Title = new DevExpress.XtraReports.UI.XRControlStyle();
            FieldCaption = new DevExpress.XtraReports.UI.XRControlStyle();
            PageInfo = new DevExpress.XtraReports.UI.XRControlStyle();
            DataField = new DevExpress.XtraReports.UI.XRControlStyle();
            namaperusahaan = new DevExpress.XtraReports.Parameters.Parameter();
            XrLabel31 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel32 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel1 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel2 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel3 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel4 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel5 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel6 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel7 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel8 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel9 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel10 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel11 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel12 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel13 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel14 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel15 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel25 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel33 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel34 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel35 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel36 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel37 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel38 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel39 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel40 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel41 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel42 = new DevExpress.XtraReports.UI.XRLabel();
            ReportFooter = new DevExpress.XtraReports.UI.ReportFooterBand();
            GroupFooter1 = new DevExpress.XtraReports.UI.GroupFooterBand();
            terbilang = new DevExpress.XtraReports.Parameters.Parameter();
            XrLabel46 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel47 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel48 = new DevExpress.XtraReports.UI.XRLabel();
            XrLabel49 = new DevExpress.XtraReports.UI.XRLabel();
            ((System.ComponentModel.ISupportInitialize)this).BeginInit();
            //
            // Detail
            //
            Detail.HeightF = 0f;
            Detail.Name = "Detail";
            Detail.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0f);
            Detail.StyleName = "DataField";
            Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            //
            // TopMargin
            //
            TopMargin.HeightF = 35.16666f;
            TopMargin.Name = "TopMargin";
            TopMargin.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0f);
            TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            //
            // BottomMargin
            //
            BottomMargin.HeightF = 29.00004f;
            BottomMargin.Name = "BottomMargin";
            BottomMargin.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0f);
            BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            //
            // SqlDataSource1
            //
            SqlDataSource1.ConnectionName = "localhost_aposkoperasi_Connection 1";
            SqlDataSource1.Name = "SqlDataSource1";
            string q1 = "vwterimapinjaman";
            var t1 = new DevExpress.DataAccess.Sql.TableInfo() { Name = q1 };
            var c1 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "kodepinjaman" };
            var c2 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "tanggal" };
            var c3 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "kodepeminjam" };
            var c4 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "namapeminjam" };
            var c5 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "alamat" };
            var c6 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "jumlah" };
            var c7 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "lamabulan" };
            var c8 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "bunga" };
            var c9 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "angsuranpokok" };
            var c10 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "angsuranbunga" };
            var c11 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "totalangsuran" };
            var c12 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "biayaadm" };
            var c13 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "asuransi" };
            var c14 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "belanja" };
            var c15 = new DevExpress.DataAccess.Sql.ColumnInfo() { Name = "terima" };
            t1.SelectedColumns.AddRange(new DevExpress.DataAccess.Sql.ColumnInfo[] { c1, c2, c3, c4, c5, c6, c7, c8, c9, c10, c11, c12, c13, c14, c15 });
            var q = new DevExpress.DataAccess.Sql.TableQuery() { Name = q1 };
            q.Tables.AddRange(new DevExpress.DataAccess.Sql.TableInfo[] { t1 });
            SqlDataSource1.Queries.AddRange(new DevExpress.DataAccess.Sql.SqlQuery[] { q });
            SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable");
            //
            // PageHeaderBand1
            //
            PageHeaderBand1.HeightF = 0f;
            PageHeaderBand1.Name = "PageHeaderBand1";
            //
            // GroupHeaderBand1
            //
            GroupHeaderBand1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] { XrLabel42, XrLabel41, XrLabel40, XrLabel39, XrLabel38, XrLabel37, XrLabel36, XrLabel35, XrLabel34, XrLabel33, XrLabel25, XrLabel15, XrLabel14, XrLabel13, XrLabel12, XrLabel11, XrLabel10, XrLabel9, XrLabel8, XrLabel7, XrLabel6, XrLabel5, XrLabel4, XrLabel3, XrLabel2, XrLabel1, XrLabel16, XrLabel27, XrLabel28, XrLabel17, XrLabel24, XrLabel26, XrLabel23, XrLabel18, XrLabel19, XrLabel30, XrLabel29, XrLabel20, XrLabel21, XrLabel22 });
            GroupHeaderBand1.GroupFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] { new DevExpress.XtraReports.UI.GroupField("kodepinjaman", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending) });
            GroupHeaderBand1.HeightF = 292.6667f;
            GroupHeaderBand1.Name = "GroupHeaderBand1";
            GroupHeaderBand1.StyleName = "DataField";
            //
            // XrLabel16
            //
            XrLabel16.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.kodepinjaman") });
            XrLabel16.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10.0f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel16.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 0f);
            XrLabel16.Name = "XrLabel16";
            XrLabel16.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel16.SizeF = new System.Drawing.SizeF(336.4589f, 18f);
            XrLabel16.StylePriority.UseFont = false;
            XrLabel16.Text = "XrLabel16";
            //
            // XrLabel17
            //
            XrLabel17.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.alamat") });
            XrLabel17.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 36.00001f);
            XrLabel17.Name = "XrLabel17";
            XrLabel17.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel17.SizeF = new System.Drawing.SizeF(632.8333f, 38.33339f);
            XrLabel17.Text = "XrLabel17";
            //
            // XrLabel18
            //
            XrLabel18.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.angsuranbunga", "{0:#,#}") });
            XrLabel18.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 167.0001f);
            XrLabel18.Name = "XrLabel18";
            XrLabel18.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel18.SizeF = new System.Drawing.SizeF(129.4795f, 18f);
            XrLabel18.Text = "XrLabel18";
            //
            // XrLabel19
            //
            XrLabel19.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.angsuranpokok", "{0:#,#}") });
            XrLabel19.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 149.0001f);
            XrLabel19.Name = "XrLabel19";
            XrLabel19.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel19.SizeF = new System.Drawing.SizeF(129.4795f, 18f);
            XrLabel19.Text = "XrLabel19";
            //
            // XrLabel20
            //
            XrLabel20.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.asuransi", "{0:#,#}") });
            XrLabel20.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 256.6667f);
            XrLabel20.Name = "XrLabel20";
            XrLabel20.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel20.SizeF = new System.Drawing.SizeF(129.4795f, 18.00002f);
            XrLabel20.Text = "XrLabel20";
            //
            // XrLabel21
            //
            XrLabel21.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.belanja", "{0:#,#}") });
            XrLabel21.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 238.6667f);
            XrLabel21.Name = "XrLabel21";
            XrLabel21.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel21.SizeF = new System.Drawing.SizeF(129.4795f, 18f);
            XrLabel21.Text = "XrLabel21";
            //
            // XrLabel22
            //
            XrLabel22.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.biayaadm", "{0:#,#}") });
            XrLabel22.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 220.6667f);
            XrLabel22.Name = "XrLabel22";
            XrLabel22.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel22.SizeF = new System.Drawing.SizeF(129.4795f, 18.00002f);
            XrLabel22.Text = "XrLabel22";
            //
            // XrLabel23
            //
            XrLabel23.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.bunga", "{0} %") });
            XrLabel23.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 110.3334f);
            XrLabel23.Name = "XrLabel23";
            XrLabel23.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel23.SizeF = new System.Drawing.SizeF(129.4795f, 17.99999f);
            XrLabel23.Text = "XrLabel23";
            //
            // XrLabel24
            //
            XrLabel24.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.jumlah", "{0:#,#}") });
            XrLabel24.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 74.3334f);
            XrLabel24.Name = "XrLabel24";
            XrLabel24.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel24.SizeF = new System.Drawing.SizeF(129.4795f, 18f);
            XrLabel24.Text = "XrLabel24";
            //
            // XrLabel26
            //
            XrLabel26.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.lamabulan", "{0:#,#}") });
            XrLabel26.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 92.33343f);
            XrLabel26.Name = "XrLabel26";
            XrLabel26.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel26.SizeF = new System.Drawing.SizeF(129.4795f, 18f);
            XrLabel26.Text = "XrLabel26";
            //
            // XrLabel27
            //
            XrLabel27.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.namapeminjam") });
            XrLabel27.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 18.00001f);
            XrLabel27.Name = "XrLabel27";
            XrLabel27.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel27.SizeF = new System.Drawing.SizeF(336.4589f, 18f);
            XrLabel27.Text = "XrLabel27";
            //
            // XrLabel28
            //
            XrLabel28.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.tanggal", "{0:dd-MMM-yyyy}") });
            XrLabel28.LocationFloat = new DevExpress.Utils.PointFloat(574.5665f, 0f);
            XrLabel28.Name = "XrLabel28";
            XrLabel28.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel28.SizeF = new System.Drawing.SizeF(177.4335f, 18f);
            XrLabel28.Text = "XrLabel28";
            //
            // XrLabel29
            //
            XrLabel29.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.terima", "{0:#,#}") });
            XrLabel29.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10.0f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel29.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 274.6667f);
            XrLabel29.Name = "XrLabel29";
            XrLabel29.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel29.SizeF = new System.Drawing.SizeF(129.4795f, 18f);
            XrLabel29.StylePriority.UseFont = false;
            XrLabel29.Text = "XrLabel29";
            //
            // XrLabel30
            //
            XrLabel30.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwterimapinjaman.totalangsuran", "{0:#,#}") });
            XrLabel30.LocationFloat = new DevExpress.Utils.PointFloat(119.1667f, 185f);
            XrLabel30.Name = "XrLabel30";
            XrLabel30.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel30.SizeF = new System.Drawing.SizeF(129.4795f, 18f);
            XrLabel30.Text = "XrLabel30";
            //
            // PageFooterBand1
            //
            PageFooterBand1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] { XrPageInfo1, XrPageInfo2 });
            PageFooterBand1.HeightF = 28f;
            PageFooterBand1.Name = "PageFooterBand1";
            //
            // XrPageInfo1
            //
            XrPageInfo1.LocationFloat = new DevExpress.Utils.PointFloat(5f, 5f);
            XrPageInfo1.Name = "XrPageInfo1";
            XrPageInfo1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime;
            XrPageInfo1.SizeF = new System.Drawing.SizeF(315f, 23f);
            XrPageInfo1.StyleName = "PageInfo";
            //
            // XrPageInfo2
            //
            XrPageInfo2.Format = "Page {0} of {1}";
            XrPageInfo2.LocationFloat = new DevExpress.Utils.PointFloat(436f, 5f);
            XrPageInfo2.Name = "XrPageInfo2";
            XrPageInfo2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrPageInfo2.SizeF = new System.Drawing.SizeF(315f, 23f);
            XrPageInfo2.StyleName = "PageInfo";
            XrPageInfo2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
            //
            // ReportHeaderBand1
            //
            ReportHeaderBand1.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] { XrLabel32, XrLabel31 });
            ReportHeaderBand1.HeightF = 53.83334f;
            ReportHeaderBand1.Name = "ReportHeaderBand1";
            //
            // Title
            //
            Title.BackColor = System.Drawing.Color.Transparent;
            Title.BorderColor = System.Drawing.Color.Black;
            Title.Borders = DevExpress.XtraPrinting.BorderSide.None;
            Title.BorderWidth = 1f;
            Title.Font = new DevExpress.Drawing.DXFont("Times New Roman", 20f, DevExpress.Drawing.DXFontStyle.Bold);
            Title.ForeColor = System.Drawing.Color.Maroon;
            Title.Name = "Title";
            //
            // FieldCaption
            //
            FieldCaption.BackColor = System.Drawing.Color.Transparent;
            FieldCaption.BorderColor = System.Drawing.Color.Black;
            FieldCaption.Borders = DevExpress.XtraPrinting.BorderSide.None;
            FieldCaption.BorderWidth = 1f;
            FieldCaption.Font = new DevExpress.Drawing.DXFont("Arial", 10f, DevExpress.Drawing.DXFontStyle.Bold);
            FieldCaption.ForeColor = System.Drawing.Color.Maroon;
            FieldCaption.Name = "FieldCaption";
            //
            // PageInfo
            //
            PageInfo.BackColor = System.Drawing.Color.Transparent;
            PageInfo.BorderColor = System.Drawing.Color.Black;
            PageInfo.Borders = DevExpress.XtraPrinting.BorderSide.None;
            PageInfo.BorderWidth = 1f;
            PageInfo.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10f, DevExpress.Drawing.DXFontStyle.Bold);
            PageInfo.ForeColor = System.Drawing.Color.Black;
            PageInfo.Name = "PageInfo";
            //
            // DataField
            //
            DataField.BackColor = System.Drawing.Color.Transparent;
            DataField.BorderColor = System.Drawing.Color.Black;
            DataField.Borders = DevExpress.XtraPrinting.BorderSide.None;
            DataField.BorderWidth = 1f;
            DataField.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10f, DevExpress.Drawing.DXFontStyle.Regular);
            DataField.ForeColor = System.Drawing.Color.Black;
            DataField.Name = "DataField";
            DataField.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            //
            // namaperusahaan
            //
            namaperusahaan.Description = "namaperusahaan";
            namaperusahaan.Name = "namaperusahaan";
            //
            // XrLabel31
            //
            XrLabel31.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding(namaperusahaan, "Text", "") });
            XrLabel31.Font = new DevExpress.Drawing.DXFont("Times New Roman", 14f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel31.LocationFloat = new DevExpress.Utils.PointFloat(0f, 0f);
            XrLabel31.Name = "XrLabel31";
            XrLabel31.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0f);
            XrLabel31.SizeF = new System.Drawing.SizeF(344.16f, 24.66667f);
            XrLabel31.StylePriority.UseFont = false;
            XrLabel31.Text = "XrLabel31";
            //
            // XrLabel32
            //
            XrLabel32.Font = new DevExpress.Drawing.DXFont("Times New Roman", 12f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel32.LocationFloat = new DevExpress.Utils.PointFloat(248.6461f, 24.66667f);
            XrLabel32.Name = "XrLabel32";
            XrLabel32.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0f);
            XrLabel32.SizeF = new System.Drawing.SizeF(250.8333f, 23f);
            XrLabel32.StylePriority.UseFont = false;
            XrLabel32.StylePriority.UseTextAlignment = false;
            XrLabel32.Text = "BUKTI TERIMA PINJAMAN";
            XrLabel32.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            //
            // XrLabel1
            //
            XrLabel1.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel1.LocationFloat = new DevExpress.Utils.PointFloat(0f, 0f);
            XrLabel1.Name = "XrLabel1";
            XrLabel1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0f);
            XrLabel1.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel1.StylePriority.UseFont = false;
            XrLabel1.Text = "Kode Pinjaman";
            //
            // XrLabel2
            //
            XrLabel2.LocationFloat = new DevExpress.Utils.PointFloat(0f, 18.00001f);
            XrLabel2.Name = "XrLabel2";
            XrLabel2.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel2.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel2.Text = "Nama Peminjam";
            //
            // XrLabel3
            //
            XrLabel3.LocationFloat = new DevExpress.Utils.PointFloat(0f, 36.00001f);
            XrLabel3.Name = "XrLabel3";
            XrLabel3.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel3.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel3.Text = "Alamat";
            //
            // XrLabel4
            //
            XrLabel4.LocationFloat = new DevExpress.Utils.PointFloat(0f, 74.3334f);
            XrLabel4.Name = "XrLabel4";
            XrLabel4.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel4.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel4.Text = "Jumlah";
            //
            // XrLabel5
            //
            XrLabel5.LocationFloat = new DevExpress.Utils.PointFloat(0f, 92.3334f);
            XrLabel5.Name = "XrLabel5";
            XrLabel5.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel5.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel5.Text = "Lama";
            //
            // XrLabel6
            //
            XrLabel6.LocationFloat = new DevExpress.Utils.PointFloat(0f, 110.3334f);
            XrLabel6.Name = "XrLabel6";
            XrLabel6.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel6.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel6.Text = "Persen / Bulan";
            //
            // XrLabel7
            //
            XrLabel7.LocationFloat = new DevExpress.Utils.PointFloat(0f, 149.0001f);
            XrLabel7.Name = "XrLabel7";
            XrLabel7.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel7.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel7.Text = "Angsuran Pokok";
            //
            // XrLabel8
            //
            XrLabel8.LocationFloat = new DevExpress.Utils.PointFloat(0f, 167.0001f);
            XrLabel8.Name = "XrLabel8";
            XrLabel8.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel8.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel8.Text = "Angsuran Bunga";
            //
            // XrLabel9
            //
            XrLabel9.LocationFloat = new DevExpress.Utils.PointFloat(0f, 185.0001f);
            XrLabel9.Name = "XrLabel9";
            XrLabel9.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel9.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel9.Text = "Total Angsuran";
            //
            // XrLabel10
            //
            XrLabel10.LocationFloat = new DevExpress.Utils.PointFloat(0f, 220.6667f);
            XrLabel10.Name = "XrLabel10";
            XrLabel10.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel10.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel10.Text = "Biaya Admin";
            //
            // XrLabel11
            //
            XrLabel11.LocationFloat = new DevExpress.Utils.PointFloat(0f, 238.6667f);
            XrLabel11.Name = "XrLabel11";
            XrLabel11.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel11.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel11.Text = "Biaya Belanja";
            //
            // XrLabel12
            //
            XrLabel12.LocationFloat = new DevExpress.Utils.PointFloat(0f, 256.6667f);
            XrLabel12.Name = "XrLabel12";
            XrLabel12.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel12.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel12.Text = "Asuransi";
            //
            // XrLabel13
            //
            XrLabel13.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel13.LocationFloat = new DevExpress.Utils.PointFloat(0f, 274.6667f);
            XrLabel13.Name = "XrLabel13";
            XrLabel13.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel13.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel13.StylePriority.UseFont = false;
            XrLabel13.Text = "Total Terima";
            //
            // XrLabel14
            //
            XrLabel14.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel14.LocationFloat = new DevExpress.Utils.PointFloat(100f, 0f);
            XrLabel14.Name = "XrLabel14";
            XrLabel14.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 96.0f);
            XrLabel14.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel14.StylePriority.UseFont = false;
            XrLabel14.Text = ":";
            //
            // XrLabel15
            //
            XrLabel15.LocationFloat = new DevExpress.Utils.PointFloat(100f, 18.00001f);
            XrLabel15.Name = "XrLabel15";
            XrLabel15.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel15.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel15.Text = ":";
            //
            // XrLabel25
            //
            XrLabel25.LocationFloat = new DevExpress.Utils.PointFloat(100f, 36.00001f);
            XrLabel25.Name = "XrLabel25";
            XrLabel25.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel25.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel25.Text = ":";
            //
            // XrLabel33
            //
            XrLabel33.LocationFloat = new DevExpress.Utils.PointFloat(100f, 74.3334f);
            XrLabel33.Name = "XrLabel33";
            XrLabel33.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel33.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel33.Text = ":";
            //
            // XrLabel34
            //
            XrLabel34.LocationFloat = new DevExpress.Utils.PointFloat(100f, 92.33343f);
            XrLabel34.Name = "XrLabel34";
            XrLabel34.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel34.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel34.Text = ":";
            //
            // XrLabel35
            //
            XrLabel35.LocationFloat = new DevExpress.Utils.PointFloat(100f, 110.3334f);
            XrLabel35.Name = "XrLabel35";
            XrLabel35.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel35.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel35.Text = ":";
            //
            // XrLabel36
            //
            XrLabel36.LocationFloat = new DevExpress.Utils.PointFloat(100f, 149.0001f);
            XrLabel36.Name = "XrLabel36";
            XrLabel36.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel36.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel36.Text = ":";
            //
            // XrLabel37
            //
            XrLabel37.LocationFloat = new DevExpress.Utils.PointFloat(100f, 167.0001f);
            XrLabel37.Name = "XrLabel37";
            XrLabel37.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel37.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel37.Text = ":";
            //
            // XrLabel38
            //
            XrLabel38.LocationFloat = new DevExpress.Utils.PointFloat(100f, 185.0001f);
            XrLabel38.Name = "XrLabel38";
            XrLabel38.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel38.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel38.Text = ":";
            //
            // XrLabel39
            //
            XrLabel39.LocationFloat = new DevExpress.Utils.PointFloat(100f, 220.6667f);
            XrLabel39.Name = "XrLabel39";
            XrLabel39.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel39.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel39.Text = ":";
            //
            // XrLabel40
            //
            XrLabel40.LocationFloat = new DevExpress.Utils.PointFloat(100f, 238.6667f);
            XrLabel40.Name = "XrLabel40";
            XrLabel40.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel40.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel40.Text = ":";
            //
            // XrLabel41
            //
            XrLabel41.LocationFloat = new DevExpress.Utils.PointFloat(100f, 256.6667f);
            XrLabel41.Name = "XrLabel41";
            XrLabel41.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel41.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel41.Text = ":";
            //
            // XrLabel42
            //
            XrLabel42.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel42.LocationFloat = new DevExpress.Utils.PointFloat(100f, 274.6667f);
            XrLabel42.Name = "XrLabel42";
            XrLabel42.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel42.SizeF = new System.Drawing.SizeF(19.16666f, 18.00001f);
            XrLabel42.StylePriority.UseFont = false;
            XrLabel42.Text = ":";
            //
            // ReportFooter
            //
            ReportFooter.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] { XrLabel46, XrLabel47, XrLabel48, XrLabel49 });
            ReportFooter.HeightF = 86.66669f;
            ReportFooter.Name = "ReportFooter";
            ReportFooter.PrintAtBottom = true;
            //
            // GroupFooter1
            //
            GroupFooter1.HeightF = 0f;
            GroupFooter1.Name = "GroupFooter1";
            //
            // terbilang
            //
            terbilang.Description = "terbilang";
            terbilang.Name = "terbilang";
            //
            // XrLabel46
            //
            XrLabel46.LocationFloat = new DevExpress.Utils.PointFloat(89.9086f, 0f);
            XrLabel46.Name = "XrLabel46";
            XrLabel46.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel46.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel46.StylePriority.UseTextAlignment = false;
            XrLabel46.Text = "Teller,";
            XrLabel46.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            //
            // XrLabel47
            //
            XrLabel47.LocationFloat = new DevExpress.Utils.PointFloat(574.5665f, 0f);
            XrLabel47.Name = "XrLabel47";
            XrLabel47.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel47.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel47.StylePriority.UseTextAlignment = false;
            XrLabel47.Text = "Peminjam,";
            XrLabel47.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            //
            // XrLabel48
            //
            XrLabel48.LocationFloat = new DevExpress.Utils.PointFloat(574.5665f, 68.66669f);
            XrLabel48.Name = "XrLabel48";
            XrLabel48.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel48.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel48.StylePriority.UseTextAlignment = false;
            XrLabel48.Text = "(.........................)";
            XrLabel48.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            //
            // XrLabel49
            //
            XrLabel49.LocationFloat = new DevExpress.Utils.PointFloat(89.9086f, 68.66669f);
            XrLabel49.Name = "XrLabel49";
            XrLabel49.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0f);
            XrLabel49.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel49.StylePriority.UseTextAlignment = false;
            XrLabel49.Text = "(.........................)";
            XrLabel49.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
            // 
            // CETAKBUKTITERIMAPINJAMAN
            //
            Bands.AddRange(new DevExpress.XtraReports.UI.Band[] { Detail, TopMargin, BottomMargin, PageHeaderBand1, GroupHeaderBand1, PageFooterBand1, ReportHeaderBand1, ReportFooter, GroupFooter1 });
            ComponentStorage.AddRange(new System.ComponentModel.IComponent[] { SqlDataSource1 });
            DataMember = "vwterimapinjaman";
            DataSource = SqlDataSource1;
            Margins = new DevExpress.Drawing.DXMargins(50f, 48f, 35f, 29f);
            PageHeight = 550;
            PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Custom;
            Parameters.AddRange(new DevExpress.XtraReports.Parameters.Parameter[] { namaperusahaan, terbilang });
            ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic;
            StyleSheet.AddRange(new DevExpress.XtraReports.UI.XRControlStyle[] { Title, FieldCaption, PageInfo, DataField });
            Version = "15.2";
            ((System.ComponentModel.ISupportInitialize)this).EndInit();
        }

        internal DevExpress.XtraReports.UI.DetailBand Detail;
        internal DevExpress.XtraReports.UI.TopMarginBand TopMargin;
        internal DevExpress.XtraReports.UI.BottomMarginBand BottomMargin;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel17;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel18;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel19;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel20;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel21;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel22;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel23;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel24;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel26;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel27;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel28;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel29;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel30;
        internal DevExpress.DataAccess.Sql.SqlDataSource SqlDataSource1;
        internal DevExpress.XtraReports.UI.PageHeaderBand PageHeaderBand1;
        internal DevExpress.XtraReports.UI.GroupHeaderBand GroupHeaderBand1;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel16;
        internal DevExpress.XtraReports.UI.PageFooterBand PageFooterBand1;
        internal DevExpress.XtraReports.UI.XRPageInfo XrPageInfo1;
        internal DevExpress.XtraReports.UI.XRPageInfo XrPageInfo2;
        internal DevExpress.XtraReports.UI.ReportHeaderBand ReportHeaderBand1;
        internal DevExpress.XtraReports.UI.XRControlStyle Title;
        internal DevExpress.XtraReports.UI.XRControlStyle FieldCaption;
        internal DevExpress.XtraReports.UI.XRControlStyle PageInfo;
        internal DevExpress.XtraReports.UI.XRControlStyle DataField;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel32;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel31;
        internal DevExpress.XtraReports.Parameters.Parameter namaperusahaan;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel42;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel41;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel40;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel39;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel38;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel37;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel36;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel35;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel34;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel33;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel25;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel15;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel14;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel13;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel12;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel11;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel10;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel9;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel8;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel7;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel6;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel5;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel4;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel3;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel2;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel1;
        internal DevExpress.XtraReports.UI.ReportFooterBand ReportFooter;
        internal DevExpress.XtraReports.UI.GroupFooterBand GroupFooter1;
        internal DevExpress.XtraReports.Parameters.Parameter terbilang;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel46;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel47;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel48;
        internal DevExpress.XtraReports.UI.XRLabel XrLabel49;
    }
}
