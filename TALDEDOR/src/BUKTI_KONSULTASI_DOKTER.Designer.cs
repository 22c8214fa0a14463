using System;
using DevExpress.DataAccess.Sql;
using DevExpress.Drawing;
using DevExpress.XtraPrinting;
using DevExpress.XtraReports.Expressions;
using DevExpress.XtraReports.Parameters;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;

namespace TALDEDOR
{

[DesignerGenerated]
public class BUKTI_KONSULTASI_DOKTER : XtraReport
{
  private IContainer components;
  [AccessedThroughProperty(nameof (Detail))]
  private DetailBand _Detail;
  [AccessedThroughProperty(nameof (TopMargin))]
  private TopMarginBand _TopMargin;
  [AccessedThroughProperty(nameof (BottomMargin))]
  private BottomMarginBand _BottomMargin;
  [AccessedThroughProperty(nameof (SqlDataSource1))]
  private SqlDataSource _SqlDataSource1;
  [AccessedThroughProperty(nameof (ReportHeaderBand1))]
  private ReportHeaderBand _ReportHeaderBand1;
  [AccessedThroughProperty(nameof (GroupHeaderBand1))]
  private GroupHeaderBand _GroupHeaderBand1;
  [AccessedThroughProperty(nameof (GroupHeaderBand2))]
  private GroupHeaderBand _GroupHeaderBand2;
  [AccessedThroughProperty(nameof (Title))]
  private XRControlStyle _Title;
  [AccessedThroughProperty(nameof (GroupCaption3))]
  private XRControlStyle _GroupCaption3;
  [AccessedThroughProperty(nameof (GroupData3))]
  private XRControlStyle _GroupData3;
  [AccessedThroughProperty(nameof (DetailCaption3))]
  private XRControlStyle _DetailCaption3;
  [AccessedThroughProperty(nameof (DetailData3))]
  private XRControlStyle _DetailData3;
  [AccessedThroughProperty(nameof (DetailData3_Odd))]
  private XRControlStyle _DetailData3_Odd;
  [AccessedThroughProperty(nameof (DetailCaptionBackground3))]
  private XRControlStyle _DetailCaptionBackground3;
  [AccessedThroughProperty(nameof (PageInfo))]
  private XRControlStyle _PageInfo;
  [AccessedThroughProperty(nameof (namaperusahaan))]
  private DevExpress.XtraReports.Parameters.Parameter _namaperusahaan;
  [AccessedThroughProperty(nameof (alamat))]
  private DevExpress.XtraReports.Parameters.Parameter _alamat;
  [AccessedThroughProperty(nameof (kasir))]
  private DevExpress.XtraReports.Parameters.Parameter _kasir;
  [AccessedThroughProperty(nameof (XrLabel4))]
  private XRLabel _XrLabel4;
  [AccessedThroughProperty(nameof (XrLabel1))]
  private XRLabel _XrLabel1;
  [AccessedThroughProperty(nameof (XrLabel3))]
  private XRLabel _XrLabel3;
  [AccessedThroughProperty(nameof (XrLabel2))]
  private XRLabel _XrLabel2;
  [AccessedThroughProperty(nameof (XrLabel5))]
  private XRLabel _XrLabel5;
  [AccessedThroughProperty(nameof (XrLabel6))]
  private XRLabel _XrLabel6;
  [AccessedThroughProperty(nameof (XrLine1))]
  private XRLine _XrLine1;
  [AccessedThroughProperty(nameof (XrLabel7))]
  private XRLabel _XrLabel7;
  [AccessedThroughProperty(nameof (XrLabel39))]
  private XRLabel _XrLabel39;
  [AccessedThroughProperty(nameof (XrLabel9))]
  private XRLabel _XrLabel9;
  [AccessedThroughProperty(nameof (XrLabel8))]
  private XRLabel _XrLabel8;
  [AccessedThroughProperty(nameof (ReportFooter))]
  private ReportFooterBand _ReportFooter;
  [AccessedThroughProperty(nameof (XrLine2))]
  private XRLine _XrLine2;
  [AccessedThroughProperty(nameof (XrLabel10))]
  private XRLabel _XrLabel10;
  [AccessedThroughProperty(nameof (XrLabel11))]
  private XRLabel _XrLabel11;
  [AccessedThroughProperty(nameof (XrLine3))]
  private XRLine _XrLine3;
  [AccessedThroughProperty(nameof (XrLabel12))]
  private XRLabel _XrLabel12;

  public BUKTI_KONSULTASI_DOKTER() => this.InitializeComponent();

  [DebuggerNonUserCode]
  protected override void Dispose(bool disposing)
  {
    if (disposing && this.components != null)
      this.components.Dispose();
    base.Dispose(disposing);
  }

  [DebuggerStepThrough]
  private void InitializeComponent()
  {
    this.components = (IContainer) new Container();
    SelectQuery selectQuery1 = new SelectQuery();
    Column expression1 = new Column();
    ColumnExpression columnExpression1 = new ColumnExpression();
    Table table1 = new Table();
    Column expression2 = new Column();
    ColumnExpression columnExpression2 = new ColumnExpression();
    Column expression3 = new Column();
    ColumnExpression columnExpression3 = new ColumnExpression();
    Column expression4 = new Column();
    ColumnExpression columnExpression4 = new ColumnExpression();
    Column expression5 = new Column();
    ColumnExpression columnExpression5 = new ColumnExpression();
    Column expression6 = new Column();
    ColumnExpression columnExpression6 = new ColumnExpression();
    Column expression7 = new Column();
    ColumnExpression columnExpression7 = new ColumnExpression();
    Column expression8 = new Column();
    ColumnExpression columnExpression8 = new ColumnExpression();
    Column expression9 = new Column();
    ColumnExpression columnExpression9 = new ColumnExpression();
    Column expression10 = new Column();
    ColumnExpression columnExpression10 = new ColumnExpression();
    Column expression11 = new Column();
    ColumnExpression columnExpression11 = new ColumnExpression();
    Column expression12 = new Column();
    ColumnExpression columnExpression12 = new ColumnExpression();
    Column expression13 = new Column();
    ColumnExpression columnExpression13 = new ColumnExpression();
    Column expression14 = new Column();
    ColumnExpression columnExpression14 = new ColumnExpression();
    Column expression15 = new Column();
    ColumnExpression columnExpression15 = new ColumnExpression();
    ComponentResourceManager resources = new ComponentResourceManager(typeof (BUKTI_KONSULTASI_DOKTER));
    XRSummary xrSummary = new XRSummary();
    this.Detail = new DetailBand();
    this.TopMargin = new TopMarginBand();
    this.BottomMargin = new BottomMarginBand();
    this.SqlDataSource1 = new SqlDataSource(this.components);
    this.ReportHeaderBand1 = new ReportHeaderBand();
    this.GroupHeaderBand1 = new GroupHeaderBand();
    this.GroupHeaderBand2 = new GroupHeaderBand();
    this.Title = new XRControlStyle();
    this.GroupCaption3 = new XRControlStyle();
    this.GroupData3 = new XRControlStyle();
    this.DetailCaption3 = new XRControlStyle();
    this.DetailData3 = new XRControlStyle();
    this.DetailData3_Odd = new XRControlStyle();
    this.DetailCaptionBackground3 = new XRControlStyle();
    this.PageInfo = new XRControlStyle();
    this.namaperusahaan = new DevExpress.XtraReports.Parameters.Parameter();
    this.alamat = new DevExpress.XtraReports.Parameters.Parameter();
    this.kasir = new DevExpress.XtraReports.Parameters.Parameter();
    this.XrLabel1 = new XRLabel();
    this.XrLabel3 = new XRLabel();
    this.XrLabel2 = new XRLabel();
    this.XrLabel4 = new XRLabel();
    this.XrLabel5 = new XRLabel();
    this.XrLabel6 = new XRLabel();
    this.XrLine1 = new XRLine();
    this.XrLabel39 = new XRLabel();
    this.XrLabel7 = new XRLabel();
    this.XrLabel8 = new XRLabel();
    this.XrLabel9 = new XRLabel();
    this.ReportFooter = new ReportFooterBand();
    this.XrLine2 = new XRLine();
    this.XrLabel10 = new XRLabel();
    this.XrLabel11 = new XRLabel();
    this.XrLabel12 = new XRLabel();
    this.XrLine3 = new XRLine();
    ((ISupportInitialize) this).BeginInit();
    this.Detail.Controls.AddRange(new XRControl[4]
    {
      (XRControl) this.XrLabel9,
      (XRControl) this.XrLabel8,
      (XRControl) this.XrLabel7,
      (XRControl) this.XrLabel39
    });
    this.Detail.HeightF = 38.53474f;
    this.Detail.Name = "Detail";
    this.Detail.Padding = new PaddingInfo(0, 0, 0, 0, 100f);
    this.Detail.TextAlignment = TextAlignment.TopLeft;
    this.TopMargin.HeightF = 11.97917f;
    this.TopMargin.Name = "TopMargin";
    this.TopMargin.Padding = new PaddingInfo(0, 0, 0, 0, 100f);
    this.TopMargin.TextAlignment = TextAlignment.TopLeft;
    this.BottomMargin.HeightF = 25.77082f;
    this.BottomMargin.Name = "BottomMargin";
    this.BottomMargin.Padding = new PaddingInfo(0, 0, 0, 0, 100f);
    this.BottomMargin.TextAlignment = TextAlignment.TopLeft;
    this.SqlDataSource1.ConnectionName = "203.0.113.10_sampleuser_sampledb_Connection";
    this.SqlDataSource1.Name = "SqlDataSource1";
    columnExpression1.ColumnName = "kodedokter";
    table1.Name = "vwbuktikonsultasi";
    columnExpression1.Table = table1;
    expression1.Expression = (ExpressionBase) columnExpression1;
    columnExpression2.ColumnName = "namadokter";
    columnExpression2.Table = table1;
    expression2.Expression = (ExpressionBase) columnExpression2;
    columnExpression3.ColumnName = "kodepasien";
    columnExpression3.Table = table1;
    expression3.Expression = (ExpressionBase) columnExpression3;
    columnExpression4.ColumnName = "namapasien";
    columnExpression4.Table = table1;
    expression4.Expression = (ExpressionBase) columnExpression4;
    columnExpression5.ColumnName = "kodekonsultasi";
    columnExpression5.Table = table1;
    expression5.Expression = (ExpressionBase) columnExpression5;
    columnExpression6.ColumnName = "tindakkan";
    columnExpression6.Table = table1;
    expression6.Expression = (ExpressionBase) columnExpression6;
    columnExpression7.ColumnName = "biaya";
    columnExpression7.Table = table1;
    expression7.Expression = (ExpressionBase) columnExpression7;
    columnExpression8.ColumnName = "ppn";
    columnExpression8.Table = table1;
    expression8.Expression = (ExpressionBase) columnExpression8;
    columnExpression9.ColumnName = "total";
    columnExpression9.Table = table1;
    expression9.Expression = (ExpressionBase) columnExpression9;
    columnExpression10.ColumnName = "keterangan";
    columnExpression10.Table = table1;
    expression10.Expression = (ExpressionBase) columnExpression10;
    columnExpression11.ColumnName = "kodetindakkan";
    columnExpression11.Table = table1;
    expression11.Expression = (ExpressionBase) columnExpression11;
    columnExpression12.ColumnName = "kodeakunpendapatan";
    columnExpression12.Table = table1;
    expression12.Expression = (ExpressionBase) columnExpression12;
    columnExpression13.ColumnName = "kodeakunppn";
    columnExpression13.Table = table1;
    expression13.Expression = (ExpressionBase) columnExpression13;
    columnExpression14.ColumnName = "qty";
    columnExpression14.Table = table1;
    expression14.Expression = (ExpressionBase) columnExpression14;
    columnExpression15.ColumnName = "tanggal";
    columnExpression15.Table = table1;
    expression15.Expression = (ExpressionBase) columnExpression15;
    selectQuery1.Columns.Add((ColumnBase) expression1);
    selectQuery1.Columns.Add((ColumnBase) expression2);
    selectQuery1.Columns.Add((ColumnBase) expression3);
    selectQuery1.Columns.Add((ColumnBase) expression4);
    selectQuery1.Columns.Add((ColumnBase) expression5);
    selectQuery1.Columns.Add((ColumnBase) expression6);
    selectQuery1.Columns.Add((ColumnBase) expression7);
    selectQuery1.Columns.Add((ColumnBase) expression8);
    selectQuery1.Columns.Add((ColumnBase) expression9);
    selectQuery1.Columns.Add((ColumnBase) expression10);
    selectQuery1.Columns.Add((ColumnBase) expression11);
    selectQuery1.Columns.Add((ColumnBase) expression12);
    selectQuery1.Columns.Add((ColumnBase) expression13);
    selectQuery1.Columns.Add((ColumnBase) expression14);
    selectQuery1.Columns.Add((ColumnBase) expression15);
    selectQuery1.Name = "vwbuktikonsultasi";
    selectQuery1.Tables.Add(table1);
    this.SqlDataSource1.Queries.AddRange(new SqlQuery[1]
    {
      (SqlQuery) selectQuery1
    });
    this.SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable");
    this.ReportHeaderBand1.HeightF = 0.0f;
    this.ReportHeaderBand1.Name = "ReportHeaderBand1";
    this.GroupHeaderBand1.Controls.AddRange(new XRControl[4]
    {
      (XRControl) this.XrLine1,
      (XRControl) this.XrLabel6,
      (XRControl) this.XrLabel5,
      (XRControl) this.XrLabel4
    });
    this.GroupHeaderBand1.GroupFields.AddRange(new GroupField[1]
    {
      new GroupField("kodekonsultasi", XRColumnSortOrder.Ascending)
    });
    this.GroupHeaderBand1.GroupUnion = GroupUnion.WithFirstDetail;
    this.GroupHeaderBand1.HeightF = 56.06244f;
    this.GroupHeaderBand1.Name = "GroupHeaderBand1";
    this.GroupHeaderBand2.Controls.AddRange(new XRControl[3]
    {
      (XRControl) this.XrLabel1,
      (XRControl) this.XrLabel3,
      (XRControl) this.XrLabel2
    });
    this.GroupHeaderBand2.GroupUnion = GroupUnion.WithFirstDetail;
    this.GroupHeaderBand2.HeightF = 86.47915f;
    this.GroupHeaderBand2.Level = 1;
    this.GroupHeaderBand2.Name = "GroupHeaderBand2";
    this.Title.BackColor = Color.Transparent;
    this.Title.BorderColor = Color.Black;
    this.Title.Borders = BorderSide.None;
    this.Title.BorderWidth = 1f;
    this.Title.Font = new DXFont("Tahoma", 14f);
    this.Title.ForeColor = Color.FromArgb(75, 75, 75);
    this.Title.Name = "Title";
    this.GroupCaption3.BackColor = Color.FromArgb(137, 137, 137);
    this.GroupCaption3.BorderColor = Color.White;
    this.GroupCaption3.Borders = BorderSide.Bottom;
    this.GroupCaption3.BorderWidth = 2f;
    this.GroupCaption3.Font = new DXFont("Tahoma", 8f, DXFontStyle.Bold);
    this.GroupCaption3.ForeColor = Color.FromArgb(228, 228, 228);
    this.GroupCaption3.Name = "GroupCaption3";
    this.GroupCaption3.Padding = new PaddingInfo(6, 2, 0, 0, 100f);
    this.GroupCaption3.TextAlignment = TextAlignment.MiddleLeft;
    this.GroupData3.BackColor = Color.FromArgb(137, 137, 137);
    this.GroupData3.BorderColor = Color.White;
    this.GroupData3.Borders = BorderSide.Bottom;
    this.GroupData3.BorderWidth = 2f;
    this.GroupData3.Font = new DXFont("Tahoma", 8f, DXFontStyle.Bold);
    this.GroupData3.ForeColor = Color.White;
    this.GroupData3.Name = "GroupData3";
    this.GroupData3.Padding = new PaddingInfo(6, 2, 0, 0, 100f);
    this.GroupData3.TextAlignment = TextAlignment.MiddleLeft;
    this.DetailCaption3.BackColor = Color.Transparent;
    this.DetailCaption3.BorderColor = Color.Transparent;
    this.DetailCaption3.Borders = BorderSide.None;
    this.DetailCaption3.Font = new DXFont("Tahoma", 8f, DXFontStyle.Bold);
    this.DetailCaption3.ForeColor = Color.FromArgb(75, 75, 75);
    this.DetailCaption3.Name = "DetailCaption3";
    this.DetailCaption3.Padding = new PaddingInfo(6, 6, 0, 0, 100f);
    this.DetailCaption3.TextAlignment = TextAlignment.MiddleLeft;
    this.DetailData3.Font = new DXFont("Tahoma", 8f);
    this.DetailData3.ForeColor = Color.Black;
    this.DetailData3.Name = "DetailData3";
    this.DetailData3.Padding = new PaddingInfo(6, 6, 0, 0, 100f);
    this.DetailData3.TextAlignment = TextAlignment.MiddleLeft;
    this.DetailData3_Odd.BackColor = Color.FromArgb((int) byte.MaxValue, 231, 231, 231);
    this.DetailData3_Odd.BorderColor = Color.Transparent;
    this.DetailData3_Odd.Borders = BorderSide.None;
    this.DetailData3_Odd.BorderWidth = 1f;
    this.DetailData3_Odd.Font = new DXFont("Tahoma", 8f);
    this.DetailData3_Odd.ForeColor = Color.Black;
    this.DetailData3_Odd.Name = "DetailData3_Odd";
    this.DetailData3_Odd.Padding = new PaddingInfo(6, 6, 0, 0, 100f);
    this.DetailData3_Odd.TextAlignment = TextAlignment.MiddleLeft;
    this.DetailCaptionBackground3.BackColor = Color.Transparent;
    this.DetailCaptionBackground3.BorderColor = Color.FromArgb(206, 206, 206);
    this.DetailCaptionBackground3.Borders = BorderSide.Top;
    this.DetailCaptionBackground3.BorderWidth = 2f;
    this.DetailCaptionBackground3.Name = "DetailCaptionBackground3";
    this.PageInfo.Font = new DXFont("Tahoma", 8f, DXFontStyle.Bold);
    this.PageInfo.ForeColor = Color.FromArgb(75, 75, 75);
    this.PageInfo.Name = "PageInfo";
    this.PageInfo.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
    this.namaperusahaan.Description = "namaperusahaan";
    this.namaperusahaan.Name = "namaperusahaan";
    this.alamat.Description = "alamat";
    this.alamat.Name = "alamat";
    this.kasir.Description = "kasir";
    this.kasir.Name = "kasir";
    this.XrLabel1.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[Parameters].[namaperusahaan]")
    });
    this.XrLabel1.Font = new DXFont("Times New Roman", 9.75f, DXFontStyle.Bold);
    this.XrLabel1.LocationFloat = new DevExpress.Utils.PointFloat(11.00003f, 0.0f);
    this.XrLabel1.Name = "XrLabel1";
    this.XrLabel1.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
    this.XrLabel1.SizeF = new SizeF(252f, 18.83333f);
    this.XrLabel1.StylePriority.UseFont = false;
    this.XrLabel1.StylePriority.UseTextAlignment = false;
    this.XrLabel1.Text = "XrLabel1";
    this.XrLabel1.TextAlignment = TextAlignment.TopCenter;
    this.XrLabel3.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[Parameters].[kasir]")
    });
    this.XrLabel3.LocationFloat = new DevExpress.Utils.PointFloat(11.00003f, 54.27777f);
    this.XrLabel3.Name = "XrLabel3";
    this.XrLabel3.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
    this.XrLabel3.SizeF = new SizeF(252f, 18.13888f);
    this.XrLabel3.Text = "XrLabel3";
    this.XrLabel2.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[Parameters].[alamat]")
    });
    this.XrLabel2.LocationFloat = new DevExpress.Utils.PointFloat(11.00003f, 18.83332f);
    this.XrLabel2.Name = "XrLabel2";
    this.XrLabel2.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
    this.XrLabel2.SizeF = new SizeF(252f, 17.44444f);
    this.XrLabel2.StylePriority.UseTextAlignment = false;
    this.XrLabel2.Text = "XrLabel2";
    this.XrLabel2.TextAlignment = TextAlignment.TopCenter;
    this.XrLabel4.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[kodekonsultasi]")
    });
    this.XrLabel4.Font = new DXFont("Times New Roman", 9.75f, DXFontStyle.Bold);
    this.XrLabel4.LocationFloat = new DevExpress.Utils.PointFloat(11.00006f, 0.0f);
    this.XrLabel4.Multiline = true;
    this.XrLabel4.Name = "XrLabel4";
    this.XrLabel4.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
    this.XrLabel4.SizeF = new SizeF(252f, 18.83332f);
    this.XrLabel4.StylePriority.UseFont = false;
    this.XrLabel4.Text = "XrLabel4";
    this.XrLabel4.TextFormatString = "No. : {0}";
    this.XrLabel5.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[tanggal]")
    });
    this.XrLabel5.LocationFloat = new DevExpress.Utils.PointFloat(11.00006f, 18.83332f);
    this.XrLabel5.Multiline = true;
    this.XrLabel5.Name = "XrLabel5";
    this.XrLabel5.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
    this.XrLabel5.SizeF = new SizeF(252f, 16.74999f);
    this.XrLabel5.Text = "XrLabel5";
    this.XrLabel5.TextFormatString = "{0:dd-MMM-yyyy}";
    this.XrLabel6.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[namapasien]")
    });
    this.XrLabel6.LocationFloat = new DevExpress.Utils.PointFloat(11.00006f, 35.58331f);
    this.XrLabel6.Multiline = true;
    this.XrLabel6.Name = "XrLabel6";
    this.XrLabel6.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
    this.XrLabel6.SizeF = new SizeF(252f, 16.74998f);
    this.XrLabel6.Text = "XrLabel6";
    this.XrLabel6.TextFormatString = "Pasien : {0}";
    this.XrLine1.LocationFloat = new DevExpress.Utils.PointFloat(0.0f, 52.33329f);
    this.XrLine1.Name = "XrLine1";
    this.XrLine1.SizeF = new SizeF(263f, 2.083336f);
    this.XrLabel39.Font = new DXFont("Arial", 8f);
    this.XrLabel39.LocationFloat = new DevExpress.Utils.PointFloat(10.00001f, 0.0f);
    this.XrLabel39.Name = "XrLabel39";
    this.XrLabel39.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
    this.XrLabel39.SizeF = new SizeF(30.84229f, 18.1389f);
    this.XrLabel39.StylePriority.UseFont = false;
    this.XrLabel39.StylePriority.UseTextAlignment = false;
    xrSummary.FormatString = "{0:#,#}";
    xrSummary.Func = SummaryFunc.RecordNumber;
    xrSummary.Running = SummaryRunning.Page;
    this.XrLabel39.Summary = xrSummary;
    this.XrLabel39.TextAlignment = TextAlignment.TopRight;
    this.XrLabel7.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[tindakkan]")
    });
    this.XrLabel7.Font = new DXFont("Arial", 7.875f, DXFontStyle.Regular, DXGraphicsUnit.Point, new DXFontAdditionalProperty[1]
    {
      new DXFontAdditionalProperty("GdiCharSet", (object) (byte) 0)
    });
    this.XrLabel7.LocationFloat = new DevExpress.Utils.PointFloat(40.84231f, 0.0f);
    this.XrLabel7.Multiline = true;
    this.XrLabel7.Name = "XrLabel7";
    this.XrLabel7.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
    this.XrLabel7.SizeF = new SizeF(221.1577f, 18.13889f);
    this.XrLabel7.StylePriority.UseFont = false;
    this.XrLabel7.Text = "XrLabel7";
    this.XrLabel8.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[biaya]")
    });
    this.XrLabel8.Font = new DXFont("Arial", 7.875f, DXFontStyle.Regular, DXGraphicsUnit.Point, new DXFontAdditionalProperty[1]
    {
      new DXFontAdditionalProperty("GdiCharSet", (object) (byte) 0)
    });
    this.XrLabel8.LocationFloat = new DevExpress.Utils.PointFloat(162f, 18.13889f);
    this.XrLabel8.Multiline = true;
    this.XrLabel8.Name = "XrLabel8";
    this.XrLabel8.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
    this.XrLabel8.SizeF = new SizeF(100f, 20.39585f);
    this.XrLabel8.StylePriority.UseFont = false;
    this.XrLabel8.Text = "XrLabel8";
    this.XrLabel8.TextAlignment = TextAlignment.TopRight;
    this.XrLabel8.TextFormatString = "{0:#,#}";
    this.XrLabel9.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[qty]")
    });
    this.XrLabel9.Font = new DXFont("Arial", 7.875f, DXFontStyle.Regular, DXGraphicsUnit.Point, new DXFontAdditionalProperty[1]
    {
      new DXFontAdditionalProperty("GdiCharSet", (object) (byte) 0)
    });
    this.XrLabel9.LocationFloat = new DevExpress.Utils.PointFloat(89.08332f, 18.13889f);
    this.XrLabel9.Multiline = true;
    this.XrLabel9.Name = "XrLabel9";
    this.XrLabel9.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
    this.XrLabel9.SizeF = new SizeF(72.91667f, 20.39585f);
    this.XrLabel9.StylePriority.UseFont = false;
    this.XrLabel9.Text = "XrLabel9";
    this.XrLabel9.TextAlignment = TextAlignment.TopRight;
    this.XrLabel9.TextFormatString = "{0} x";
    this.ReportFooter.Controls.AddRange(new XRControl[5]
    {
      (XRControl) this.XrLine3,
      (XRControl) this.XrLabel12,
      (XRControl) this.XrLabel11,
      (XRControl) this.XrLabel10,
      (XRControl) this.XrLine2
    });
    this.ReportFooter.HeightF = 86.45834f;
    this.ReportFooter.Name = "ReportFooter";
    this.XrLine2.LineStyle = DXDashStyle.Dash;
    this.XrLine2.LocationFloat = new DevExpress.Utils.PointFloat(0.0f, 0.0f);
    this.XrLine2.Name = "XrLine2";
    this.XrLine2.SizeF = new SizeF(262f, 2.083333f);
    this.XrLabel10.Font = new DXFont("Times New Roman", 9.75f);
    this.XrLabel10.LocationFloat = new DevExpress.Utils.PointFloat(122.9004f, 2.000014f);
    this.XrLabel10.Name = "XrLabel10";
    this.XrLabel10.Padding = new PaddingInfo(2, 2, 0, 0, 100f);
    this.XrLabel10.SizeF = new SizeF(40.09966f, 18f);
    this.XrLabel10.StylePriority.UseFont = false;
    this.XrLabel10.Text = "Total";
    this.XrLabel11.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[total]")
    });
    this.XrLabel11.LocationFloat = new DevExpress.Utils.PointFloat(163f, 2.000014f);
    this.XrLabel11.Multiline = true;
    this.XrLabel11.Name = "XrLabel11";
    this.XrLabel11.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
    this.XrLabel11.SizeF = new SizeF(100f, 18f);
    this.XrLabel11.Text = "XrLabel11";
    this.XrLabel11.TextAlignment = TextAlignment.TopRight;
    this.XrLabel11.TextFormatString = "{0:#,#}";
    this.XrLabel12.ExpressionBindings.AddRange(new ExpressionBinding[1]
    {
      new ExpressionBinding("BeforePrint", "Text", "[namadokter]")
    });
    this.XrLabel12.LocationFloat = new DevExpress.Utils.PointFloat(11.00006f, 38.49999f);
    this.XrLabel12.Multiline = true;
    this.XrLabel12.Name = "XrLabel12";
    this.XrLabel12.Padding = new PaddingInfo(2, 2, 0, 0, 96f);
    this.XrLabel12.SizeF = new SizeF(251f, 18.31248f);
    this.XrLabel12.Text = "XrLabel12";
    this.XrLabel12.TextFormatString = "dokter konsultasi : {0}";
    this.XrLine3.LineStyle = DXDashStyle.DashDot;
    this.XrLine3.LineWidth = 2f;
    this.XrLine3.LocationFloat = new DevExpress.Utils.PointFloat(0.0f, 56.81248f);
    this.XrLine3.Name = "XrLine3";
    this.XrLine3.SizeF = new SizeF(262f, 23f);
    this.Bands.AddRange(new Band[7]
    {
      (Band) this.Detail,
      (Band) this.TopMargin,
      (Band) this.BottomMargin,
      (Band) this.ReportHeaderBand1,
      (Band) this.GroupHeaderBand1,
      (Band) this.GroupHeaderBand2,
      (Band) this.ReportFooter
    });
    this.ComponentStorage.AddRange(new IComponent[1]
    {
      (IComponent) this.SqlDataSource1
    });
    this.DataMember = "vwbuktikonsultasi";
    this.DataSource = (object) this.SqlDataSource1;
    this.Margins = new DXMargins(11f, 12f, 12f, 26f);
    this.PageHeight = 5000;
    this.PageWidth = 286;
    this.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Custom;
    this.Parameters.AddRange(new DevExpress.XtraReports.Parameters.Parameter[3]
    {
      this.namaperusahaan,
      this.alamat,
      this.kasir
    });
    this.StyleSheet.AddRange(new XRControlStyle[8]
    {
      this.Title,
      this.GroupCaption3,
      this.GroupData3,
      this.DetailCaption3,
      this.DetailData3,
      this.DetailData3_Odd,
      this.DetailCaptionBackground3,
      this.PageInfo
    });
    this.Version = "18.1";
    ((ISupportInitialize) this).EndInit();
  }

  internal virtual DetailBand Detail
  {
    get => this._Detail;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._Detail = value;
  }

  internal virtual TopMarginBand TopMargin
  {
    get => this._TopMargin;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._TopMargin = value;
  }

  internal virtual BottomMarginBand BottomMargin
  {
    get => this._BottomMargin;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._BottomMargin = value;
  }

  internal virtual SqlDataSource SqlDataSource1
  {
    get => this._SqlDataSource1;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._SqlDataSource1 = value;
  }

  internal virtual ReportHeaderBand ReportHeaderBand1
  {
    get => this._ReportHeaderBand1;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._ReportHeaderBand1 = value;
  }

  internal virtual GroupHeaderBand GroupHeaderBand1
  {
    get => this._GroupHeaderBand1;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._GroupHeaderBand1 = value;
  }

  internal virtual GroupHeaderBand GroupHeaderBand2
  {
    get => this._GroupHeaderBand2;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._GroupHeaderBand2 = value;
  }

  internal virtual XRControlStyle Title
  {
    get => this._Title;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._Title = value;
  }

  internal virtual XRControlStyle GroupCaption3
  {
    get => this._GroupCaption3;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._GroupCaption3 = value;
  }

  internal virtual XRControlStyle GroupData3
  {
    get => this._GroupData3;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._GroupData3 = value;
  }

  internal virtual XRControlStyle DetailCaption3
  {
    get => this._DetailCaption3;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._DetailCaption3 = value;
  }

  internal virtual XRControlStyle DetailData3
  {
    get => this._DetailData3;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._DetailData3 = value;
  }

  internal virtual XRControlStyle DetailData3_Odd
  {
    get => this._DetailData3_Odd;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._DetailData3_Odd = value;
  }

  internal virtual XRControlStyle DetailCaptionBackground3
  {
    get => this._DetailCaptionBackground3;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._DetailCaptionBackground3 = value;
  }

  internal virtual XRControlStyle PageInfo
  {
    get => this._PageInfo;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._PageInfo = value;
  }

  internal virtual DevExpress.XtraReports.Parameters.Parameter namaperusahaan
  {
    get => this._namaperusahaan;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._namaperusahaan = value;
  }

  internal virtual DevExpress.XtraReports.Parameters.Parameter alamat
  {
    get => this._alamat;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._alamat = value;
  }

  internal virtual DevExpress.XtraReports.Parameters.Parameter kasir
  {
    get => this._kasir;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._kasir = value;
  }

  internal virtual XRLabel XrLabel4
  {
    get => this._XrLabel4;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel4 = value;
  }

  internal virtual XRLabel XrLabel1
  {
    get => this._XrLabel1;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel1 = value;
  }

  internal virtual XRLabel XrLabel3
  {
    get => this._XrLabel3;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel3 = value;
  }

  internal virtual XRLabel XrLabel2
  {
    get => this._XrLabel2;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel2 = value;
  }

  internal virtual XRLabel XrLabel5
  {
    get => this._XrLabel5;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel5 = value;
  }

  internal virtual XRLabel XrLabel6
  {
    get => this._XrLabel6;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel6 = value;
  }

  internal virtual XRLine XrLine1
  {
    get => this._XrLine1;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLine1 = value;
  }

  internal virtual XRLabel XrLabel7
  {
    get => this._XrLabel7;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel7 = value;
  }

  internal virtual XRLabel XrLabel39
  {
    get => this._XrLabel39;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel39 = value;
  }

  internal virtual XRLabel XrLabel9
  {
    get => this._XrLabel9;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel9 = value;
  }

  internal virtual XRLabel XrLabel8
  {
    get => this._XrLabel8;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel8 = value;
  }

  internal virtual ReportFooterBand ReportFooter
  {
    get => this._ReportFooter;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._ReportFooter = value;
  }

  internal virtual XRLine XrLine2
  {
    get => this._XrLine2;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLine2 = value;
  }

  internal virtual XRLabel XrLabel10
  {
    get => this._XrLabel10;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel10 = value;
  }

  internal virtual XRLabel XrLabel11
  {
    get => this._XrLabel11;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel11 = value;
  }

  internal virtual XRLine XrLine3
  {
    get => this._XrLine3;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLine3 = value;
  }

  internal virtual XRLabel XrLabel12
  {
    get => this._XrLabel12;
    [MethodImpl(MethodImplOptions.Synchronized)] set => this._XrLabel12 = value;
  }
}
}
