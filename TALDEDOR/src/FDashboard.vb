' Builds a dashboard form that shows daily and due-date totals from the database as six summary
' cards, two grids of unpaid amounts by name, a grid of low-stock items, and a seven-day purchase
' and sales trend chart. On load it reads the auto-refresh choice from Dashboard.ini, restyles and
' rearranges the designer panels, then runs RefreshAll, which queries each figure and copies the
' results into the cards and chart. The single-value queries fill the designer labels first, and
' SyncSixCardValues then mirrors those labels into the card labels created at runtime. A timer
' re-runs RefreshAll only while the checkbox is ticked.
Imports System.Globalization
Imports System.IO
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting

Namespace TALDEDOR
Public Class FDASHBOARD
    ''' <summary>
    ''' Formats every currency amount through Rp, so thousands use the Indonesian group separator
    ''' regardless of the machine's culture.
    ''' </summary>
    Private ReadOnly fmtId As New CultureInfo("id-ID")
    ''' <summary>
    ''' Set when the form is created and again at the start of each refresh, so the daily queries
    ''' and the trend chart use the same current date.
    ''' </summary>
    Private today As String = DateTime.Now.ToString("yyyy-MM-dd")
    ''' <summary>
    ''' Created once by EnsureTrendChart; UpdateTrendChart does nothing while it is still Nothing.
    ''' </summary>
    Private _trendChart As Chart
    ''' <summary>
    ''' Built once by SetupSixCardsRow; being non-Nothing is what stops the cards from being added a
    ''' second time.
    ''' </summary>
    Private _summaryStrip As TableLayoutPanel
    ''' <summary>
    ''' This and the next five labels are assigned through CreateMetricCard's ByRef parameter, so
    ''' they stay Nothing until SetupSixCardsRow runs. SyncSixCardValues skips any that are still
    ''' Nothing.
    ''' </summary>
    Private _valPembelian As Label
    Private _valPenjualan As Label
    Private _valPelunasanBeli As Label
    Private _valPembelianJt As Label
    Private _valPenjualanJt As Label
    Private _valPelunasanJual As Label

    ''' <summary>
    ''' Runs once from Load, before the first RefreshAll, so the cards and chart exist before any
    ''' data is written to them.
    ''' </summary>
    Private Sub ApplyModernDashboardStyle()
        Me.BackColor = Color.FromArgb(236, 240, 245)
        ' Reorders Panel3's children first so the summary host is in place when SetupSixCardsRow
        ' fills it.
        RebuildMainLayoutOrder()
        Panel1.BackColor = Color.FromArgb(61, 102, 148)
        Label1.ForeColor = Color.FromArgb(34, 46, 64)
        Label1.Font = New Font("Segoe UI Semibold", 18.0!, FontStyle.Bold)

        Panel2.BackColor = Color.FromArgb(236, 240, 245)
        Panel2.Height = 220

        CheckBox1.Dock = DockStyle.Bottom
        CheckBox1.Text = "AUTO REFRESH 10 MENIT"

        Panel7.BackColor = Color.FromArgb(252, 250, 228)
        Panel9.BackColor = Color.FromArgb(255, 255, 248)
        Panel8.BackColor = Color.FromArgb(248, 248, 250)
        Panel10.BackColor = Color.FromArgb(255, 255, 250)
        Panel12.BackColor = Color.FromArgb(239, 223, 244)
        Panel13.BackColor = Color.FromArgb(239, 223, 244)

        Label2.Font = New Font("Segoe UI Semibold", 16.0!, FontStyle.Bold)
        Label3.Font = New Font("Segoe UI Semibold", 16.0!, FontStyle.Bold)
        Label8.Font = New Font("Segoe UI Semibold", 16.0!, FontStyle.Bold)
        Label9.Font = New Font("Segoe UI Semibold", 16.0!, FontStyle.Bold)
        Label10.Font = New Font("Segoe UI Semibold", 16.0!, FontStyle.Bold)
        Label14.Font = New Font("Segoe UI Semibold", 16.0!, FontStyle.Bold)

        lblsimpanan.Font = New Font("Segoe UI", 26.0!, FontStyle.Bold)
        lblpinjaman.Font = New Font("Segoe UI", 26.0!, FontStyle.Bold)
        lblsimpananjthtempo.Font = New Font("Segoe UI", 24.0!, FontStyle.Bold)
        lblpinjamanjatuhtempo.Font = New Font("Segoe UI", 24.0!, FontStyle.Bold)
        lbltarikkan.Font = New Font("Segoe UI", 24.0!, FontStyle.Bold)
        lblpelunasansi.Font = New Font("Segoe UI", 24.0!, FontStyle.Bold)

        ' Each call styles only the view; the columns are set up later when the grids are bound.
        StyleGrid(GridControl1, GridView1)
        StyleGrid(GridControl2, GridView2)
        StyleGrid(GridControl3, GridView3)
        SetupSixCardsRow()
        EnsureTrendChart()
    End Sub

    ''' <summary>
    ''' WinForms docks children starting from the last one in the Controls collection. Removing the
    ''' panels and adding them back in this order makes PanelSummaryHost dock first across the full
    ''' top, then Panel4 and Panel5 on the left, with Panel6 filling whatever is left.
    ''' </summary>
    Private Sub RebuildMainLayoutOrder()
        If Panel3 Is Nothing Then Return
        ' Suspending layout avoids a relayout after every remove and add. The Finally block
        ' resumes it even if a step throws.
        Panel3.SuspendLayout()
        Try
            If PanelSummaryHost IsNot Nothing Then Panel3.Controls.Remove(PanelSummaryHost)
            If Panel6 IsNot Nothing Then Panel3.Controls.Remove(Panel6)
            If Panel5 IsNot Nothing Then Panel3.Controls.Remove(Panel5)
            If Panel4 IsNot Nothing Then Panel3.Controls.Remove(Panel4)

            If Panel6 IsNot Nothing Then Panel3.Controls.Add(Panel6)
            If Panel5 IsNot Nothing Then Panel3.Controls.Add(Panel5)
            If Panel4 IsNot Nothing Then Panel3.Controls.Add(Panel4)
            If PanelSummaryHost IsNot Nothing Then Panel3.Controls.Add(PanelSummaryHost)

            If PanelSummaryHost IsNot Nothing Then
                ' A height of 132 leaves room for the card title at y 8, the value at y 42 (32
                ' tall) and the subtitle at y 86, plus the strip's padding.
                PanelSummaryHost.Dock = DockStyle.Top
                PanelSummaryHost.Height = 132
            End If
            If Panel4 IsNot Nothing Then Panel4.Dock = DockStyle.Left
            If Panel5 IsNot Nothing Then Panel5.Dock = DockStyle.Left
            If Panel6 IsNot Nothing Then Panel6.Dock = DockStyle.Fill
        Finally
            Panel3.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' The six designer panels are hidden on every call, but the replacement strip is built only on
    ''' the first call.
    ''' </summary>
    Private Sub SetupSixCardsRow()
        Panel9.Visible = False
        Panel10.Visible = False
        Panel13.Visible = False
        Panel7.Visible = False
        Panel8.Visible = False
        Panel12.Visible = False

        If _summaryStrip IsNot Nothing Then Return

        _summaryStrip = New TableLayoutPanel() With {
            .Dock = DockStyle.Fill,
            .BackColor = Color.FromArgb(236, 240, 245),
            .Padding = New Padding(6, 6, 6, 0),
            .ColumnCount = 6,
            .RowCount = 1
        }
        ' Six equal percentage columns of 100/6, about 16.67 percent each, so the cards share the
        ' width evenly when the form resizes.
        For i = 0 To 5
            _summaryStrip.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F / 6.0F))
        Next

        ' Each call stores the new value label into the matching field through ByRef. The pairing
        ' here decides which designer label SyncSixCardValues copies into each card.
        _summaryStrip.Controls.Add(CreateMetricCard("PEMBELIAN", "HARI INI", _valPembelian, Color.FromArgb(252, 250, 228)), 0, 0)
        _summaryStrip.Controls.Add(CreateMetricCard("PENJUALAN", "HARI INI", _valPenjualan, Color.FromArgb(248, 248, 250)), 1, 0)
        _summaryStrip.Controls.Add(CreateMetricCard("PELUNASAN FAKTUR BELI", "JUMLAH TRANSAKSI", _valPelunasanBeli, Color.FromArgb(239, 223, 244)), 2, 0)
        _summaryStrip.Controls.Add(CreateMetricCard("PEMBELIAN JATUH TEMPO", "BULAN INI", _valPembelianJt, Color.FromArgb(255, 255, 248)), 3, 0)
        _summaryStrip.Controls.Add(CreateMetricCard("PENJUALAN JATUH TEMPO", "SEMUA", _valPenjualanJt, Color.FromArgb(255, 255, 250)), 4, 0)
        _summaryStrip.Controls.Add(CreateMetricCard("PELUNASAN FAKTUR JUAL", "JUMLAH TRANSAKSI", _valPelunasanJual, Color.FromArgb(239, 223, 244)), 5, 0)

        If PanelSummaryHost IsNot Nothing Then
            PanelSummaryHost.Controls.Clear()
            PanelSummaryHost.Height = 132
            PanelSummaryHost.BackColor = Color.FromArgb(236, 240, 245)
            PanelSummaryHost.Controls.Add(_summaryStrip)
        Else
            ' When there is no host panel the strip goes straight into Panel3, where its Fill dock
            ' competes with the other docked panels.
            Panel3.Controls.Add(_summaryStrip)
        End If
    End Sub

    ''' <summary>
    ''' Returns the card panel and hands back its value label through valueLabel, which becomes the
    ''' only way to update the card's amount later.
    ''' </summary>
    Private Function CreateMetricCard(title As String, subtitle As String, ByRef valueLabel As Label, cardBackColor As Color) As Panel
        Dim card As New Panel() With {
            .Dock = DockStyle.Fill,
            .BackColor = cardBackColor,
            .Margin = New Padding(3),
            .Padding = New Padding(8)
        }

        Dim lblTitle As New Label() With {
            .AutoSize = True,
            .Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold),
            .ForeColor = Color.FromArgb(34, 46, 64),
            .Location = New Point(8, 8),
            .Text = title
        }

        ' Anchored left and right, so the label widens with the card beyond its initial 220 width.
        ' AutoEllipsis cuts long amounts instead of wrapping them, and the starting text matches
        ' what Rp(0) produces.
        valueLabel = New Label() With {
            .Font = New Font("Segoe UI", 14.0!, FontStyle.Bold),
            .ForeColor = Color.FromArgb(34, 46, 64),
            .Location = New Point(8, 42),
            .Size = New Size(220, 32),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right,
            .AutoEllipsis = True,
            .TextAlign = ContentAlignment.MiddleCenter,
            .Text = "Rp 0,-"
        }

        Dim lblSubtitle As New Label() With {
            .AutoSize = True,
            .ForeColor = Color.FromArgb(74, 84, 98),
            .Location = New Point(8, 86),
            .Text = subtitle
        }

        card.Controls.Add(lblTitle)
        card.Controls.Add(valueLabel)
        card.Controls.Add(lblSubtitle)
        Return card
    End Function

    ''' <summary>
    ''' Copies text, not values, so it must run after the data methods have filled the designer
    ''' labels. RefreshAll calls it after all six of them.
    ''' </summary>
    Private Sub SyncSixCardValues()
        If _valPembelian IsNot Nothing Then _valPembelian.Text = lblsimpanan.Text
        If _valPenjualan IsNot Nothing Then _valPenjualan.Text = lblpinjaman.Text
        If _valPelunasanBeli IsNot Nothing Then _valPelunasanBeli.Text = lbltarikkan.Text
        If _valPembelianJt IsNot Nothing Then _valPembelianJt.Text = lblsimpananjthtempo.Text
        If _valPenjualanJt IsNot Nothing Then _valPenjualanJt.Text = lblpinjamanjatuhtempo.Text
        If _valPelunasanJual IsNot Nothing Then _valPelunasanJual.Text = lblpelunasansi.Text
    End Sub

    ''' <summary>
    ''' Builds the chart only once. Later refreshes just replace its points, using the series names
    ''' "Pembelian" and "Penjualan" as lookup keys.
    ''' </summary>
    Private Sub EnsureTrendChart()
        If _trendChart IsNot Nothing Then Return

        _trendChart = New Chart() With {
            .Dock = DockStyle.Fill,
            .BackColor = Color.FromArgb(236, 240, 245),
            .BorderlineColor = Color.FromArgb(210, 218, 230),
            .BorderlineDashStyle = ChartDashStyle.Solid,
            .BorderlineWidth = 1
        }

        Dim area As New ChartArea("TrendArea") With {
            .BackColor = Color.White
        }
        area.AxisX.MajorGrid.Enabled = False
        area.AxisY.MajorGrid.LineColor = Color.FromArgb(232, 236, 242)
        area.AxisX.LabelStyle.ForeColor = Color.FromArgb(80, 90, 110)
        area.AxisY.LabelStyle.ForeColor = Color.FromArgb(80, 90, 110)

        _trendChart.ChartAreas.Add(area)

        ' String X values make the chart treat the dd/MM labels as categories in the order they
        ' are added, rather than as dates.
        Dim sPembelian As New Series("Pembelian") With {
            .ChartType = SeriesChartType.SplineArea,
            .Color = Color.FromArgb(110, 169, 109),
            .BorderWidth = 2,
            .XValueType = ChartValueType.String
        }

        Dim sPenjualan As New Series("Penjualan") With {
            .ChartType = SeriesChartType.Spline,
            .Color = Color.FromArgb(66, 133, 244),
            .BorderWidth = 3,
            .XValueType = ChartValueType.String
        }

        _trendChart.Series.Add(sPembelian)
        _trendChart.Series.Add(sPenjualan)

        Dim chartLegend As New Legend("MainLegend") With {
            .Docking = Docking.Top,
            .Alignment = StringAlignment.Far,
            .BackColor = Color.White
        }
        _trendChart.Legends.Add(chartLegend)

        Panel2.Controls.Add(_trendChart)
        ' Bringing the chart to the front makes it dock last inside Panel2, so with Fill it takes
        ' only the space left after Panel2's other docked children.
        _trendChart.BringToFront()
    End Sub

    ''' <summary>
    ''' Returns one total per calendar day for the last days days, including today. Days with no
    ''' rows are simply missing from the map, and any query failure returns whatever was read so
    ''' far, often an empty map.
    ''' </summary>
    Private Function GetDailyMap(tableName As String, dateColumn As String, valueColumn As String, days As Integer) As Dictionary(Of Date, Decimal)
        Dim result As New Dictionary(Of Date, Decimal)
        Try
            bukaDB()
            ' Table and column names are inserted as text, so only the caller's fixed literals
            ' reach this string. The cutoff date is passed as a parameter.
            Dim sql = $"SELECT DATE({dateColumn}) tgl, IFNULL(SUM({valueColumn}),0) total " &
                      $"FROM {tableName} " &
                      $"WHERE {dateColumn} >= @mulai GROUP BY DATE({dateColumn})"
            Using cmd As New MySqlCommand(sql, sqlConnection)
                ' With days = 7 the start date is today minus 6, so the window covers exactly
                ' seven dates ending today.
                cmd.Parameters.AddWithValue("@mulai", Date.Today.AddDays(-(days - 1)).ToString("yyyy-MM-dd"))
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        ' Keys are stored as date-only values, so they match the midnight dates
                        ' that UpdateTrendChart builds from Date.Today.
                        Dim d = Convert.ToDateTime(rd("tgl"))
                        Dim val As Decimal = 0D
                        ' If the text cannot be parsed, val stays 0 and that day is recorded as
                        ' zero.
                        Decimal.TryParse(rd("total").ToString(), val)
                        result(d.Date) = val
                    End While
                End Using
            End Using
        Catch
        Finally
            TutupDB()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Fills both series with one point per day, oldest first, for today and the six days before
    ''' it.
    ''' </summary>
    Private Sub UpdateTrendChart()
        If _trendChart Is Nothing Then Return

        Const daysBack As Integer = 6
        ' daysBack + 1 = 7 days are fetched, which must match the 6-to-0 loop below for every
        ' plotted day to have data.
        Dim mapPembelian = GetDailyMap("vwpiheader", "tanggalfaktur", "total", daysBack + 1)
        Dim mapPenjualan = GetDailyMap("vwsiheader", "tanggalfaktur", "total", daysBack + 1)
        Dim sPembelian = _trendChart.Series("Pembelian")
        Dim sPenjualan = _trendChart.Series("Penjualan")

        sPembelian.Points.Clear()
        sPenjualan.Points.Clear()

        ' i = 6 gives the point for today minus 6 and i = 0 gives today, so the right-most point
        ' is the current day.
        For i = 6 To 0 Step -1
            Dim day = Date.Today.AddDays(-i)
            Dim xLabel = day.ToString("dd/MM")
            ' Days missing from the map are plotted as 0, so the line drops to the axis instead of
            ' leaving a gap.
            Dim vBeli = If(mapPembelian.ContainsKey(day), mapPembelian(day), 0D)
            Dim vJual = If(mapPenjualan.ContainsKey(day), mapPenjualan(day), 0D)
            sPembelian.Points.AddXY(xLabel, vBeli)
            sPenjualan.Points.AddXY(xLabel, vJual)
        Next
    End Sub

    ''' <summary>
    ''' Returns silently if either control is Nothing. The Enable and Use flags are required,
    ''' because the row and header colours and fonts are ignored without them.
    ''' </summary>
    Private Sub StyleGrid(gc As GridControl, gv As GridView)
        If gc Is Nothing OrElse gv Is Nothing Then Return
        gc.UseEmbeddedNavigator = True
        ' {0} and {1} are filled by the navigator with the current record number and the record
        ' count.
        gc.EmbeddedNavigator.TextStringFormat = "{0} dari {1}"
        gv.OptionsView.EnableAppearanceEvenRow = True
        gv.OptionsView.EnableAppearanceOddRow = True
        gv.Appearance.EvenRow.BackColor = Color.FromArgb(248, 250, 252)
        gv.Appearance.EvenRow.Options.UseBackColor = True
        gv.Appearance.OddRow.BackColor = Color.White
        gv.Appearance.OddRow.Options.UseBackColor = True
        gv.Appearance.HeaderPanel.BackColor = Color.FromArgb(238, 243, 250)
        gv.Appearance.HeaderPanel.ForeColor = Color.FromArgb(32, 48, 70)
        gv.Appearance.HeaderPanel.Font = New Font("Segoe UI Semibold", 9.5!, FontStyle.Bold)
        gv.Appearance.HeaderPanel.Options.UseBackColor = True
        gv.Appearance.HeaderPanel.Options.UseForeColor = True
        gv.Appearance.HeaderPanel.Options.UseFont = True
        gv.Appearance.Row.Font = New Font("Segoe UI", 9.5!)
        gv.Appearance.Row.Options.UseFont = True
    End Sub

    ''' <summary>
    ''' For example, 1234567.4 becomes "Rp 1.234.567,-": N0 rounds to whole units, and id-ID uses
    ''' the dot as its group separator.
    ''' </summary>
    Private Function Rp(value As Decimal) As String
        Return "Rp " & value.ToString("N0", fmtId) & ",-"
    End Function

    ''' <summary>
    ''' Any failure shows the error message and returns 0. The connection is closed in every case.
    ''' </summary>
    Private Function GetSumDecimal(sql As String, ParamArray prms() As MySqlParameter) As Decimal
        ' Stays 0 when the query returns NULL, no row, or text that cannot be parsed as a number.
        Dim result As Decimal = 0D
        Try
            bukaDB()
            Using cmd As New MySqlCommand(sql, sqlConnection)
                If prms IsNot Nothing Then cmd.Parameters.AddRange(prms)
                Dim v = cmd.ExecuteScalar()
                If v IsNot Nothing AndAlso v IsNot DBNull.Value Then
                    Decimal.TryParse(v.ToString(), result)
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            TutupDB()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Sums today's purchase totals by exact match on tanggalfaktur against the yyyy-MM-dd string
    ''' in today.
    ''' </summary>
    Private Sub datapembelian()
        Dim sql = "SELECT IFNULL(SUM(total),0) FROM vwpiheader WHERE tanggalfaktur = @tgl"
        Dim val = GetSumDecimal(sql, New MySqlParameter("@tgl", today))
        lblsimpanan.Text = Rp(val)
    End Sub

    ''' <summary>
    ''' Payments flagged with a dlt value other than '0' are excluded; rows where dlt is NULL count
    ''' as not deleted.
    ''' </summary>
    Private Sub datapelunasanpi()
        Dim sql = "SELECT IFNULL(SUM(bayardetail),0) FROM vwpembayaranhutang WHERE tanggal = @tgl AND IFNULL(dlt,'0')='0'"
        Dim val = GetSumDecimal(sql, New MySqlParameter("@tgl", today))
        lbltarikkan.Text = Rp(val)
    End Sub

    Private Sub datapelunasansi()
        Dim sql = "SELECT IFNULL(SUM(bayardetail),0) FROM vwpembayaranpiutang WHERE tanggal = @tgl AND IFNULL(dlt,'0')='0'"
        Dim val = GetSumDecimal(sql, New MySqlParameter("@tgl", today))
        lblpelunasansi.Text = Rp(val)
    End Sub

    ''' <summary>
    ''' Same pattern as datapembelian, run against vwsiheader, with the result written to
    ''' lblpinjaman.
    ''' </summary>
    Private Sub datapinjaman()
        Dim sql = "SELECT IFNULL(SUM(total),0) FROM vwsiheader WHERE tanggalfaktur = @tgl"
        Dim val = GetSumDecimal(sql, New MySqlParameter("@tgl", today))
        lblpinjaman.Text = Rp(val)
    End Sub

    ''' <summary>
    ''' Includes every invoice due today or earlier, including ones due long before. A NULL status
    ''' is treated as KREDIT, so those rows are counted; only LUNAS, in any letter case, is left
    ''' out.
    ''' </summary>
    Private Sub datasimpananatuhtempo()
        Dim sql = "SELECT IFNULL(SUM(total),0) FROM vwpiheader WHERE tanggaljatuhtempo <= @tgl AND IFNULL(UPPER(status),'KREDIT') <> 'LUNAS'"
        Dim val = GetSumDecimal(sql, New MySqlParameter("@tgl", today))
        lblsimpananjthtempo.Text = Rp(val)
    End Sub

    ''' <summary>
    ''' Unlike the purchase side, this counts only rows whose status is KREDIT, so rows with a NULL
    ''' or other status are not included.
    ''' </summary>
    Private Sub datapinjamanjatuhtempo()
        Dim sql = "SELECT IFNULL(SUM(total),0) FROM vwsiheader WHERE tanggaljatuhtempo <= @tgl AND status = 'KREDIT'"
        Dim val = GetSumDecimal(sql, New MySqlParameter("@tgl", today))
        lblpinjamanjatuhtempo.Text = Rp(val)
    End Sub

    ''' <summary>
    ''' Called after the grid is bound, because the columns this loop locks are the ones the new
    ''' DataTable produced.
    ''' </summary>
    Private Sub read_only1()
        For i As Integer = 0 To GridView1.Columns.Count - 1
            GridView1.Columns(i).OptionsColumn.AllowEdit = False
        Next
    End Sub

    Private Sub read_only2()
        For i As Integer = 0 To GridView2.Columns.Count - 1
            GridView2.Columns(i).OptionsColumn.AllowEdit = False
        Next
    End Sub

    Private Sub read_only3()
        For i As Integer = 0 To GridView3.Columns.Count - 1
            GridView3.Columns(i).OptionsColumn.AllowEdit = False
        Next
    End Sub

    ''' <summary>
    ''' Lists items whose rasio is at most 1. The aliases qty and qtymin must match the column names
    ''' used in the formatting block below.
    ''' </summary>
    Private Sub gridbarangakanhabis()
        Try
            bukaDB()
            Using da As New MySqlDataAdapter(
            "SELECT kodebarang, namabarang, qtyk AS qty, stockminimum AS qtymin, rasio FROM vwpersediaanbaranghargajual WHERE rasio <= 1",
            konek)
                Dim dt As New DataTable()
                da.Fill(dt)
                GridControl3.DataSource = dt
            End Using

            ' Columns are looked up by name. If the query stops returning one of these names, the
            ' lookup gives Nothing and the resulting error ends up in the message box.
            With GridView3
                .Columns("qty").DisplayFormat.FormatType = FormatType.Numeric : .Columns("qty").DisplayFormat.FormatString = "N2"
                .Columns("qtymin").DisplayFormat.FormatType = FormatType.Numeric : .Columns("qtymin").DisplayFormat.FormatString = "N2"
                .Columns("rasio").DisplayFormat.FormatType = FormatType.Numeric : .Columns("rasio").DisplayFormat.FormatString = "N2"
                .Columns("kodebarang").Width = 100
                .Columns("namabarang").Width = 200
                .Columns("qty").Width = 60
                .Columns("rasio").Width = 60
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            TutupDB()
        End Try
        ' Runs even when loading failed. In that case it locks whatever columns the grid still
        ' has.
        read_only3()
    End Sub


    ''' <summary>
    ''' Groups unpaid purchase totals by supplier, using the same filter as datasimpananatuhtempo,
    ''' so the grid rows add up to that card's amount.
    ''' </summary>
    Private Sub gridsimpananjatuhtempo()
        Try
            bukaDB()
            Dim sql = "SELECT namasupplier, IFNULL(SUM(total),0) AS total FROM vwpiheader WHERE tanggaljatuhtempo <= @tgl AND IFNULL(UPPER(status),'KREDIT') <> 'LUNAS' GROUP BY namasupplier"
            Using cmd As New MySqlCommand(sql, sqlConnection)
                cmd.Parameters.AddWithValue("@tgl", today)
                Using da As New MySqlDataAdapter(cmd)
                    Dim dt As New DataTable()
                    da.Fill(dt)
                    GridControl1.DataSource = dt
                End Using
            End Using

            With GridView1
                .Columns("total").DisplayFormat.FormatType = FormatType.Numeric
                .Columns("total").DisplayFormat.FormatString = "N2"
                .BestFitColumns()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            TutupDB()
        End Try
        ' Placed after the Try block so the grid is made read-only even when the query fails.
        read_only1()
    End Sub

    ''' <summary>
    ''' Groups by customer with the same filter as datapinjamanjatuhtempo, so the grid rows add up
    ''' to that card's amount.
    ''' </summary>
    Private Sub gridpinjamanjatuhtempo()
        Try
            bukaDB()
            Dim sql = "SELECT namapelanggan, IFNULL(SUM(total),0) AS total FROM vwsiheader WHERE tanggaljatuhtempo <= @tgl AND status = 'KREDIT' GROUP BY namapelanggan"
            Using cmd As New MySqlCommand(sql, sqlConnection)
                cmd.Parameters.AddWithValue("@tgl", today)
                Using da As New MySqlDataAdapter(cmd)
                    Dim dt As New DataTable()
                    da.Fill(dt)
                    GridControl2.DataSource = dt
                End Using
            End Using

            With GridView2
                .Columns("total").DisplayFormat.FormatType = FormatType.Numeric
                .Columns("total").DisplayFormat.FormatString = "N2"
                .BestFitColumns()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            TutupDB()
        End Try
        read_only2()
    End Sub


    ''' <summary>
    ''' The order matters: the checkbox state is read first, styling then creates the cards and
    ''' chart, and the first refresh fills them. The timer is started unconditionally, but each tick
    ''' refreshes only while the checkbox is ticked.
    ''' </summary>
    Private Sub FDASHBOARD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call bacanote()
        ApplyModernDashboardStyle()
        RefreshAll()
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Resets today before any query, so after midnight an automatic refresh moves every daily
    ''' figure to the new date.
    ''' </summary>
    Private Sub RefreshAll()
        today = DateTime.Now.ToString("yyyy-MM-dd")
        datapembelian()
        datapelunasanpi()
        datapelunasansi()
        datapinjaman()
        datasimpananatuhtempo()
        gridsimpananjatuhtempo()
        gridpinjamanjatuhtempo()
        datapinjamanjatuhtempo()
        gridbarangakanhabis()
        ' Must come after the six label-filling calls above, because it copies their text into the
        ' cards.
        SyncSixCardValues()
        UpdateTrendChart()
    End Sub

    ''' <summary>
    ''' Reads the first line of Dashboard.ini under myPath; only the text TRUE, with any case or
    ''' surrounding spaces, turns auto-refresh on. An empty file gives FALSE, and any error such as
    ''' a missing file also gives unchecked.
    ''' </summary>
    Private Sub bacanote()
        Try
            sr = File.OpenText(myPath & "Dashboard.ini")
            Dim ch = "FALSE"
            If sr.Peek() <> -1 Then
                ch = (sr.ReadLine() & "").Trim().ToUpperInvariant()
            End If
            sr.Close()
            ' Changing Checked here raises CheckedChanged whenever the stored value differs from
            ' the current state. That saves the value again and shows the confirmation popup
            ' during load.
            CheckBox1.Checked = (ch = "TRUE")
        Catch
            CheckBox1.Checked = False
        End Try
    End Sub


    ''' <summary>
    ''' Saves on every change of the checkbox, whether the user clicked it or bacanote set it. The
    ''' popup appears only when savedashboard returns True.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If savedashboard(If(CheckBox1.Checked, "TRUE", "FALSE")) Then
            Call PopupHelper.Show("Auto Refresh telah disimpan..!!", "Sukses", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The timer keeps firing either way; unticking the checkbox only skips the refresh, it does
    ''' not stop the timer.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If CheckBox1.Checked Then
            RefreshAll()
        End If
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
End Namespace
