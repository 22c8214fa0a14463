/*
 * Lays out a DevExpress XtraReport over the database view vwlisthutangangsuran. It prints one
 * detail line per row with loan code, installment number, date, borrower code, borrower name and
 * total installment, under column captions repeated on each page. The report header shows the
 * namaperusahaan parameter, a fixed title and the sampaitanggal parameter, and the report footer
 * sums totalangsuran over the whole report. The constructor runs InitializeComponent, which
 * creates every part, binds labels to the single SqlDataSource query and registers bands,
 * parameters and styles between BeginInit and EndInit. Each part is reached through an internal
 * property whose setter is synchronized on the instance.
 */
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using DevExpress.DataAccess.Sql;
using DevExpress.XtraReports.Parameters;
using DevExpress.XtraReports.UI;
using Microsoft.VisualBasic.CompilerServices;

namespace TALDEDOR;

[DesignerGenerated]
public class LAPORANTUNGGAKANANGSURAN : XtraReport
{
	/// <summary>
	/// Container that owns SqlDataSource1, because the data source is constructed with it; Dispose
	/// releases it through this container.
	/// </summary>
	private IContainer components;

	/// <summary>
	/// Band 18 units tall holding six bound labels; it prints once for each row returned by the
	/// query.
	/// </summary>
	private DetailBand _Detail;

	private TopMarginBand _TopMargin;

	private BottomMarginBand _BottomMargin;

	/// <summary>
	/// Holds one table query selecting nine columns of vwlisthutangangsuran. The report's
	/// DataMember names that query, so the detail band repeats per returned row.
	/// </summary>
	private SqlDataSource _SqlDataSource1;

	private PageHeaderBand _PageHeaderBand1;

	private XRTableRow _XrTableRow1;

	private XRTableCell _XrTableCell1;

	private XRTableCell _XrTableCell2;

	private XRTableCell _XrTableCell3;

	private XRTableRow _XrTableRow2;

	private XRTableCell _XrTableCell4;

	private XRTableCell _XrTableCell5;

	private XRTableCell _XrTableCell6;

	private PageFooterBand _PageFooterBand1;

	private XRPageInfo _XrPageInfo1;

	private XRPageInfo _XrPageInfo2;

	private ReportHeaderBand _ReportHeaderBand1;

	private XRControlStyle _Title;

	private XRControlStyle _FieldCaption;

	private XRControlStyle _PageInfo;

	private XRControlStyle _DataField;

	private XRLabel _XrLabel2;

	private XRLabel _XrLabel1;

	/// <summary>
	/// Bound to the top-left report-header label, drawn in 14pt bold Times New Roman.
	/// </summary>
	private Parameter _namaperusahaan;

	/// <summary>
	/// DateTime parameter shown after the prefix "Sampai Tanggal : " with no date pattern, so it
	/// prints in the default DateTime format of the current culture.
	/// </summary>
	private Parameter _sampaitanggal;

	private XRLabel _XrLabel9;

	private XRLabel _XrLabel8;

	private XRLabel _XrLabel7;

	private XRLabel _XrLabel5;

	private XRLabel _XrLabel4;

	private XRLabel _XrLabel6;

	private XRLabel _XrLabel13;

	private XRLabel _XrLabel12;

	private XRLabel _XrLabel11;

	private XRLine _XrLine2;

	private XRLine _XrLine1;

	private XRLabel _XrLabel10;

	private XRLabel _XrLabel14;

	private XRLabel _XrLabel15;

	private XRLabel _XrLabel3;

	private ReportFooterBand _ReportFooter;

	/// <summary>
	/// Footer total: bound to totalangsuran but given a report-wide running summary, so it prints
	/// the sum over all rows rather than one row's value.
	/// </summary>
	private XRLabel _XrLabel16;

	private XRLine _XrLine3;

	private XRLine _XrLine4;

	private XRLabel _XrLabel17;

	/// <summary>
	/// Bands, controls and parameters exist only after InitializeComponent returns, so nothing may
	/// touch them before this call.
	/// </summary>
	public LAPORANTUNGGAKANANGSURAN()
	{
		InitializeComponent();
	}

	[DebuggerNonUserCode]
	protected override void Dispose(bool disposing)
	{
		// Only the disposing path releases the container; a call with false skips it.
		if (disposing && components != null)
		{
			components.Dispose();
		}
		// Base disposal runs in every case, including when components is null.
		base.Dispose(disposing);
	}

	/// <summary>
	/// Detail labels sit edge to edge, each starting where the previous one ends: code at 0 with
	/// width 124.1667, installment number at 124.1667 with width 65, and date at 189.1667.
	/// Page-header captions reuse the same x positions and widths, so moving a column means
	/// changing both its caption and its data label. The date uses dd-MMM-yyyy, while the per-row
	/// total is right-aligned with no format string. The footer summary formats with "{0:#,#}":
	/// rows of 150000 and 250000 give 400000, shown as 400,000 under an English culture. A sum of
	/// zero prints nothing, because that custom pattern has no required digit. The result schema is
	/// loaded from the resource file.
	/// </summary>
	[System.Diagnostics.DebuggerStepThrough]
	private void InitializeComponent()
	{
		components = new System.ComponentModel.Container();
		DevExpress.DataAccess.Sql.TableQuery tableQuery = new DevExpress.DataAccess.Sql.TableQuery();
		DevExpress.DataAccess.Sql.TableInfo tableInfo = new DevExpress.DataAccess.Sql.TableInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo = new DevExpress.DataAccess.Sql.ColumnInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo2 = new DevExpress.DataAccess.Sql.ColumnInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo3 = new DevExpress.DataAccess.Sql.ColumnInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo4 = new DevExpress.DataAccess.Sql.ColumnInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo5 = new DevExpress.DataAccess.Sql.ColumnInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo6 = new DevExpress.DataAccess.Sql.ColumnInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo7 = new DevExpress.DataAccess.Sql.ColumnInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo8 = new DevExpress.DataAccess.Sql.ColumnInfo();
		DevExpress.DataAccess.Sql.ColumnInfo columnInfo9 = new DevExpress.DataAccess.Sql.ColumnInfo();
		System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(LAPORANTUNGGAKANANGSURAN));
		DevExpress.XtraReports.UI.XRSummary xrsummary = new DevExpress.XtraReports.UI.XRSummary();
		Detail = new DevExpress.XtraReports.UI.DetailBand();
		TopMargin = new DevExpress.XtraReports.UI.TopMarginBand();
		BottomMargin = new DevExpress.XtraReports.UI.BottomMarginBand();
		SqlDataSource1 = new DevExpress.DataAccess.Sql.SqlDataSource(components);
		PageHeaderBand1 = new DevExpress.XtraReports.UI.PageHeaderBand();
		XrTableRow1 = new DevExpress.XtraReports.UI.XRTableRow();
		XrTableCell1 = new DevExpress.XtraReports.UI.XRTableCell();
		XrTableCell2 = new DevExpress.XtraReports.UI.XRTableCell();
		XrTableCell3 = new DevExpress.XtraReports.UI.XRTableCell();
		XrTableRow2 = new DevExpress.XtraReports.UI.XRTableRow();
		XrTableCell4 = new DevExpress.XtraReports.UI.XRTableCell();
		XrTableCell5 = new DevExpress.XtraReports.UI.XRTableCell();
		XrTableCell6 = new DevExpress.XtraReports.UI.XRTableCell();
		PageFooterBand1 = new DevExpress.XtraReports.UI.PageFooterBand();
		XrPageInfo1 = new DevExpress.XtraReports.UI.XRPageInfo();
		XrPageInfo2 = new DevExpress.XtraReports.UI.XRPageInfo();
		ReportHeaderBand1 = new DevExpress.XtraReports.UI.ReportHeaderBand();
		XrLabel2 = new DevExpress.XtraReports.UI.XRLabel();
		XrLabel1 = new DevExpress.XtraReports.UI.XRLabel();
		namaperusahaan = new DevExpress.XtraReports.Parameters.Parameter();
		Title = new DevExpress.XtraReports.UI.XRControlStyle();
		FieldCaption = new DevExpress.XtraReports.UI.XRControlStyle();
		PageInfo = new DevExpress.XtraReports.UI.XRControlStyle();
		DataField = new DevExpress.XtraReports.UI.XRControlStyle();
		sampaitanggal = new DevExpress.XtraReports.Parameters.Parameter();
		XrLabel3 = new DevExpress.XtraReports.UI.XRLabel();
		XrLine1 = new DevExpress.XtraReports.UI.XRLine();
		XrLine2 = new DevExpress.XtraReports.UI.XRLine();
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
		ReportFooter = new DevExpress.XtraReports.UI.ReportFooterBand();
		XrLine3 = new DevExpress.XtraReports.UI.XRLine();
		XrLine4 = new DevExpress.XtraReports.UI.XRLine();
		XrLabel16 = new DevExpress.XtraReports.UI.XRLabel();
		XrLabel17 = new DevExpress.XtraReports.UI.XRLabel();
		((System.ComponentModel.ISupportInitialize)this).BeginInit();
		((DevExpress.XtraReports.UI.XRControl)Detail).Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[6] { XrLabel9, XrLabel8, XrLabel7, XrLabel5, XrLabel4, XrLabel6 });
		((DevExpress.XtraReports.UI.Band)Detail).HeightF = 18.00002f;
		((DevExpress.XtraReports.UI.XRControl)Detail).Name = "Detail";
		((DevExpress.XtraReports.UI.XRControl)Detail).Padding = new DevExpress.XtraPrinting.PaddingInfo(0f, 0f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)Detail).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
		((DevExpress.XtraReports.UI.Band)TopMargin).HeightF = 46.66667f;
		((DevExpress.XtraReports.UI.XRControl)TopMargin).Name = "TopMargin";
		((DevExpress.XtraReports.UI.XRControl)TopMargin).Padding = new DevExpress.XtraPrinting.PaddingInfo(0f, 0f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)TopMargin).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
		((DevExpress.XtraReports.UI.Band)BottomMargin).HeightF = 47f;
		((DevExpress.XtraReports.UI.XRControl)BottomMargin).Name = "BottomMargin";
		((DevExpress.XtraReports.UI.XRControl)BottomMargin).Padding = new DevExpress.XtraPrinting.PaddingInfo(0f, 0f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)BottomMargin).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
		SqlDataSource1.ConnectionName = "localhost_aposkoperasi_Connection 1";
		((DevExpress.DataAccess.DataComponentBase)SqlDataSource1).Name = "SqlDataSource1";
		tableQuery.Name = "vwlisthutangangsuran";
		tableInfo.Name = "vwlisthutangangsuran";
		columnInfo.Name = "kodepinjaman";
		columnInfo2.Name = "kodepeminjam";
		columnInfo3.Name = "namapeminjam";
		columnInfo4.Name = "alamat";
		columnInfo5.Name = "tanggal";
		columnInfo6.Name = "angsuranpokok";
		columnInfo7.Name = "angsuranbunga";
		columnInfo8.Name = "totalangsuran";
		columnInfo9.Name = "angsuranke";
		tableInfo.SelectedColumns.AddRange(new DevExpress.DataAccess.Sql.ColumnInfo[9] { columnInfo, columnInfo2, columnInfo3, columnInfo4, columnInfo5, columnInfo6, columnInfo7, columnInfo8, columnInfo9 });
		tableQuery.Tables.AddRange(new DevExpress.DataAccess.Sql.TableInfo[1] { tableInfo });
		SqlDataSource1.Queries.AddRange(new DevExpress.DataAccess.Sql.SqlQuery[1] { tableQuery });
		SqlDataSource1.ResultSchemaSerializable = resources.GetString("SqlDataSource1.ResultSchemaSerializable");
		((DevExpress.XtraReports.UI.XRControl)PageHeaderBand1).Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[8] { XrLabel13, XrLabel12, XrLabel11, XrLine2, XrLine1, XrLabel10, XrLabel14, XrLabel15 });
		((DevExpress.XtraReports.UI.Band)PageHeaderBand1).HeightF = 23.33333f;
		((DevExpress.XtraReports.UI.XRControl)PageHeaderBand1).Name = "PageHeaderBand1";
		XrTableRow1.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[3] { XrTableCell1, XrTableCell2, XrTableCell3 });
		((DevExpress.XtraReports.UI.XRControl)XrTableRow1).Name = "XrTableRow1";
		XrTableRow1.Weight = 1.0;
		((DevExpress.XtraReports.UI.XRControl)XrTableCell1).Name = "XrTableCell1";
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrTableCell1).Text = "XrTableCell1";
		XrTableCell1.Weight = 1.0;
		((DevExpress.XtraReports.UI.XRControl)XrTableCell2).Name = "XrTableCell2";
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrTableCell2).Text = "XrTableCell2";
		XrTableCell2.Weight = 1.0;
		((DevExpress.XtraReports.UI.XRControl)XrTableCell3).Name = "XrTableCell3";
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrTableCell3).Text = "XrTableCell3";
		XrTableCell3.Weight = 1.0;
		XrTableRow2.Cells.AddRange(new DevExpress.XtraReports.UI.XRTableCell[3] { XrTableCell4, XrTableCell5, XrTableCell6 });
		((DevExpress.XtraReports.UI.XRControl)XrTableRow2).Name = "XrTableRow2";
		XrTableRow2.Weight = 1.0;
		((DevExpress.XtraReports.UI.XRControl)XrTableCell4).Name = "XrTableCell4";
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrTableCell4).Text = "XrTableCell4";
		XrTableCell4.Weight = 1.0;
		((DevExpress.XtraReports.UI.XRControl)XrTableCell5).Name = "XrTableCell5";
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrTableCell5).Text = "XrTableCell5";
		XrTableCell5.Weight = 1.0;
		((DevExpress.XtraReports.UI.XRControl)XrTableCell6).Name = "XrTableCell6";
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrTableCell6).Text = "XrTableCell6";
		XrTableCell6.Weight = 1.0;
		((DevExpress.XtraReports.UI.XRControl)PageFooterBand1).Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[2] { XrPageInfo1, XrPageInfo2 });
		((DevExpress.XtraReports.UI.Band)PageFooterBand1).HeightF = 28f;
		((DevExpress.XtraReports.UI.XRControl)PageFooterBand1).Name = "PageFooterBand1";
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo1).LocationFloat = new DevExpress.Utils.PointFloat(5f, 5f);
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo1).Name = "XrPageInfo1";
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo1).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		XrPageInfo1.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime;
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo1).SizeF = new System.Drawing.SizeF(315f, 23f);
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo1).StyleName = "PageInfo";
		XrPageInfo2.Format = "Page {0} of {1}";
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo2).LocationFloat = new DevExpress.Utils.PointFloat(436f, 5f);
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo2).Name = "XrPageInfo2";
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo2).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo2).SizeF = new System.Drawing.SizeF(315f, 23f);
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo2).StyleName = "PageInfo";
		((DevExpress.XtraReports.UI.XRControl)XrPageInfo2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
		((DevExpress.XtraReports.UI.XRControl)ReportHeaderBand1).Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[3] { XrLabel3, XrLabel2, XrLabel1 });
		((DevExpress.XtraReports.UI.Band)ReportHeaderBand1).HeightF = 73.83334f;
		((DevExpress.XtraReports.UI.XRControl)ReportHeaderBand1).Name = "ReportHeaderBand1";
		((DevExpress.XtraReports.UI.XRControl)XrLabel2).Font = new DevExpress.Drawing.DXFont("Times New Roman", 12f, DevExpress.Drawing.DXFontStyle.Bold);
		((DevExpress.XtraReports.UI.XRControl)XrLabel2).LocationFloat = new DevExpress.Utils.PointFloat(251.1609f, 23.00001f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel2).Name = "XrLabel2";
		((DevExpress.XtraReports.UI.XRControl)XrLabel2).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel2).SizeF = new System.Drawing.SizeF(300.8333f, 23f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel2).StylePriority.UseFont = false;
		((DevExpress.XtraReports.UI.XRControl)XrLabel2).StylePriority.UseTextAlignment = false;
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel2).Text = "LAPORAN TUNGGAKAN ANGSURAN";
		((DevExpress.XtraReports.UI.XRControl)XrLabel2).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
		((DevExpress.XtraReports.UI.XRControl)XrLabel1).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding(namaperusahaan, "Text", "")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel1).Font = new DevExpress.Drawing.DXFont("Times New Roman", 14f, DevExpress.Drawing.DXFontStyle.Bold);
		((DevExpress.XtraReports.UI.XRControl)XrLabel1).LocationFloat = new DevExpress.Utils.PointFloat(0f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel1).Name = "XrLabel1";
		((DevExpress.XtraReports.UI.XRControl)XrLabel1).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel1).SizeF = new System.Drawing.SizeF(441.4149f, 23f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel1).StylePriority.UseFont = false;
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel1).Text = "XrLabel1";
		namaperusahaan.Description = "namaperusahaan";
		namaperusahaan.Name = "namaperusahaan";
		Title.BackColor = System.Drawing.Color.Transparent;
		Title.BorderColor = System.Drawing.Color.Black;
		Title.Borders = DevExpress.XtraPrinting.BorderSide.None;
		Title.BorderWidth = 1f;
		Title.Font = new DevExpress.Drawing.DXFont("Times New Roman", 20f, DevExpress.Drawing.DXFontStyle.Bold);
		Title.ForeColor = System.Drawing.Color.Maroon;
		Title.Name = "Title";
		FieldCaption.BackColor = System.Drawing.Color.Transparent;
		FieldCaption.BorderColor = System.Drawing.Color.Black;
		FieldCaption.Borders = DevExpress.XtraPrinting.BorderSide.Bottom;
		FieldCaption.BorderWidth = 1f;
		FieldCaption.Font = new DevExpress.Drawing.DXFont("Arial", 10f, DevExpress.Drawing.DXFontStyle.Bold);
		FieldCaption.ForeColor = System.Drawing.Color.Maroon;
		FieldCaption.Name = "FieldCaption";
		PageInfo.BackColor = System.Drawing.Color.Transparent;
		PageInfo.BorderColor = System.Drawing.Color.Black;
		PageInfo.Borders = DevExpress.XtraPrinting.BorderSide.None;
		PageInfo.BorderWidth = 1f;
		PageInfo.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10f, DevExpress.Drawing.DXFontStyle.Bold);
		PageInfo.ForeColor = System.Drawing.Color.Black;
		PageInfo.Name = "PageInfo";
		DataField.BackColor = System.Drawing.Color.Transparent;
		DataField.BorderColor = System.Drawing.Color.Black;
		DataField.Borders = DevExpress.XtraPrinting.BorderSide.None;
		DataField.BorderWidth = 1f;
		DataField.Font = new DevExpress.Drawing.DXFont("Times New Roman", 10f);
		DataField.ForeColor = System.Drawing.Color.Black;
		DataField.Name = "DataField";
		DataField.Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		sampaitanggal.Description = "sampaitanggal";
		sampaitanggal.Name = "sampaitanggal";
		sampaitanggal.Type = typeof(System.DateTime);
		((DevExpress.XtraReports.UI.XRControl)XrLabel3).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding(sampaitanggal, "Text", "Sampai Tanggal : {0}")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel3).LocationFloat = new DevExpress.Utils.PointFloat(251.1609f, 46.00001f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel3).Name = "XrLabel3";
		((DevExpress.XtraReports.UI.XRControl)XrLabel3).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 96f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel3).SizeF = new System.Drawing.SizeF(300.8333f, 17.83333f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel3).Text = "XrLabel3";
		((DevExpress.XtraReports.UI.XRControl)XrLine1).LocationFloat = new DevExpress.Utils.PointFloat(0f, 21f);
		((DevExpress.XtraReports.UI.XRControl)XrLine1).Name = "XrLine1";
		((DevExpress.XtraReports.UI.XRControl)XrLine1).SizeF = new System.Drawing.SizeF(751f, 2f);
		((DevExpress.XtraReports.UI.XRControl)XrLine2).LocationFloat = new DevExpress.Utils.PointFloat(0f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLine2).Name = "XrLine2";
		((DevExpress.XtraReports.UI.XRControl)XrLine2).SizeF = new System.Drawing.SizeF(751f, 2f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel4).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding("Text", (object)null, "vwlisthutangangsuran.kodepinjaman")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel4).LocationFloat = new DevExpress.Utils.PointFloat(0f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel4).Name = "XrLabel4";
		((DevExpress.XtraReports.UI.XRControl)XrLabel4).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 96f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel4).SizeF = new System.Drawing.SizeF(124.1667f, 17.83334f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel4).Text = "XrLabel4";
		XrLabel5.CanGrow = false;
		((DevExpress.XtraReports.UI.XRControl)XrLabel5).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding("Text", (object)null, "vwlisthutangangsuran.tanggal", "{0:dd-MMM-yyyy}")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel5).LocationFloat = new DevExpress.Utils.PointFloat(189.1667f, 0.1666768f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel5).Name = "XrLabel5";
		((DevExpress.XtraReports.UI.XRControl)XrLabel5).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 96f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel5).SizeF = new System.Drawing.SizeF(100f, 17.83334f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel5).Text = "XrLabel5";
		((DevExpress.XtraReports.UI.XRControl)XrLabel6).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding("Text", (object)null, "vwlisthutangangsuran.kodepeminjam")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel6).LocationFloat = new DevExpress.Utils.PointFloat(289.1667f, 0.1666768f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel6).Name = "XrLabel6";
		((DevExpress.XtraReports.UI.XRControl)XrLabel6).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel6).SizeF = new System.Drawing.SizeF(100f, 17.83334f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel6).Text = "XrLabel6";
		((DevExpress.XtraReports.UI.XRControl)XrLabel7).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding("Text", (object)null, "vwlisthutangangsuran.namapeminjam")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel7).LocationFloat = new DevExpress.Utils.PointFloat(389.1667f, 0.1666768f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel7).Name = "XrLabel7";
		((DevExpress.XtraReports.UI.XRControl)XrLabel7).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 96f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel7).SizeF = new System.Drawing.SizeF(193.3333f, 17.83334f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel7).Text = "XrLabel7";
		((DevExpress.XtraReports.UI.XRControl)XrLabel8).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding("Text", (object)null, "vwlisthutangangsuran.angsuranke")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel8).LocationFloat = new DevExpress.Utils.PointFloat(124.1667f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel8).Name = "XrLabel8";
		((DevExpress.XtraReports.UI.XRControl)XrLabel8).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 96f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel8).SizeF = new System.Drawing.SizeF(65.00001f, 17.83334f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel8).StylePriority.UseTextAlignment = false;
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel8).Text = "XrLabel8";
		((DevExpress.XtraReports.UI.XRControl)XrLabel8).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
		((DevExpress.XtraReports.UI.XRControl)XrLabel9).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding("Text", (object)null, "vwlisthutangangsuran.totalangsuran")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel9).LocationFloat = new DevExpress.Utils.PointFloat(582.5f, 0.1666768f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel9).Name = "XrLabel9";
		((DevExpress.XtraReports.UI.XRControl)XrLabel9).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 96f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel9).SizeF = new System.Drawing.SizeF(116.6667f, 17.83334f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel9).StylePriority.UseTextAlignment = false;
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel9).Text = "XrLabel9";
		((DevExpress.XtraReports.UI.XRControl)XrLabel9).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
		((DevExpress.XtraReports.UI.XRControl)XrLabel10).LocationFloat = new DevExpress.Utils.PointFloat(0f, 1.999995f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel10).Name = "XrLabel10";
		((DevExpress.XtraReports.UI.XRControl)XrLabel10).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel10).SizeF = new System.Drawing.SizeF(124.1667f, 21.00001f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel10).Text = "Kode Pinjaman";
		((DevExpress.XtraReports.UI.XRControl)XrLabel11).LocationFloat = new DevExpress.Utils.PointFloat(124.1667f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel11).Name = "XrLabel11";
		((DevExpress.XtraReports.UI.XRControl)XrLabel11).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel11).SizeF = new System.Drawing.SizeF(65.00001f, 21.00001f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel11).Text = "Angs. Ke";
		((DevExpress.XtraReports.UI.XRControl)XrLabel12).LocationFloat = new DevExpress.Utils.PointFloat(189.1667f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel12).Name = "XrLabel12";
		((DevExpress.XtraReports.UI.XRControl)XrLabel12).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 96f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel12).SizeF = new System.Drawing.SizeF(100f, 21f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel12).Text = "Tanggal";
		((DevExpress.XtraReports.UI.XRControl)XrLabel13).LocationFloat = new DevExpress.Utils.PointFloat(289.1667f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel13).Name = "XrLabel13";
		((DevExpress.XtraReports.UI.XRControl)XrLabel13).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel13).SizeF = new System.Drawing.SizeF(100f, 21f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel13).Text = "Kode Peminjam";
		((DevExpress.XtraReports.UI.XRControl)XrLabel14).LocationFloat = new DevExpress.Utils.PointFloat(389.1667f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel14).Name = "XrLabel14";
		((DevExpress.XtraReports.UI.XRControl)XrLabel14).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel14).SizeF = new System.Drawing.SizeF(193.3334f, 21f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel14).Text = "Nama Peminjam";
		((DevExpress.XtraReports.UI.XRControl)XrLabel15).LocationFloat = new DevExpress.Utils.PointFloat(582.5f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel15).Name = "XrLabel15";
		((DevExpress.XtraReports.UI.XRControl)XrLabel15).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel15).SizeF = new System.Drawing.SizeF(116.6667f, 21f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel15).StylePriority.UseTextAlignment = false;
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel15).Text = "Total Angsuran";
		((DevExpress.XtraReports.UI.XRControl)XrLabel15).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter;
		((DevExpress.XtraReports.UI.XRControl)ReportFooter).Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[4] { XrLabel16, XrLine3, XrLine4, XrLabel17 });
		((DevExpress.XtraReports.UI.Band)ReportFooter).HeightF = 52.5f;
		((DevExpress.XtraReports.UI.XRControl)ReportFooter).Name = "ReportFooter";
		((DevExpress.XtraReports.UI.XRControl)XrLine3).LocationFloat = new DevExpress.Utils.PointFloat(0f, 21.00001f);
		((DevExpress.XtraReports.UI.XRControl)XrLine3).Name = "XrLine3";
		((DevExpress.XtraReports.UI.XRControl)XrLine3).SizeF = new System.Drawing.SizeF(751f, 2f);
		((DevExpress.XtraReports.UI.XRControl)XrLine4).LocationFloat = new DevExpress.Utils.PointFloat(0f, 0f);
		((DevExpress.XtraReports.UI.XRControl)XrLine4).Name = "XrLine4";
		((DevExpress.XtraReports.UI.XRControl)XrLine4).SizeF = new System.Drawing.SizeF(751f, 2f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel16).DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[1]
		{
			new DevExpress.XtraReports.UI.XRBinding("Text", (object)null, "vwlisthutangangsuran.totalangsuran")
		});
		((DevExpress.XtraReports.UI.XRControl)XrLabel16).LocationFloat = new DevExpress.Utils.PointFloat(582.5f, 2f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel16).Name = "XrLabel16";
		((DevExpress.XtraReports.UI.XRControl)XrLabel16).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel16).SizeF = new System.Drawing.SizeF(116.6667f, 17.83334f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel16).StylePriority.UseTextAlignment = false;
		xrsummary.FormatString = "{0:#,#}";
		xrsummary.Running = DevExpress.XtraReports.UI.SummaryRunning.Report;
		XrLabel16.Summary = xrsummary;
		((DevExpress.XtraReports.UI.XRControl)XrLabel16).TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight;
		((DevExpress.XtraReports.UI.XRControl)XrLabel17).LocationFloat = new DevExpress.Utils.PointFloat(0f, 1.999995f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel17).Name = "XrLabel17";
		((DevExpress.XtraReports.UI.XRControl)XrLabel17).Padding = new DevExpress.XtraPrinting.PaddingInfo(2f, 2f, 0f, 0f, 100f);
		((DevExpress.XtraReports.UI.XRControl)XrLabel17).SizeF = new System.Drawing.SizeF(124.1667f, 17.83335f);
		((DevExpress.XtraReports.UI.XRFieldEmbeddableControl)XrLabel17).Text = "Total Tunggakan";
		base.Bands.AddRange(new DevExpress.XtraReports.UI.Band[7] { Detail, TopMargin, BottomMargin, PageHeaderBand1, PageFooterBand1, ReportHeaderBand1, ReportFooter });
		base.ComponentStorage.AddRange(new System.ComponentModel.IComponent[1] { SqlDataSource1 });
		base.DataMember = "vwlisthutangangsuran";
		base.DataSource = SqlDataSource1;
		base.Margins = new DevExpress.Drawing.DXMargins(51f, 48f, 47f, 47f);
		base.Parameters.AddRange(new DevExpress.XtraReports.Parameters.Parameter[2] { namaperusahaan, sampaitanggal });
		base.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic;
		base.StyleSheet.AddRange(new DevExpress.XtraReports.UI.XRControlStyle[4] { Title, FieldCaption, PageInfo, DataField });
		base.Version = "15.2";
		((System.ComponentModel.ISupportInitialize)this).EndInit();
	}

	/// <summary>
	/// Each setter here and below carries MethodImplOptions.Synchronized, which locks on the report
	/// instance for the assignment; getters take no lock.
	/// </summary>
	internal virtual DetailBand Detail
	{
		get
		{
			return _Detail;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Detail = value;
		}
	}

	internal virtual TopMarginBand TopMargin
	{
		get
		{
			return _TopMargin;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TopMargin = value;
		}
	}

	internal virtual BottomMarginBand BottomMargin
	{
		get
		{
			return _BottomMargin;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_BottomMargin = value;
		}
	}

	/// <summary>
	/// InitializeComponent assigns this before the query is added, and the report's DataSource
	/// points at the same instance.
	/// </summary>
	internal virtual SqlDataSource SqlDataSource1
	{
		get
		{
			return _SqlDataSource1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_SqlDataSource1 = value;
		}
	}

	internal virtual PageHeaderBand PageHeaderBand1
	{
		get
		{
			return _PageHeaderBand1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_PageHeaderBand1 = value;
		}
	}

	internal virtual XRTableRow XrTableRow1
	{
		get
		{
			return _XrTableRow1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrTableRow1 = value;
		}
	}

	internal virtual XRTableCell XrTableCell1
	{
		get
		{
			return _XrTableCell1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrTableCell1 = value;
		}
	}

	internal virtual XRTableCell XrTableCell2
	{
		get
		{
			return _XrTableCell2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrTableCell2 = value;
		}
	}

	internal virtual XRTableCell XrTableCell3
	{
		get
		{
			return _XrTableCell3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrTableCell3 = value;
		}
	}

	internal virtual XRTableRow XrTableRow2
	{
		get
		{
			return _XrTableRow2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrTableRow2 = value;
		}
	}

	internal virtual XRTableCell XrTableCell4
	{
		get
		{
			return _XrTableCell4;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrTableCell4 = value;
		}
	}

	internal virtual XRTableCell XrTableCell5
	{
		get
		{
			return _XrTableCell5;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrTableCell5 = value;
		}
	}

	internal virtual XRTableCell XrTableCell6
	{
		get
		{
			return _XrTableCell6;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrTableCell6 = value;
		}
	}

	internal virtual PageFooterBand PageFooterBand1
	{
		get
		{
			return _PageFooterBand1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_PageFooterBand1 = value;
		}
	}

	internal virtual XRPageInfo XrPageInfo1
	{
		get
		{
			return _XrPageInfo1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrPageInfo1 = value;
		}
	}

	internal virtual XRPageInfo XrPageInfo2
	{
		get
		{
			return _XrPageInfo2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrPageInfo2 = value;
		}
	}

	internal virtual ReportHeaderBand ReportHeaderBand1
	{
		get
		{
			return _ReportHeaderBand1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_ReportHeaderBand1 = value;
		}
	}

	internal virtual XRControlStyle Title
	{
		get
		{
			return _Title;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Title = value;
		}
	}

	internal virtual XRControlStyle FieldCaption
	{
		get
		{
			return _FieldCaption;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_FieldCaption = value;
		}
	}

	internal virtual XRControlStyle PageInfo
	{
		get
		{
			return _PageInfo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_PageInfo = value;
		}
	}

	internal virtual XRControlStyle DataField
	{
		get
		{
			return _DataField;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_DataField = value;
		}
	}

	internal virtual XRLabel XrLabel2
	{
		get
		{
			return _XrLabel2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel2 = value;
		}
	}

	internal virtual XRLabel XrLabel1
	{
		get
		{
			return _XrLabel1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel1 = value;
		}
	}

	/// <summary>
	/// Set before printing to fill the company label; the report reads it through the binding on
	/// XrLabel1.
	/// </summary>
	internal virtual Parameter namaperusahaan
	{
		get
		{
			return _namaperusahaan;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_namaperusahaan = value;
		}
	}

	internal virtual Parameter sampaitanggal
	{
		get
		{
			return _sampaitanggal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sampaitanggal = value;
		}
	}

	internal virtual XRLabel XrLabel9
	{
		get
		{
			return _XrLabel9;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel9 = value;
		}
	}

	internal virtual XRLabel XrLabel8
	{
		get
		{
			return _XrLabel8;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel8 = value;
		}
	}

	internal virtual XRLabel XrLabel7
	{
		get
		{
			return _XrLabel7;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel7 = value;
		}
	}

	internal virtual XRLabel XrLabel5
	{
		get
		{
			return _XrLabel5;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel5 = value;
		}
	}

	internal virtual XRLabel XrLabel4
	{
		get
		{
			return _XrLabel4;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel4 = value;
		}
	}

	internal virtual XRLabel XrLabel6
	{
		get
		{
			return _XrLabel6;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel6 = value;
		}
	}

	internal virtual XRLabel XrLabel13
	{
		get
		{
			return _XrLabel13;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel13 = value;
		}
	}

	internal virtual XRLabel XrLabel12
	{
		get
		{
			return _XrLabel12;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel12 = value;
		}
	}

	internal virtual XRLabel XrLabel11
	{
		get
		{
			return _XrLabel11;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel11 = value;
		}
	}

	internal virtual XRLine XrLine2
	{
		get
		{
			return _XrLine2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLine2 = value;
		}
	}

	internal virtual XRLine XrLine1
	{
		get
		{
			return _XrLine1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLine1 = value;
		}
	}

	internal virtual XRLabel XrLabel10
	{
		get
		{
			return _XrLabel10;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel10 = value;
		}
	}

	internal virtual XRLabel XrLabel14
	{
		get
		{
			return _XrLabel14;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel14 = value;
		}
	}

	internal virtual XRLabel XrLabel15
	{
		get
		{
			return _XrLabel15;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel15 = value;
		}
	}

	internal virtual XRLabel XrLabel3
	{
		get
		{
			return _XrLabel3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel3 = value;
		}
	}

	internal virtual ReportFooterBand ReportFooter
	{
		get
		{
			return _ReportFooter;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_ReportFooter = value;
		}
	}

	/// <summary>
	/// Carries the summary object; replacing this label through the setter drops that summary
	/// unless the new label gets one.
	/// </summary>
	internal virtual XRLabel XrLabel16
	{
		get
		{
			return _XrLabel16;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel16 = value;
		}
	}

	internal virtual XRLine XrLine3
	{
		get
		{
			return _XrLine3;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLine3 = value;
		}
	}

	internal virtual XRLine XrLine4
	{
		get
		{
			return _XrLine4;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLine4 = value;
		}
	}

	/// <summary>
	/// Static caption "Total Tunggakan" at x 0 in the report footer, on the same row as the total
	/// at x 582.5.
	/// </summary>
	internal virtual XRLabel XrLabel17
	{
		get
		{
			return _XrLabel17;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_XrLabel17 = value;
		}
	}
}
