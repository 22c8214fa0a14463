/*
 * Defines a DevExpress report that prints one receipt block per record of the SQL view
 * vwbuktitarikan. SqlDataSource1 reads eight columns from that view, and the report groups rows by
 * kodetarikkan. Each group header shows the code and the date, the detail band shows the member
 * and amount fields, and the group footer shows the terbilang parameter. Everything is built in
 * InitializeComponent, which the constructor calls.
 */
using DevExpress.Drawing;
using DevExpress.XtraPrinting;
using DevExpress.XtraReports.Parameters;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;

namespace TALDEDOR
{
    [DesignerGenerated()]
    public class CETAKBUKTITARIKKAN : XtraReport
    {
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// The namaperusahaan and terbilang parameters get no values here, so the caller must set
        /// them before the document is created.
        /// </summary>
        public CETAKBUKTITARIKKAN()
        {
            InitializeComponent();
        }

        //XtraReport overrides dispose so that the component list is cleaned up.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // components owns SqlDataSource1, because the data source was created with that
            // container, so disposing components also releases the data source.
            if (disposing && components != null)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        // NOTE: The following procedure is required by the Designer
        // It can be modified using the Designer.
        // Do not modify it using the source code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            var tableQuery1 = new DevExpress.DataAccess.Sql.TableQuery();
            var tableInfo1 = new DevExpress.DataAccess.Sql.TableInfo();
            var columnInfo1 = new DevExpress.DataAccess.Sql.ColumnInfo();
            var columnInfo2 = new DevExpress.DataAccess.Sql.ColumnInfo();
            var columnInfo3 = new DevExpress.DataAccess.Sql.ColumnInfo();
            var columnInfo4 = new DevExpress.DataAccess.Sql.ColumnInfo();
            var columnInfo5 = new DevExpress.DataAccess.Sql.ColumnInfo();
            var columnInfo6 = new DevExpress.DataAccess.Sql.ColumnInfo();
            var columnInfo7 = new DevExpress.DataAccess.Sql.ColumnInfo();
            var columnInfo8 = new DevExpress.DataAccess.Sql.ColumnInfo();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(CETAKBUKTITARIKKAN));
            Detail = new DetailBand();
            TopMargin = new TopMarginBand();
            BottomMargin = new BottomMarginBand();
            SqlDataSource1 = new DevExpress.DataAccess.Sql.SqlDataSource(components);
            PageHeaderBand1 = new PageHeaderBand();
            GroupHeaderBand1 = new GroupHeaderBand();
            XrLabel9 = new XRLabel();
            XrLabel10 = new XRLabel();
            XrLabel11 = new XRLabel();
            XrLabel12 = new XRLabel();
            XrLabel14 = new XRLabel();
            XrLabel15 = new XRLabel();
            PageFooterBand1 = new PageFooterBand();
            XrPageInfo1 = new XRPageInfo();
            Title = new XRControlStyle();
            FieldCaption = new XRControlStyle();
            PageInfo = new XRControlStyle();
            DataField = new XRControlStyle();
            ReportHeaderBand1 = new ReportHeaderBand();
            namaperusahaan = new Parameter();
            terbilang = new Parameter();
            XrLabel1 = new XRLabel();
            XrLabel2 = new XRLabel();
            XrLabel3 = new XRLabel();
            XrLabel4 = new XRLabel();
            XrLabel5 = new XRLabel();
            XrLabel6 = new XRLabel();
            XrLabel7 = new XRLabel();
            XrLabel8 = new XRLabel();
            XrLabel13 = new XRLabel();
            XrLabel16 = new XRLabel();
            XrLabel17 = new XRLabel();
            XrLabel18 = new XRLabel();
            GroupFooter1 = new GroupFooterBand();
            ReportFooter = new ReportFooterBand();
            XrLabel25 = new XRLabel();
            XrLabel23 = new XRLabel();
            XrLabel22 = new XRLabel();
            XrLabel24 = new XRLabel();
            XrLabel19 = new XRLabel();
            XrLabel20 = new XRLabel();
            XrLabel21 = new XRLabel();
            ((System.ComponentModel.ISupportInitialize)this).BeginInit();
            // 
            // Detail
            // 
            Detail.Controls.AddRange(new XRControl[] { XrLabel18, XrLabel17, XrLabel7, XrLabel6, XrLabel5, XrLabel4, XrLabel10, XrLabel11, XrLabel12, XrLabel14, XrLabel13, XrLabel16 });
            Detail.HeightF = 93.83331f;
            Detail.Name = "Detail";
            Detail.Padding = new PaddingInfo(0, 0, 0, 0, 100f);
            Detail.StyleName = "DataField";
            Detail.TextAlignment = TextAlignment.TopLeft;
            // 
            // TopMargin
            // 
            TopMargin.HeightF = 38f;
            TopMargin.Name = "TopMargin";
            TopMargin.Padding = new PaddingInfo(0, 0, 0, 0, 100f);
            TopMargin.TextAlignment = TextAlignment.TopLeft;
            // 
            // BottomMargin
            // 
            BottomMargin.HeightF = 41f;
            BottomMargin.Name = "BottomMargin";
            BottomMargin.Padding = new PaddingInfo(0, 0, 0, 0, 100f);
            BottomMargin.TextAlignment = TextAlignment.TopLeft;
            // 
            // SqlDataSource1
            // 
            SqlDataSource1.ConnectionName = "localhost_aposkoperasi_Connection 1";
            SqlDataSource1.Name = "SqlDataSource1";
            tableQuery1.Name = "vwbuktitarikan";
            tableInfo1.Name = "vwbuktitarikan";
            columnInfo1.Name = "kodetarikkan";
            columnInfo2.Name = "tanggal";
            columnInfo3.Name = "kodejenissimpanan";
            columnInfo4.Name = "jenissimpanan";
            columnInfo5.Name = "kodeanggota";
            columnInfo6.Name = "namaanggota";
            columnInfo7.Name = "unitkerja";
            columnInfo8.Name = "jumlah";
            tableInfo1.SelectedColumns.AddRange(new DevExpress.DataAccess.Sql.ColumnInfo[] { columnInfo1, columnInfo2, columnInfo3, columnInfo4, columnInfo5, columnInfo6, columnInfo7, columnInfo8 });
            tableQuery1.Tables.AddRange(new DevExpress.DataAccess.Sql.TableInfo[] { tableInfo1 });
            SqlDataSource1.Queries.AddRange(new DevExpress.DataAccess.Sql.SqlQuery[] { tableQuery1 });
            SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable");
            // 
            // PageHeaderBand1
            // 
            PageHeaderBand1.HeightF = 17.33332f;
            PageHeaderBand1.Name = "PageHeaderBand1";
            // 
            // GroupHeaderBand1
            // 
            GroupHeaderBand1.Controls.AddRange(new XRControl[] { XrLabel8, XrLabel3, XrLabel9, XrLabel15 });
            GroupHeaderBand1.GroupFields.AddRange(new DevExpress.XtraReports.UI.GroupField[] { new DevExpress.XtraReports.UI.GroupField("kodetarikkan", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending) });
            GroupHeaderBand1.HeightF = 76.33334f;
            GroupHeaderBand1.Name = "GroupHeaderBand1";
            GroupHeaderBand1.StyleName = "DataField";
            // 
            // XrLabel9
            // 
            XrLabel9.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwbuktitarikan.kodetarikkan") });
            XrLabel9.LocationFloat = new DevExpress.Utils.PointFloat(125f, 59.16667f);
            XrLabel9.Name = "XrLabel9";
            XrLabel9.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel9.SizeF = new System.Drawing.SizeF(302.4296f, 17.16665f);
            XrLabel9.Text = "XrLabel9";
            // 
            // XrLabel10
            // 
            XrLabel10.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwbuktitarikan.jenissimpanan") });
            XrLabel10.LocationFloat = new DevExpress.Utils.PointFloat(125f, 0f);
            XrLabel10.Name = "XrLabel10";
            XrLabel10.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
            XrLabel10.SizeF = new System.Drawing.SizeF(374.0963f, 18f);
            XrLabel10.Text = "XrLabel10";
            // 
            // XrLabel11
            // 
            XrLabel11.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwbuktitarikan.jumlah", "{0:Rp #,###.##}") });
            XrLabel11.Font = new DXFont("Times New Roman", 12f, DXFontStyle.Bold);
            XrLabel11.LocationFloat = new DevExpress.Utils.PointFloat(125f, 65.83334f);
            XrLabel11.Name = "XrLabel11";
            XrLabel11.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
            XrLabel11.SizeF = new System.Drawing.SizeF(228.3333f, 27.99997f);
            XrLabel11.StylePriority.UseFont = false;
            XrLabel11.StylePriority.UseTextAlignment = false;
            XrLabel11.Text = "XrLabel11";
            XrLabel11.TextAlignment = TextAlignment.TopRight;
            // 
            // XrLabel12
            // 
            XrLabel12.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwbuktitarikan.kodeanggota") });
            XrLabel12.LocationFloat = new DevExpress.Utils.PointFloat(125f, 18.00001f);
            XrLabel12.Name = "XrLabel12";
            XrLabel12.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
            XrLabel12.SizeF = new System.Drawing.SizeF(374.0963f, 18f);
            XrLabel12.Text = "XrLabel12";
            // 
            // XrLabel14
            // 
            XrLabel14.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwbuktitarikan.namaanggota") });
            XrLabel14.LocationFloat = new DevExpress.Utils.PointFloat(125f, 36.00001f);
            XrLabel14.Name = "XrLabel14";
            XrLabel14.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
            XrLabel14.SizeF = new System.Drawing.SizeF(374.0963f, 18f);
            XrLabel14.Text = "XrLabel14";
            // 
            // XrLabel15
            // 
            XrLabel15.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding("Text", null, "vwbuktitarikan.tanggal", "{0:dd-MMM-yyyy}") });
            XrLabel15.LocationFloat = new DevExpress.Utils.PointFloat(586.2149f, 0f);
            XrLabel15.Name = "XrLabel15";
            XrLabel15.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel15.SizeF = new System.Drawing.SizeF(162.7851f, 18f);
            XrLabel15.Text = "XrLabel15";
            // 
            // PageFooterBand1
            // 
            PageFooterBand1.Controls.AddRange(new XRControl[] { XrPageInfo1 });
            PageFooterBand1.HeightF = 28f;
            PageFooterBand1.Name = "PageFooterBand1";
            // 
            // XrPageInfo1
            // 
            XrPageInfo1.Format = "Tanggal Cetak {0}";
            XrPageInfo1.LocationFloat = new DevExpress.Utils.PointFloat(5f, 5f);
            XrPageInfo1.Name = "XrPageInfo1";
            XrPageInfo1.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime;
            XrPageInfo1.SizeF = new System.Drawing.SizeF(315f, 23f);
            XrPageInfo1.StyleName = "PageInfo";
            // 
            // Title
            // 
            Title.BackColor = Color.Transparent;
            Title.BorderColor = Color.Black;
            Title.Borders = DevExpress.XtraPrinting.BorderSide.None;
            Title.BorderWidth = 1f;
            Title.Font = new DXFont("Times New Roman", 20f, DXFontStyle.Bold);
            Title.ForeColor = Color.Maroon;
            Title.Name = "Title";
            // 
            // FieldCaption
            // 
            FieldCaption.BackColor = Color.Transparent;
            FieldCaption.BorderColor = Color.Black;
            FieldCaption.Borders = DevExpress.XtraPrinting.BorderSide.None;
            FieldCaption.BorderWidth = 1f;
            FieldCaption.Font = new DXFont("Arial", 10f, DXFontStyle.Bold);
            FieldCaption.ForeColor = Color.Maroon;
            FieldCaption.Name = "FieldCaption";
            // 
            // PageInfo
            // 
            PageInfo.BackColor = Color.Transparent;
            PageInfo.BorderColor = Color.Black;
            PageInfo.Borders = DevExpress.XtraPrinting.BorderSide.None;
            PageInfo.BorderWidth = 1f;
            PageInfo.Font = new DXFont("Times New Roman", 10f, DXFontStyle.Bold);
            PageInfo.ForeColor = Color.Black;
            PageInfo.Name = "PageInfo";
            // 
            // DataField
            // 
            DataField.BackColor = Color.Transparent;
            DataField.BorderColor = Color.Black;
            DataField.Borders = DevExpress.XtraPrinting.BorderSide.None;
            DataField.BorderWidth = 1f;
            DataField.Font = new DXFont("Times New Roman", 10f);
            DataField.ForeColor = Color.Black;
            DataField.Name = "DataField";
            DataField.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            // 
            // ReportHeaderBand1
            // 
            ReportHeaderBand1.Controls.AddRange(new XRControl[] { XrLabel2, XrLabel1 });
            ReportHeaderBand1.HeightF = 41.33334f;
            ReportHeaderBand1.Name = "ReportHeaderBand1";
            // 
            // namaperusahaan
            // 
            namaperusahaan.Description = "namaperusahaan";
            namaperusahaan.Name = "namaperusahaan";
            // 
            // terbilang
            // 
            terbilang.Description = "terbilang";
            terbilang.Name = "terbilang";
            // 
            // XrLabel1
            // 
            XrLabel1.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding(namaperusahaan, "Text", "") });
            XrLabel1.Font = new DXFont("Times New Roman", 14f, DXFontStyle.Bold);
            XrLabel1.LocationFloat = new DevExpress.Utils.PointFloat(0f, 0f);
            XrLabel1.Name = "XrLabel1";
            XrLabel1.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
            XrLabel1.SizeF = new System.Drawing.SizeF(353.3333f, 27.16667f);
            XrLabel1.StylePriority.UseFont = false;
            XrLabel1.Text = "XrLabel1";
            // 
            // XrLabel2
            // 
            XrLabel2.Font = new DXFont("Times New Roman", 14f, DXFontStyle.Bold);
            XrLabel2.LocationFloat = new DevExpress.Utils.PointFloat(484.1074f, 0f);
            XrLabel2.Name = "XrLabel2";
            XrLabel2.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
            XrLabel2.SizeF = new System.Drawing.SizeF(264.8926f, 23f);
            XrLabel2.StylePriority.UseFont = false;
            XrLabel2.StylePriority.UseTextAlignment = false;
            XrLabel2.Text = "BUKTI TARIKKAN";
            XrLabel2.TextAlignment = TextAlignment.TopRight;
            // 
            // XrLabel3
            // 
            XrLabel3.LocationFloat = new DevExpress.Utils.PointFloat(0f, 59.16667f);
            XrLabel3.Name = "XrLabel3";
            XrLabel3.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
            XrLabel3.SizeF = new System.Drawing.SizeF(110f, 17.16665f);
            XrLabel3.Text = "Kode Tarikkan";
            // 
            // XrLabel4
            // 
            XrLabel4.LocationFloat = new DevExpress.Utils.PointFloat(0f, 0.8333588f);
            XrLabel4.Name = "XrLabel4";
            XrLabel4.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel4.SizeF = new System.Drawing.SizeF(110f, 17.16665f);
            XrLabel4.Text = "Jenis Simpanan";
            // 
            // XrLabel5
            // 
            XrLabel5.LocationFloat = new DevExpress.Utils.PointFloat(0f, 18.83336f);
            XrLabel5.Name = "XrLabel5";
            XrLabel5.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel5.SizeF = new System.Drawing.SizeF(110f, 17.16665f);
            XrLabel5.Text = "Kode Anggota";
            // 
            // XrLabel6
            // 
            XrLabel6.LocationFloat = new DevExpress.Utils.PointFloat(0f, 36.00001f);
            XrLabel6.Name = "XrLabel6";
            XrLabel6.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel6.SizeF = new System.Drawing.SizeF(110f, 17.16665f);
            XrLabel6.Text = "Nama Anggota";
            // 
            // XrLabel7
            // 
            XrLabel7.Font = new DXFont("Times New Roman", 12f, DXFontStyle.Bold);
            XrLabel7.LocationFloat = new DevExpress.Utils.PointFloat(0f, 65.83334f);
            XrLabel7.Name = "XrLabel7";
            XrLabel7.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel7.SizeF = new System.Drawing.SizeF(110f, 27.99998f);
            XrLabel7.StylePriority.UseFont = false;
            XrLabel7.Text = "Jumlah";
            // 
            // XrLabel8
            // 
            XrLabel8.LocationFloat = new DevExpress.Utils.PointFloat(110f, 59.16667f);
            XrLabel8.Name = "XrLabel8";
            XrLabel8.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel8.SizeF = new System.Drawing.SizeF(15f, 17.16665f);
            XrLabel8.Text = ":";
            // 
            // XrLabel13
            // 
            XrLabel13.LocationFloat = new DevExpress.Utils.PointFloat(110f, 1.666718f);
            XrLabel13.Name = "XrLabel13";
            XrLabel13.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel13.SizeF = new System.Drawing.SizeF(15f, 17.16665f);
            XrLabel13.Text = ":";
            // 
            // XrLabel16
            // 
            XrLabel16.LocationFloat = new DevExpress.Utils.PointFloat(110f, 18.83336f);
            XrLabel16.Name = "XrLabel16";
            XrLabel16.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel16.SizeF = new System.Drawing.SizeF(15f, 17.16665f);
            XrLabel16.Text = ":";
            // 
            // XrLabel17
            // 
            XrLabel17.LocationFloat = new DevExpress.Utils.PointFloat(110f, 36.83334f);
            XrLabel17.Name = "XrLabel17";
            XrLabel17.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel17.SizeF = new System.Drawing.SizeF(15f, 17.16665f);
            XrLabel17.Text = ":";
            // 
            // XrLabel18
            // 
            XrLabel18.Font = new DXFont("Times New Roman", 12f, DXFontStyle.Bold);
            XrLabel18.LocationFloat = new DevExpress.Utils.PointFloat(110f, 65.83334f);
            XrLabel18.Name = "XrLabel18";
            XrLabel18.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel18.SizeF = new System.Drawing.SizeF(15f, 27.99998f);
            XrLabel18.StylePriority.UseFont = false;
            XrLabel18.Text = ":";
            // 
            // GroupFooter1
            // 
            GroupFooter1.Controls.AddRange(new XRControl[] { XrLabel19, XrLabel20, XrLabel21 });
            GroupFooter1.HeightF = 22.5f;
            GroupFooter1.Name = "GroupFooter1";
            // 
            // ReportFooter
            // 
            ReportFooter.Controls.AddRange(new XRControl[] { XrLabel25, XrLabel23, XrLabel22, XrLabel24 });
            ReportFooter.HeightF = 86.66669f;
            ReportFooter.KeepTogether = true;
            ReportFooter.Name = "ReportFooter";
            ReportFooter.PrintAtBottom = true;
            // 
            // XrLabel25
            // 
            XrLabel25.LocationFloat = new DevExpress.Utils.PointFloat(566.829f, 68.66669f);
            XrLabel25.Name = "XrLabel25";
            XrLabel25.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel25.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel25.StylePriority.UseTextAlignment = false;
            XrLabel25.Text = "(.........................)";
            XrLabel25.TextAlignment = TextAlignment.TopCenter;
            // 
            // XrLabel23
            // 
            XrLabel23.LocationFloat = new DevExpress.Utils.PointFloat(566.829f, 0f);
            XrLabel23.Name = "XrLabel23";
            XrLabel23.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel23.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel23.StylePriority.UseTextAlignment = false;
            XrLabel23.Text = "Penyetor,";
            XrLabel23.TextAlignment = TextAlignment.TopCenter;
            // 
            // XrLabel22
            // 
            XrLabel22.LocationFloat = new DevExpress.Utils.PointFloat(82.17102f, 0f);
            XrLabel22.Name = "XrLabel22";
            XrLabel22.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel22.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel22.StylePriority.UseTextAlignment = false;
            XrLabel22.Text = "Teller,";
            XrLabel22.TextAlignment = TextAlignment.TopCenter;
            // 
            // XrLabel24
            // 
            XrLabel24.LocationFloat = new DevExpress.Utils.PointFloat(82.17102f, 68.66669f);
            XrLabel24.Name = "XrLabel24";
            XrLabel24.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel24.SizeF = new System.Drawing.SizeF(100f, 18f);
            XrLabel24.StylePriority.UseTextAlignment = false;
            XrLabel24.Text = "(.........................)";
            XrLabel24.TextAlignment = TextAlignment.TopCenter;
            // 
            // XrLabel19
            // 
            XrLabel19.LocationFloat = new DevExpress.Utils.PointFloat(110.262f, 2.25001f);
            XrLabel19.Name = "XrLabel19";
            XrLabel19.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel19.SizeF = new System.Drawing.SizeF(14.73795f, 18f);
            XrLabel19.Text = ":";
            // 
            // XrLabel20
            // 
            XrLabel20.LocationFloat = new DevExpress.Utils.PointFloat(0f, 2.25001f);
            XrLabel20.Name = "XrLabel20";
            XrLabel20.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel20.SizeF = new System.Drawing.SizeF(110f, 18f);
            XrLabel20.Text = "Terbilang";
            // 
            // XrLabel21
            // 
            XrLabel21.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding(terbilang, "Text", "{0} Rupiah") });
            XrLabel21.LocationFloat = new DevExpress.Utils.PointFloat(125f, 2.25001f);
            XrLabel21.Name = "XrLabel21";
            XrLabel21.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel21.SizeF = new System.Drawing.SizeF(624.5f, 18f);
            XrLabel21.Text = "XrLabel21";
            // 
            // CETAKBUKTITARIKKAN
            // 
            Bands.AddRange(new Band[] { Detail, TopMargin, BottomMargin, PageHeaderBand1, GroupHeaderBand1, PageFooterBand1, ReportHeaderBand1, GroupFooter1, ReportFooter });
            ComponentStorage.AddRange(new System.ComponentModel.IComponent[] { SqlDataSource1 });
            DataMember = "vwbuktitarikan";
            DataSource = SqlDataSource1;
            Margins = new DevExpress.Drawing.DXMargins(49f, 50f, 38f, 41f);
            PageHeight = 550;
            PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Custom;
            Parameters.AddRange(new Parameter[] { namaperusahaan, terbilang });
            ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic;
            StyleSheet.AddRange(new XRControlStyle[] { Title, FieldCaption, PageInfo, DataField });
            Version = "15.2";
            ((System.ComponentModel.ISupportInitialize)this).EndInit();
        }

        internal DetailBand Detail;

        internal TopMarginBand TopMargin;

        internal BottomMarginBand BottomMargin;

        internal XRLabel XrLabel10;

        /// <summary>
        /// Bound to jumlah with "{0:Rp #,###.##}". In a culture with comma grouping, 1500000 prints
        /// "Rp 1,500,000". Zero prints only "Rp ", since every # digit is optional.
        /// </summary>
        internal XRLabel XrLabel11;

        internal XRLabel XrLabel12;

        internal XRLabel XrLabel14;
        internal XRLabel XrLabel15;
        internal DevExpress.DataAccess.Sql.SqlDataSource SqlDataSource1;
        internal PageHeaderBand PageHeaderBand1;
        /// <summary>
        /// Sorts rows by kodetarikkan in ascending order, so the code and date print once above the
        /// detail rows for that code.
        /// </summary>
        internal GroupHeaderBand GroupHeaderBand1;

        internal XRLabel XrLabel9;
        internal PageFooterBand PageFooterBand1;

        internal XRPageInfo XrPageInfo1;

        internal XRControlStyle Title;

        internal XRControlStyle FieldCaption;

        internal XRControlStyle PageInfo;

        internal XRControlStyle DataField;
        internal ReportHeaderBand ReportHeaderBand1;

        internal Parameter namaperusahaan;
        internal XRLabel XrLabel2;

        internal XRLabel XrLabel1;
        /// <summary>
        /// Shown by XrLabel21 in the group footer through "{0} Rupiah", so whatever text the caller
        /// sets is followed by " Rupiah".
        /// </summary>
        internal Parameter terbilang;
        internal XRLabel XrLabel3;

        internal XRLabel XrLabel7;

        internal XRLabel XrLabel6;

        internal XRLabel XrLabel5;

        internal XRLabel XrLabel4;

        internal XRLabel XrLabel18;

        internal XRLabel XrLabel17;

        internal XRLabel XrLabel13;

        internal XRLabel XrLabel16;

        internal XRLabel XrLabel8;
        internal GroupFooterBand GroupFooter1;
        /// <summary>
        /// KeepTogether and PrintAtBottom keep both signature blocks together at the foot of the
        /// last page.
        /// </summary>
        internal ReportFooterBand ReportFooter;

        internal XRLabel XrLabel25;

        internal XRLabel XrLabel23;

        internal XRLabel XrLabel22;

        internal XRLabel XrLabel24;

        internal XRLabel XrLabel19;

        internal XRLabel XrLabel20;

        internal XRLabel XrLabel21;
    }
}
