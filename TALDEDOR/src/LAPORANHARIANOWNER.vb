' Builds a landscape A4 DevExpress report from a DataSet, with three tables, a bar chart and a
' signature block. The constructor sets page settings and the data source, fills the report header
' and the page-number margin, then calls the section builders in a fixed order. Each table is a
' DetailReportBand bound to one DataSet table by name, with a column header, a per-row detail line
' and a totals footer, all built by the shared cell helpers. The chart reads the same DataSource,
' so the constructor must assign it before AddChart runs.
Imports DevExpress.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts

Namespace TALDEDOR
Public Class LAPORANHARIANOWNER
    Inherits XtraReport

    ''' <summary>
    ''' Width in report units, hundredths of an inch by default. A4 landscape is 1169 wide, and the
    ''' 30 + 30 margins leave 1109, so 1060 fits. Every table, line and the chart span this width,
    ''' and each section's column widths add up to it.
    ''' </summary>
    Private ReadOnly ReportWidth As Single = 1060.0F

    ''' <summary>
    ''' The DataSet must contain tables named Main, ByAkun and BySalesPelanggan with the columns
    ''' bound below. tanggal only feeds the header label and does not filter any rows.
    ''' </summary>
    Public Sub New(ByVal ds As DataSet, ByVal tanggal As DateTime, Optional ByVal namaPerusahaan As String = "")
        MyBase.New()
        ' Must be set before AddChart, which copies this DataSource into the chart.
        Me.DataSource = ds
        Me.DisplayName = "LAPORAN HARIAN OWNER"
        Me.Landscape = True
        Me.PaperKind = DXPaperKind.A4
        Me.Margins = New DevExpress.Drawing.DXMargins(30, 30, 25, 25)
        Me.Font = New DevExpress.Drawing.DXFont("Arial", 9)

        ' ── Bands ─────────────────────────────────────────────
        Dim topBand As New TopMarginBand()
        Dim botBand As New BottomMarginBand()
        ' The report itself prints nothing per row at zero height. All row output comes from the
        ' DetailReportBands added by the section builders.
        Dim detail As New DetailBand() With {.HeightF = 0}
        Dim rptHeader As New DevExpress.XtraReports.UI.ReportHeaderBand() With {.HeightF = 110}
        ' 420 leaves room for the chart (y 34 to 224) and the signature block (line at 232,
        ' placeholders ending at 330).
        Dim rptFooter As New DevExpress.XtraReports.UI.ReportFooterBand() With {.HeightF = 420}
        botBand.HeightF = 28
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {topBand, botBand, detail, rptHeader, rptFooter})

        ' ── Header Kiri Atas ───────────────────────────────────
        Dim perusahaan As String = If(String.IsNullOrWhiteSpace(namaPerusahaan), "LAPORAN HARIAN OWNER", namaPerusahaan)

        Dim lblPerusahaan As New XRLabel() With {
            .Text = perusahaan,
            .Font = New DevExpress.Drawing.DXFont("Times New Roman", 13, DevExpress.Drawing.DXFontStyle.Bold),
            .BoundsF = New System.Drawing.RectangleF(0, 0, ReportWidth, 24),
            .TextAlignment = TextAlignment.MiddleLeft
        }

        ' Judul Tengah
        Dim lblTitle As New XRLabel() With {
            .Text = "LAPORAN HARIAN OWNER",
            .Font = New DevExpress.Drawing.DXFont("Times New Roman", 14, DevExpress.Drawing.DXFontStyle.Bold),
            .BoundsF = New System.Drawing.RectangleF(0, 28, ReportWidth, 26),
            .TextAlignment = TextAlignment.MiddleCenter
        }

        ' Info Filter (Kiri Bawah)
        Dim lblTgl As New XRLabel() With {
            .Text = "Tanggal : " & tanggal.ToString("dd-MMM-yyyy"),
            .Font = New DevExpress.Drawing.DXFont("Arial", 10, DevExpress.Drawing.DXFontStyle.Bold),
            .BoundsF = New System.Drawing.RectangleF(0, 58, 350, 20)
        }

        ' At y 86 the rule sits below the date label, which ends at 78, and inside the 110-high
        ' header.
        Dim hLine As New XRLine() With {
            .BoundsF = New System.Drawing.RectangleF(0, 86, ReportWidth, 2)
        }

        rptHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {lblPerusahaan, lblTitle, lblTgl, hLine})

        Dim pageInfo As New XRPageInfo()
        pageInfo.PageInfo = DevExpress.XtraPrinting.PageInfo.NumberOfTotal
        pageInfo.TextFormatString = "Hal {0} / {1}"
        pageInfo.Font = New DevExpress.Drawing.DXFont("Arial", 8)
        ' x = 1060 − 120 = 940, so the right edge lines up with ReportWidth. NumberOfTotal fills
        ' {0} with the current page and {1} with the total, e.g. "Hal 2 / 5".
        pageInfo.BoundsF = New System.Drawing.RectangleF(ReportWidth - 120, 4, 120, 20)
        pageInfo.TextAlignment = TextAlignment.MiddleRight
        botBand.Controls.Add(pageInfo)

        ' These calls add the detail sections in the order they print. The chart and signatures
        ' both go into the single report footer, so they appear after all tables.
        AddMainSection()
        AddAkunSection()
        AddSalesPelangganSection()
        AddChart(rptFooter)
        AddSignatureBlock(rptFooter)
    End Sub

    ' -- Tabel Utama
    Private Sub AddMainSection()
        ' DataMember picks the Main table from the DataSet, and the detail band below repeats once
        ' for each of its rows.
        Dim band As New DetailReportBand() With {.DataMember = "Main"}

        ' 48 fits the 20-high title plus the 23-high header table placed at y 23.
        Dim gh As New GroupHeaderBand() With {.HeightF = 48}
        Dim lblTitle As New XRLabel() With {
            .Text = "TABEL UTAMA",
            .Font = New DevExpress.Drawing.DXFont("Arial", 10, DevExpress.Drawing.DXFontStyle.Bold),
            .BoundsF = New System.Drawing.RectangleF(0, 0, ReportWidth, 20)
        }

        ' 50 + 360 + 215 + 215 + 220 = 1060, and the detail cells below reuse the same widths so
        ' their columns line up.
        Dim tblHeader = BuildHeaderTable(
            {"No.", "Nama Sales", "Penjualan", "Retur Penjualan", "Penagihan"},
            {50, 360, 215, 215, 220}
        )
        tblHeader.LocationF = New System.Drawing.PointF(0, 23)
        gh.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {lblTitle, tblHeader})

        Dim detail As New DetailBand() With {.HeightF = 24}
        Dim tblDetail As New XRTable() With {.WidthF = ReportWidth, .HeightF = 24}
        Dim row As New XRTableRow()
        row.Cells.Add(BuildDetailCell("[No]", 50, TextAlignment.MiddleCenter))
        row.Cells.Add(BuildDetailCell("[namasales]", 360, TextAlignment.MiddleLeft))
        ' "#,#" adds group separators, so 1234567 prints as "1,234,567" under a comma culture. A
        ' zero prints as empty text because # drops insignificant digits.
        row.Cells.Add(BuildDetailCell("[penjualan]", 215, TextAlignment.MiddleRight, "{0:#,#}"))
        row.Cells.Add(BuildDetailCell("[returpenjualan]", 215, TextAlignment.MiddleRight, "{0:#,#}"))
        row.Cells.Add(BuildDetailCell("[penagihan]", 220, TextAlignment.MiddleRight, "{0:#,#}"))
        tblDetail.Rows.Add(row)
        detail.Controls.Add(tblDetail)

        Dim gf As New GroupFooterBand() With {.HeightF = 30}
        Dim tblFooter As New XRTable() With {.WidthF = ReportWidth, .HeightF = 26}
        Dim fRow As New XRTableRow()
        ' 410 = 50 + 360 spans the No. and Nama Sales columns, so the three totals fall under
        ' their own columns.
        fRow.Cells.Add(BuildStaticCell("TOTAL", 410, TextAlignment.MiddleLeft, True))
        ' sumSum adds the column over the footer's group. With no group fields on this band, the
        ' group covers every row of Main.
        fRow.Cells.Add(BuildSummaryCell("sumSum([penjualan])", 215))
        fRow.Cells.Add(BuildSummaryCell("sumSum([returpenjualan])", 215))
        fRow.Cells.Add(BuildSummaryCell("sumSum([penagihan])", 220))
        tblFooter.Rows.Add(fRow)
        gf.Controls.Add(tblFooter)

        band.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {gh, detail, gf})
        Me.Bands.Add(band)
    End Sub

    ' -- Tabel ByAkun
    Private Sub AddAkunSection()
        Dim band As New DetailReportBand() With {.DataMember = "ByAkun"}
        Dim gh As New GroupHeaderBand() With {.HeightF = 48}
        Dim lblTitle As New XRLabel() With {
            .Text = "SUB REPORT NAMA AKUN",
            .Font = New DevExpress.Drawing.DXFont("Arial", 10, DevExpress.Drawing.DXFontStyle.Bold),
            .BoundsF = New System.Drawing.RectangleF(0, 0, ReportWidth, 20)
        }
        ' 50 + 730 + 280 = 1060, and the footer's 780 spans the first two columns.
        Dim tblHeader = BuildHeaderTable(
            {"No.", "Nama Akun", "Total"},
            {50, 730, 280}
        )
        tblHeader.LocationF = New System.Drawing.PointF(0, 23)
        gh.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {lblTitle, tblHeader})

        Dim detail As New DetailBand() With {.HeightF = 24}
        Dim tblDetail As New XRTable() With {.WidthF = ReportWidth, .HeightF = 24}
        Dim row As New XRTableRow()
        row.Cells.Add(BuildDetailCell("[No]", 50, TextAlignment.MiddleCenter))
        row.Cells.Add(BuildDetailCell("[namaakun]", 730, TextAlignment.MiddleLeft))
        row.Cells.Add(BuildDetailCell("[total]", 280, TextAlignment.MiddleRight, "{0:#,#}"))
        tblDetail.Rows.Add(row)
        detail.Controls.Add(tblDetail)

        Dim gf As New GroupFooterBand() With {.HeightF = 30}
        Dim tblFooter As New XRTable() With {.WidthF = ReportWidth, .HeightF = 26}
        Dim fRow As New XRTableRow()
        fRow.Cells.Add(BuildStaticCell("TOTAL NAMA AKUN", 780, TextAlignment.MiddleLeft, True))
        fRow.Cells.Add(BuildSummaryCell("sumSum([total])", 280))
        tblFooter.Rows.Add(fRow)
        gf.Controls.Add(tblFooter)

        band.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {gh, detail, gf})
        Me.Bands.Add(band)
    End Sub

    ' -- Tabel BySalesPelanggan
    Private Sub AddSalesPelangganSection()
        Dim band As New DetailReportBand() With {.DataMember = "BySalesPelanggan"}
        Dim gh As New GroupHeaderBand() With {.HeightF = 48}
        Dim lblTitle As New XRLabel() With {
            .Text = "SUB REPORT SALES / PELANGGAN",
            .Font = New DevExpress.Drawing.DXFont("Arial", 10, DevExpress.Drawing.DXFontStyle.Bold),
            .BoundsF = New System.Drawing.RectangleF(0, 0, ReportWidth, 20)
        }
        ' 50 + 260 + 470 + 280 = 1060, and the footer's 780 spans the first three columns.
        Dim tblHeader = BuildHeaderTable(
            {"No.", "Nama Sales", "Nama Pelanggan", "Total"},
            {50, 260, 470, 280}
        )
        tblHeader.LocationF = New System.Drawing.PointF(0, 23)
        gh.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {lblTitle, tblHeader})

        Dim detail As New DetailBand() With {.HeightF = 24}
        Dim tblDetail As New XRTable() With {.WidthF = ReportWidth, .HeightF = 24}
        Dim row As New XRTableRow()
        row.Cells.Add(BuildDetailCell("[No]", 50, TextAlignment.MiddleCenter))
        row.Cells.Add(BuildDetailCell("[namasales]", 260, TextAlignment.MiddleLeft))
        row.Cells.Add(BuildDetailCell("[namapelanggan]", 470, TextAlignment.MiddleLeft))
        row.Cells.Add(BuildDetailCell("[total]", 280, TextAlignment.MiddleRight, "{0:#,#}"))
        tblDetail.Rows.Add(row)
        detail.Controls.Add(tblDetail)

        Dim gf As New GroupFooterBand() With {.HeightF = 30}
        Dim tblFooter As New XRTable() With {.WidthF = ReportWidth, .HeightF = 26}
        Dim fRow As New XRTableRow()
        fRow.Cells.Add(BuildStaticCell("TOTAL SALES / PELANGGAN", 780, TextAlignment.MiddleLeft, True))
        fRow.Cells.Add(BuildSummaryCell("sumSum([total])", 280))
        tblFooter.Rows.Add(fRow)
        gf.Controls.Add(tblFooter)

        band.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {gh, detail, gf})
        Me.Bands.Add(band)
    End Sub

    Private Sub AddChart(ByVal reportFooter As ReportFooterBand)
        Dim pageLine1 As New XRLine() With {.BoundsF = New System.Drawing.RectangleF(0, 0, ReportWidth, 2)}
        Dim lblChart As New XRLabel() With {
            .Text = "GRAFIK PENJUALAN / RETUR / PENAGIHAN PER SALES",
            .Font = New DevExpress.Drawing.DXFont("Arial", 10, DevExpress.Drawing.DXFontStyle.Bold),
            .BoundsF = New System.Drawing.RectangleF(0, 8, ReportWidth, 22)
        }

        ' Placed at y 34 below the title, the 190-high chart ends at 224, before the signature
        ' rule at 232.
        Dim xrChart1 As New XRChart() With {
            .BoundsF = New System.Drawing.RectangleF(0, 34, ReportWidth, 190),
            .Borders = BorderSide.All
        }
        ' The chart shares the report's DataSet and is bound to Main, so its bars mirror the rows
        ' of the main table.
        xrChart1.DataSource = Me.DataSource
        xrChart1.DataMember = "Main"

        ' All three series use namasales as the argument, so each sales name gets three
        ' side-by-side bars: sales, returns and collections.
        Dim seriesPenjualan As New DevExpress.XtraCharts.Series("Penjualan", DevExpress.XtraCharts.ViewType.Bar)
        seriesPenjualan.ArgumentDataMember = "namasales"
        seriesPenjualan.ValueDataMembers.AddRange(New String() {"penjualan"})

        Dim seriesRetur As New DevExpress.XtraCharts.Series("Retur", DevExpress.XtraCharts.ViewType.Bar)
        seriesRetur.ArgumentDataMember = "namasales"
        seriesRetur.ValueDataMembers.AddRange(New String() {"returpenjualan"})

        Dim seriesPenagihan As New DevExpress.XtraCharts.Series("Penagihan", DevExpress.XtraCharts.ViewType.Bar)
        seriesPenagihan.ArgumentDataMember = "namasales"
        seriesPenagihan.ValueDataMembers.AddRange(New String() {"penagihan"})

        xrChart1.Series.AddRange(New DevExpress.XtraCharts.Series() {seriesPenjualan, seriesRetur, seriesPenagihan})

        ' Axis formatting is applied only when the diagram is an XYDiagram. The Y labels use the
        ' same thousands pattern as the tables, and the -35° slant keeps long sales names from
        ' overlapping.
        Dim diagram = TryCast(xrChart1.Diagram, XYDiagram)
        If diagram IsNot Nothing Then
            diagram.AxisY.Label.TextPattern = "{V:#,#}"
            diagram.AxisX.Label.Angle = -35
        End If

        reportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {pageLine1, lblChart, xrChart1})
    End Sub

    Private Sub AddSignatureBlock(ByVal reportFooter As ReportFooterBand)
        ' colWidth = 1060 / 4 = 265, so the four columns start at x 0, 265, 530 and 795.
        Dim top As Single = 240
        Dim colWidth As Single = ReportWidth / 4

        ' top − 8 = 232 places the rule between the chart's bottom (224) and the role labels.
        Dim line1 As New XRLine() With {.BoundsF = New System.Drawing.RectangleF(0, top - 8, ReportWidth, 2)}
        reportFooter.Controls.Add(line1)

        Dim posisi() As String = {"Disetujui,", "Diperiksa,", "Diterima,", "Diserahkan,"}
        ' 0 To 3 covers exactly the four entries of posisi.
        For i As Integer = 0 To 3
            Dim lblPos As New XRLabel() With {
                .Text = posisi(i),
                .Font = New DevExpress.Drawing.DXFont("Arial", 9),
                .BoundsF = New System.Drawing.RectangleF(i * colWidth, top, colWidth, 20),
                .TextAlignment = TextAlignment.TopCenter
            }
            ' The signature placeholder sits 70 units below its role label, at y 310 to 330,
            ' inside the 420-high footer.
            Dim lblTtd As New XRLabel() With {
                .Text = "(...............................)",
                .Font = New DevExpress.Drawing.DXFont("Arial", 9),
                .BoundsF = New System.Drawing.RectangleF(i * colWidth, top + 70, colWidth, 20),
                .TextAlignment = TextAlignment.TopCenter
            }
            reportFooter.Controls.Add(lblPos)
            reportFooter.Controls.Add(lblTtd)
        Next
    End Sub

    ''' <summary>
    ''' titles and widths are read by the same index, so widths needs at least as many entries as
    ''' titles, or the lookup throws. Header cells get full borders and a grey fill to set them
    ''' apart from data rows.
    ''' </summary>
    Private Function BuildHeaderTable(ByVal titles() As String, ByVal widths() As Single) As XRTable
        Dim xTable As New XRTable() With {.WidthF = ReportWidth, .HeightF = 23}
        Dim row As New XRTableRow()
        For i As Integer = 0 To titles.Length - 1
            Dim cell As New XRTableCell() With {
                .Text = titles(i),
                .WidthF = widths(i),
                .Font = New DevExpress.Drawing.DXFont("Arial", 9, DevExpress.Drawing.DXFontStyle.Bold),
                .TextAlignment = TextAlignment.MiddleCenter,
                .Borders = BorderSide.All,
                .BackColor = System.Drawing.Color.Gainsboro,
                .Padding = New PaddingInfo(4, 4, 0, 0, 100)
            }
            row.Cells.Add(cell)
        Next
        xTable.Rows.Add(row)
        Return xTable
    End Function

    Private Function BuildDetailCell(ByVal expression As String, ByVal width As Single, ByVal align As TextAlignment, Optional ByVal format As String = "") As XRTableCell
        ' No top border, so stacked rows share one line with the row above or the header's bottom
        ' border.
        Dim cell As New XRTableCell() With {.WidthF = width, .Borders = BorderSide.Left Or BorderSide.Bottom Or BorderSide.Right}
        ' The expression is evaluated in BeforePrint for each row, and its result goes to Text,
        ' e.g. "[penjualan]" puts that row's value in the cell.
        cell.ExpressionBindings.Add(New ExpressionBinding("BeforePrint", "Text", expression))
        cell.TextAlignment = align
        cell.Font = New DevExpress.Drawing.DXFont("Arial", 9)
        cell.Padding = New PaddingInfo(4, 4, 0, 0, 100)
        ' An empty format leaves the bound value unformatted. The cast is widening because
        ' XRTableCell derives from XRLabel.
        If format <> "" Then CType(cell, XRLabel).TextFormatString = format
        Return cell
    End Function

    Private Function BuildSummaryCell(ByVal expression As String, ByVal width As Single) As XRTableCell
        Dim cell As New XRTableCell() With {.WidthF = width, .Borders = BorderSide.All}
        cell.ExpressionBindings.Add(New ExpressionBinding("BeforePrint", "Text", expression))
        cell.TextAlignment = TextAlignment.MiddleRight
        CType(cell, XRLabel).TextFormatString = "{0:#,#}"
        cell.Font = New DevExpress.Drawing.DXFont("Arial", 9, DevExpress.Drawing.DXFontStyle.Bold)
        cell.BackColor = System.Drawing.Color.WhiteSmoke
        cell.Padding = New PaddingInfo(4, 4, 0, 0, 100)

        ' Group running mode resets the total for each group. Since the footer belongs to a band
        ' without group fields, it totals all rows of that DetailReportBand.
        Dim summary As New DevExpress.XtraReports.UI.XRSummary() With {.Running = SummaryRunning.Group}
        CType(cell, XRLabel).Summary = summary
        Return cell
    End Function

    ''' <summary>
    ''' Used for fixed footer labels: no binding, full borders and the same WhiteSmoke fill as the
    ''' summary cells, so a totals row looks uniform.
    ''' </summary>
    Private Function BuildStaticCell(ByVal text As String, ByVal width As Single, ByVal align As TextAlignment, ByVal bold As Boolean) As XRTableCell
        Dim cell As New XRTableCell() With {.WidthF = width, .Borders = BorderSide.All}
        cell.Text = text
        cell.TextAlignment = align
        cell.Font = If(bold, New DevExpress.Drawing.DXFont("Arial", 9, DevExpress.Drawing.DXFontStyle.Bold), New DevExpress.Drawing.DXFont("Arial", 9))
        cell.BackColor = System.Drawing.Color.WhiteSmoke
        cell.Padding = New PaddingInfo(4, 4, 0, 0, 100)
        Return cell
    End Function

End Class
End Namespace
