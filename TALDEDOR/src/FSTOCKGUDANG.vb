' Shows warehouse stock for each item and location in a DevExpress grid, with the remaining FIFO
' layers of each row as expandable detail rows. It also offers menu tools that check and repair
' FIFO cost (HPP) data in MySQL. LoadDataRecord builds SQL in BuildMasterStockSql, and
' LoadMasterData fills a fresh DataTable from it. That table is then reconciled with the
' trfifo_layer summary, given location names, and bound in a DataSet with a relation to the layer
' table before the grid is styled. The repair handlers run stored procedures or a transactional
' orphan cleanup, show the cross-check text from BuildCrossCheckFifoVsSumberText, and always end
' by reloading. ApplyActiveFilterCondition must run before the non-date SQL is built, and
' forceHppFromFifoDisplay, once set by a repair, changes how every later load fills HPP.
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Namespace TALDEDOR
Public Class FSTOCKGUDANG
    ''' <summary>
    ''' Holds the master table from the most recent load; each load replaces it with a newly filled
    ''' table, which then becomes the "Master" table of a new DataSet.
    ''' </summary>
    Private stockDataTable As DataTable
    ''' <summary>
    ''' Holds either "where Aktif = 'Aktif'" or an empty string, set by ApplyActiveFilterCondition.
    ''' It is spliced as raw text between the FROM view and the group by of the non-date query, and
    ''' IsActiveOnlyFilterEnabled reads it to decide whether FIFO-only rows must be active items.
    ''' </summary>
    Private activeFilterClause As String
    ''' <summary>
    ''' Detail view created once by ConfigureMasterDetailFifoView and reused as the level template
    ''' on every rebind.
    ''' </summary>
    Private fifoMasterDetailView As GridView
    ''' <summary>
    ''' Holds the layer table last attached to the DataSet, whether it is the full layer list or the
    ''' empty schema used for date loads.
    ''' </summary>
    Private fifoLayerCacheTable As DataTable
    ''' <summary>
    ''' The same name is given to the DataSet relation and to the grid level node, and the grid
    ''' matches the two by this name.
    ''' </summary>
    Private Const FifoRelationName As String = "FifoDetailRel"
    ''' <summary>
    ''' Starts False, so loads only fill HPP where it is missing. Both repair handlers set it to
    ''' True and nothing shown resets it, so every later load replaces HPP with the FIFO average
    ''' wherever one exists.
    ''' </summary>
    Private forceHppFromFifoDisplay As Boolean = False
    ''' <summary>
    ''' One wait form is shared across the ShowRepairWait calls of a repair run; CloseRepairWait
    ''' disposes it and sets this field back to Nothing.
    ''' </summary>
    Private waitRepairForm As WaitForm1
    ''' <summary>
    ''' Turns a field name into a column caption. Underscore names become PascalCase ("qty_sisa"
    ''' gives "QtySisa"). The kode, nama, tanggal and qty prefixes get their next letter raised
    ''' ("namabarang" gives "NamaBarang", "tanggalmasuk" gives "TanggalMasuk"). Anything else only
    ''' gets its first letter raised. Null or blank input returns an empty string.
    ''' </summary>
    Private Function BuildCaptionFromFieldName(fieldName As String) As String
        Dim raw = If(fieldName, "").Trim()
        If raw = "" Then Return ""

        ' Empty parts are skipped, so "hpp__unit" still gives "HppUnit". The rest of each part
        ' keeps its case.
        If raw.Contains("_") Then
            Dim parts = raw.Split("_"c)
            Dim builder = ""
            For Each p In parts
                If Not String.IsNullOrWhiteSpace(p) Then
                    builder &= Char.ToUpperInvariant(p(0)) & p.Substring(1)
                End If
            Next
            Return builder
        End If

        Dim low = raw.ToLowerInvariant()
        ' The prefix is matched without regard to case, but the remainder keeps the case it had,
        ' so "KODELOKASI" gives "KodeLOKASI". The length guard keeps raw(4) inside the string; a
        ' bare "kode" falls through to the final rule and becomes "Kode".
        If low.StartsWith("kode") AndAlso raw.Length > 4 Then
            Return "Kode" & Char.ToUpperInvariant(raw(4)) & raw.Substring(5)
        End If
        If low.StartsWith("nama") AndAlso raw.Length > 4 Then
            Return "Nama" & Char.ToUpperInvariant(raw(4)) & raw.Substring(5)
        End If
        If low.StartsWith("tanggal") AndAlso raw.Length > 7 Then
            Return "Tanggal" & Char.ToUpperInvariant(raw(7)) & raw.Substring(8)
        End If
        If low.StartsWith("qty") AndAlso raw.Length > 3 Then
            Return "Qty" & Char.ToUpperInvariant(raw(3)) & raw.Substring(4)
        End If

        ' Fallback for names without a known prefix: "total" gives "Total".
        Return Char.ToUpperInvariant(raw(0)) & raw.Substring(1)
    End Function

    ''' <summary>
    ''' Builds a multi-section text report comparing FIFO layer values with the purchase document
    ''' prices they came from. It runs four queries on Koneksi.sqlConnection: an overall total, the
    ''' five purchase documents with the largest gap, the ten items whose stock value most exceeds
    ''' purchase source value, and the ten inventory accounts whose FIFO value differs most from the
    ''' balance sheet. Query errors are not caught here; they reach the caller.
    ''' </summary>
    Private Function BuildCrossCheckFifoVsSumberText() As String
        Dim selisih As Decimal = 0D
        Dim nilaiFifo As Decimal = 0D
        Dim nilaiSumber As Decimal = 0D

        Dim dtDoc As New DataTable()
        Dim dtBarang As New DataTable()
        Dim dtAkun As New DataTable()

        ' The source unit price is hargatotal / (qty * konversi) when hargatotal > 0, else
        ' hargasatuan / konversi, with konversi 0 treated as 1 and a zero divisor turned into NULL
        ' and then 0. Example: hargatotal 120000, qty 10, konversi 12 gives 1000 per base unit; a
        ' layer with qty_sisa 30 and hpp_unit 1050 adds 31500 FIFO, 30000 source and a gap of
        ' 1500.
        Dim sqlSummary = "SELECT " &
                  "  COALESCE(SUM(COALESCE(l.qty_sisa,0) * COALESCE(l.hpp_unit,0)),0) AS nilai_fifo, " &
                  "  COALESCE(SUM(COALESCE(l.qty_sisa,0) * COALESCE(CASE " &
                  "      WHEN COALESCE(d.hargatotal,0) > 0 THEN COALESCE(d.hargatotal,0) / NULLIF(COALESCE(d.qty,0) * COALESCE(NULLIF(d.konversi,0),1),0) " &
                  "      ELSE COALESCE(d.hargasatuan,0) / COALESCE(NULLIF(d.konversi,0),1) END,0)),0) AS nilai_sumber, " &
                  "  COALESCE(SUM(COALESCE(l.qty_sisa,0) * (COALESCE(l.hpp_unit,0) - COALESCE(CASE " &
                  "      WHEN COALESCE(d.hargatotal,0) > 0 THEN COALESCE(d.hargatotal,0) / NULLIF(COALESCE(d.qty,0) * COALESCE(NULLIF(d.konversi,0),1),0) " &
                  "      ELSE COALESCE(d.hargasatuan,0) / COALESCE(NULLIF(d.konversi,0),1) END,0))),0) AS selisih " &
                  "FROM trfifo_layer l " &
                  "LEFT JOIN trpidetail d ON d.kodepi = l.source_no AND CAST(d.ID AS CHAR)=l.source_detail_id AND COALESCE(d.DLT,'0')='0' " &
                  "WHERE l.source_type='PEMBELIAN' AND COALESCE(l.qty_sisa,0) > 0"

        ' The aggregate returns a single row; if nothing can be read, all three totals stay 0.
        Using cmd As New MySqlCommand(sqlSummary, Koneksi.sqlConnection)
            Using rd = cmd.ExecuteReader()
                If rd.Read() Then
                    nilaiFifo = ToDecimalSafe(rd("nilai_fifo"))
                    nilaiSumber = ToDecimalSafe(rd("nilai_sumber"))
                    selisih = ToDecimalSafe(rd("selisih"))
                End If
            End Using
        End Using

        ' Groups the same per-layer gap by purchase document, rounds it to 2 decimals, drops gaps
        ' of 0.01 or less in either direction, and keeps the five largest by absolute value.
        Dim sqlTopDoc = "SELECT * FROM (" &
                " SELECT l.source_no AS kodepi, " &
                "         ROUND(SUM(COALESCE(l.qty_sisa,0) * (COALESCE(l.hpp_unit,0) - COALESCE(CASE " &
                "              WHEN COALESCE(d.hargatotal,0) > 0 THEN COALESCE(d.hargatotal,0) / NULLIF(COALESCE(d.qty,0) * COALESCE(NULLIF(d.konversi,0),1),0) " &
                "              ELSE COALESCE(d.hargasatuan,0) / COALESCE(NULLIF(d.konversi,0),1) END,0))),2) AS selisih " &
                "  FROM trfifo_layer l " &
                "  LEFT JOIN trpidetail d ON d.kodepi = l.source_no AND CAST(d.ID AS CHAR)=l.source_detail_id AND COALESCE(d.DLT,'0')='0' " &
                "  WHERE l.source_type='PEMBELIAN' AND COALESCE(l.qty_sisa,0) > 0 " &
                "  GROUP BY l.source_no " &
                ") x WHERE ABS(x.selisih) > 0.01 ORDER BY ABS(x.selisih) DESC LIMIT 5"

        Using da As New MySqlDataAdapter(sqlTopDoc, Koneksi.sqlConnection)
            da.Fill(dtDoc)
        End Using

        ' Works per item over all layers with stock left. Layers that are not from purchases count
        ' fully in nilai_stock but contribute nothing to nilai_sumber_pi, so they raise selisih
        ' and are reported separately as nilai_non_pi. Only positive gaps above 0.01 are kept,
        ' largest first, up to ten.
        Dim sqlTopBarang = "SELECT * FROM (" &
                   " SELECT l.kodebarang, " &
                   "         COALESCE(MAX(b.namabarang),'') AS namabarang, " &
                   "         ROUND(SUM(COALESCE(l.qty_sisa,0) * COALESCE(l.hpp_unit,0)),2) AS nilai_stock, " &
                   "         ROUND(SUM(CASE WHEN l.source_type='PEMBELIAN' THEN COALESCE(l.qty_sisa,0) * COALESCE(CASE " &
                   "             WHEN COALESCE(d.hargatotal,0) > 0 THEN COALESCE(d.hargatotal,0) / NULLIF(COALESCE(d.qty,0) * COALESCE(NULLIF(d.konversi,0),1),0) " &
                   "             ELSE COALESCE(d.hargasatuan,0) / COALESCE(NULLIF(d.konversi,0),1) END,0) ELSE 0 END),2) AS nilai_sumber_pi, " &
                   "         ROUND(SUM(CASE WHEN l.source_type <> 'PEMBELIAN' THEN COALESCE(l.qty_sisa,0) * COALESCE(l.hpp_unit,0) ELSE 0 END),2) AS nilai_non_pi, " &
                   "         ROUND(SUM(COALESCE(l.qty_sisa,0) * COALESCE(l.hpp_unit,0)) - " &
                   "               SUM(CASE WHEN l.source_type='PEMBELIAN' THEN COALESCE(l.qty_sisa,0) * COALESCE(CASE " &
                   "                   WHEN COALESCE(d.hargatotal,0) > 0 THEN COALESCE(d.hargatotal,0) / NULLIF(COALESCE(d.qty,0) * COALESCE(NULLIF(d.konversi,0),1),0) " &
                   "                   ELSE COALESCE(d.hargasatuan,0) / COALESCE(NULLIF(d.konversi,0),1) END,0) ELSE 0 END),2) AS selisih " &
                   "  FROM trfifo_layer l " &
                   "  LEFT JOIN trpidetail d ON d.kodepi = l.source_no AND CAST(d.ID AS CHAR)=l.source_detail_id AND COALESCE(d.DLT,'0')='0' " &
                   "  LEFT JOIN msbarang b ON b.kodebarang = l.kodebarang " &
                   "  WHERE COALESCE(l.qty_sisa,0) > 0 " &
                   "  GROUP BY l.kodebarang " &
                   ") x WHERE x.selisih > 0.01 ORDER BY x.selisih DESC LIMIT 10"

        Using da As New MySqlDataAdapter(sqlTopBarang, Koneksi.sqlConnection)
            da.Fill(dtBarang)
        End Using

        ' The account list is the union of accounts seen in the layers, in trstock_movement, and
        ' in vwneraca rows whose account is used by some item in msbarang. Items with a blank
        ' account are grouped under "(KOSONG)". For each account the query compares remaining FIFO
        ' value, net movement value (in minus out) and ledger Saldo, but filters and sorts only on
        ' FIFO minus ledger.
        Dim sqlTopAkun = "SELECT * FROM (" &
                 " SELECT k.kodeakun, " &
                 "        COALESCE(f.nilai_fifo,0) AS nilai_fifo, " &
                 "        COALESCE(m.nilai_movement,0) AS nilai_movement, " &
                 "        COALESCE(n.nilai_neraca,0) AS nilai_neraca, " &
                 "        ROUND(COALESCE(f.nilai_fifo,0) - COALESCE(n.nilai_neraca,0),2) AS selisih, " &
                 "        ROUND(COALESCE(f.nilai_fifo,0) - COALESCE(m.nilai_movement,0),2) AS selisih_fifo_movement, " &
                 "        ROUND(COALESCE(m.nilai_movement,0) - COALESCE(n.nilai_neraca,0),2) AS selisih_movement_neraca " &
                 "  FROM ( " &
                 "    SELECT kodeakun FROM ( " &
                 "      SELECT COALESCE(NULLIF(TRIM(b.kodeakunpersediaan),''),'(KOSONG)') AS kodeakun " &
                 "      FROM trfifo_layer l " &
                 "      LEFT JOIN msbarang b ON b.kodebarang = l.kodebarang " &
                 "      WHERE COALESCE(l.qty_sisa,0) > 0 " &
                 "      GROUP BY COALESCE(NULLIF(TRIM(b.kodeakunpersediaan),''),'(KOSONG)') " &
                 "      UNION " &
                 "      SELECT COALESCE(NULLIF(TRIM(b.kodeakunpersediaan),''),'(KOSONG)') AS kodeakun " &
                 "      FROM trstock_movement sm " &
                 "      LEFT JOIN msbarang b ON b.kodebarang = sm.kodebarang " &
                 "      GROUP BY COALESCE(NULLIF(TRIM(b.kodeakunpersediaan),''),'(KOSONG)') " &
                 "      UNION " &
                 "      SELECT n.kodeakun " &
                 "      FROM vwneraca n " &
                 "      JOIN (SELECT DISTINCT TRIM(COALESCE(kodeakunpersediaan,'')) AS kodeakun FROM msbarang WHERE TRIM(COALESCE(kodeakunpersediaan,'')) <> '') a ON a.kodeakun = n.kodeakun " &
                 "      GROUP BY n.kodeakun " &
                 "    ) u " &
                 "  ) k " &
                 "  LEFT JOIN ( " &
                 "    SELECT COALESCE(NULLIF(TRIM(b.kodeakunpersediaan),''),'(KOSONG)') AS kodeakun, " &
                 "           ROUND(SUM(COALESCE(l.qty_sisa,0) * COALESCE(l.hpp_unit,0)),2) AS nilai_fifo " &
                 "    FROM trfifo_layer l " &
                 "    LEFT JOIN msbarang b ON b.kodebarang = l.kodebarang " &
                 "    WHERE COALESCE(l.qty_sisa,0) > 0 " &
                 "    GROUP BY COALESCE(NULLIF(TRIM(b.kodeakunpersediaan),''),'(KOSONG)') " &
                 "  ) f ON f.kodeakun = k.kodeakun " &
                 "  LEFT JOIN ( " &
                 "    SELECT COALESCE(NULLIF(TRIM(b.kodeakunpersediaan),''),'(KOSONG)') AS kodeakun, " &
                 "           ROUND(SUM(COALESCE(sm.nilai_in,0) - COALESCE(sm.nilai_out,0)),2) AS nilai_movement " &
                 "    FROM trstock_movement sm " &
                 "    LEFT JOIN msbarang b ON b.kodebarang = sm.kodebarang " &
                 "    GROUP BY COALESCE(NULLIF(TRIM(b.kodeakunpersediaan),''),'(KOSONG)') " &
                 "  ) m ON m.kodeakun = k.kodeakun " &
                 "  LEFT JOIN ( " &
                 "    SELECT n.kodeakun, ROUND(SUM(COALESCE(n.Saldo,0)),2) AS nilai_neraca " &
                 "    FROM vwneraca n " &
                 "    JOIN (SELECT DISTINCT TRIM(COALESCE(kodeakunpersediaan,'')) AS kodeakun FROM msbarang WHERE TRIM(COALESCE(kodeakunpersediaan,'')) <> '') a ON a.kodeakun = n.kodeakun " &
                 "    GROUP BY n.kodeakun " &
                 "  ) n ON n.kodeakun = k.kodeakun " &
                 ") x WHERE ABS(x.selisih) > 0.01 ORDER BY ABS(x.selisih) DESC LIMIT 10"

        ' Fills the account table that feeds the last section of the report.
        Using da As New MySqlDataAdapter(sqlTopAkun, Koneksi.sqlConnection)
            da.Fill(dtAkun)
        End Using

        ' All amounts are formatted N2. Each top list section is added only when its table has
        ' rows, so a clean database yields just the three summary lines.
        Dim outText As String = "Cross Check HPP FIFO vs Sumber" & vbCrLf &
                                "Nilai FIFO Layer Sisa: " & nilaiFifo.ToString("N2") & vbCrLf &
                                "Nilai Sumber Setara Sisa: " & nilaiSumber.ToString("N2") & vbCrLf &
                                "Selisih: " & selisih.ToString("N2")

        If dtDoc.Rows.Count > 0 Then
            outText &= vbCrLf & vbCrLf & "Top dokumen selisih:" & vbCrLf
            For Each dr As DataRow In dtDoc.Rows
                outText &= "- " & Convert.ToString(dr("kodepi")) & " : " & ToDecimalSafe(dr("selisih")).ToString("N2") & vbCrLf
            Next
        End If

        If dtBarang.Rows.Count > 0 Then
            outText &= vbCrLf & vbCrLf & "Top kodebarang (Stock Gudang > Sumber PI):" & vbCrLf
            For Each dr As DataRow In dtBarang.Rows
                outText &= "- " & Convert.ToString(dr("kodebarang")) &
                           " | " & Convert.ToString(dr("namabarang")) &
                           " : Selisih " & ToDecimalSafe(dr("selisih")).ToString("N2") &
                           " (Non-PI " & ToDecimalSafe(dr("nilai_non_pi")).ToString("N2") & ")" & vbCrLf
            Next
        End If

        If dtAkun.Rows.Count > 0 Then
            outText &= vbCrLf & vbCrLf & "Top akun persediaan selisih (FIFO vs Neraca):" & vbCrLf
            For Each dr As DataRow In dtAkun.Rows
                outText &= "- " & Convert.ToString(dr("kodeakun")) &
                           " : FIFO " & ToDecimalSafe(dr("nilai_fifo")).ToString("N2") &
                           " | Movement " & ToDecimalSafe(dr("nilai_movement")).ToString("N2") &
                           " | Neraca " & ToDecimalSafe(dr("nilai_neraca")).ToString("N2") &
                           " | Selisih " & ToDecimalSafe(dr("selisih")).ToString("N2") &
                           " (F-M " & ToDecimalSafe(dr("selisih_fifo_movement")).ToString("N2") &
                           ", M-N " & ToDecimalSafe(dr("selisih_movement_neraca")).ToString("N2") & ")" & vbCrLf
            Next
        End If

        Return outText
    End Function

    ''' <summary>
    ''' Menu entry point for the cross-check. It brackets the report between Koneksi.bukaDB and
    ''' Koneksi.TutupDB and shows the result in a popup. Any exception becomes a warning popup
    ''' instead of propagating.
    ''' </summary>
    Private Sub RunCrossCheckFifoVsSumber(ByVal showWait As Boolean)
        Try
            If showWait Then
                ShowRepairWait("Cross Check FIFO", "Membandingkan FIFO layer vs sumber trpidetail...")
            End If

            ' Called before the report is built, because every query in
            ' BuildCrossCheckFifoVsSumberText is issued on Koneksi.sqlConnection.
            Koneksi.bukaDB()
            Dim txt = BuildCrossCheckFifoVsSumberText()
            PopupHelper.Show(txt, "Cross Check HPP FIFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            PopupHelper.Show(ex.Message, "Cross Check HPP FIFO Gagal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Errors from closing are swallowed so that the wait form below is still closed.
            Try
                Koneksi.TutupDB()
            Catch
            End Try
            If showWait Then
                CloseRepairWait()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Creates the wait form when none exists or the last one was disposed. It shows the form only
    ''' if it is hidden, so repeated calls during one repair just change its text. Refresh and
    ''' DoEvents let it repaint before the next blocking database call on the UI thread. All errors
    ''' are ignored, so the wait form cannot abort a repair.
    ''' </summary>
    Private Sub ShowRepairWait(ByVal caption As String, ByVal description As String)
        Try
            If waitRepairForm Is Nothing OrElse waitRepairForm.IsDisposed Then
                waitRepairForm = New WaitForm1()
            End If

            waitRepairForm.SetCaption(caption)
            waitRepairForm.SetDescription(description)

            If Not waitRepairForm.Visible Then
                waitRepairForm.StartPosition = FormStartPosition.CenterScreen
                waitRepairForm.Show(Me)
            End If

            waitRepairForm.BringToFront()
            waitRepairForm.Refresh()
            Application.DoEvents()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Closes and disposes the wait form if it is still alive, then always clears the field in
    ''' Finally so the next ShowRepairWait builds a new form.
    ''' </summary>
    Private Sub CloseRepairWait()
        Try
            If waitRepairForm IsNot Nothing AndAlso Not waitRepairForm.IsDisposed Then
                waitRepairForm.Close()
                waitRepairForm.Dispose()
            End If
        Catch
        Finally
            waitRepairForm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Replaces only captions that are blank or equal to the field name (ignoring case), so
    ''' captions set deliberately elsewhere survive. ConfigureMasterGridCompact runs afterwards for
    ''' the master view, and its captions win.
    ''' </summary>
    Private Sub ApplyAutoHeaderCaptions(ByVal view As GridView)
        If view Is Nothing Then Return

        For Each col As GridColumn In view.Columns
            If col Is Nothing OrElse String.IsNullOrWhiteSpace(col.FieldName) Then Continue For
            If String.IsNullOrWhiteSpace(col.Caption) OrElse String.Equals(col.Caption.Trim(), col.FieldName.Trim(), StringComparison.OrdinalIgnoreCase) Then
                col.Caption = BuildCaptionFromFieldName(col.FieldName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Must run before BuildMasterStockSql(False), because that query pastes activeFilterClause in
    ''' verbatim. When Koneksi.cek2 is "1", only rows whose Aktif is 'Aktif' are selected.
    ''' </summary>
    Public Sub ApplyActiveFilterCondition()
        If Koneksi.cek2 = "1" Then
            activeFilterClause = "where Aktif = 'Aktif'"
        Else
            activeFilterClause = ""
        End If
    End Sub
    ''' <summary>
    ''' Turns off editing column by column. Values still change in code through SetRowCellValue, as
    ''' AUTO HPP does.
    ''' </summary>
    Public Sub SetMasterGridReadOnly()
        For i As Integer = 0 To GridView1.Columns.Count - 1
            GridView1.Columns(i).OptionsColumn.AllowEdit = False
        Next
    End Sub
    ''' <summary>
    ''' Loads stock as of the date chosen in FFILTERTGL. FIFO reconciliation is off and the detail
    ''' is an empty layer schema, because layers describe current stock and not that date.
    ''' </summary>
    Public Sub LoadDataRecordByDate()
        Dim query As String = BuildMasterStockSql(True)
        LoadMasterData(query, False, False)
    End Sub

    ''' <summary>
    ''' Normal load: refreshes the active filter first, then reconciles with FIFO layers and
    ''' attaches the current layer rows as detail.
    ''' </summary>
    Public Sub LoadDataRecord()
        ApplyActiveFilterCondition()
        Dim query As String = BuildMasterStockSql(False)
        LoadMasterData(query, True, True)
    End Sub
    ''' <summary>
    ''' Lowercase entry points below each forward unchanged to the named method.
    ''' </summary>
    Public Sub filter()
        ApplyActiveFilterCondition()
    End Sub
    Public Sub Read_only()
        SetMasterGridReadOnly()
    End Sub
    Public Sub data_recordtgl()
        LoadDataRecordByDate()
    End Sub
    Public Sub data_record()
        LoadDataRecord()
    End Sub
    ''' <summary>
    ''' Returns one of two queries with the same column aliases, so later steps and the grid layout
    ''' work for both. The non-date query reads vwpersediaanbaranghargajual grouped by item and
    ''' location, with total = sum(QtyK) * HPP. The date query sums trstock_movement up to the
    ''' chosen day.
    ''' </summary>
    Private Function BuildMasterStockSql(ByVal isByDate As Boolean) As String
        Dim selectClause As String =
            "select " &
            "kodebarang as KodeBarang, " &
            "barcode as Barcode, " &
            "namabarang as NamaBarang, " &
            "kategori as Kategori, " &
            "merk as Merk, " &
            "sum(Qtyk) as QtyK, " &
            "satuan as Satuan, " &
            "hj as HJ, " &
            "namasupplier as NamaSupplier, " &
            "aktif as Aktif, " &
            "jenis as Jenis, " &
            "ppn as PPN, " &
            "kodelokasi as kodelokasi, " &
            "hpp as HPP, " &
            "(sum(QtyK) * HPP) as total "

        ' Item and location together form the key used later to match master rows with FIFO
        ' layers.
        Dim groupClause As String = " group by KodeBarang, kodelokasi"

        If isByDate Then
            ' The time part 23:59:59 makes the whole selected day count as included.
            Dim selectedDate As String = Format(FFILTERTGL.DateTimePicker2.Value, "yyyy-MM-dd 23:59:59")
            ' Empty Kategori and Merk keep the column set equal to the non-date query. HPP is net
            ' value divided by net quantity, and msbarang.hpp is used when net quantity is 0.
            ' Example: in 10 worth 100000 and out 4 worth 40000 gives QtyK 6, total 60000, HPP
            ' 10000.
            Return "SELECT " &
                "b.kodebarang AS KodeBarang, " &
                "b.barcode AS Barcode, " &
                "b.namabarang AS NamaBarang, " &
                "'' AS Kategori, " &
                "'' AS Merk, " &
                "SUM(COALESCE(m.qty_in,0) - COALESCE(m.qty_out,0)) AS QtyK, " &
                "b.satuan AS Satuan, " &
                "b.hj AS HJ, " &
                "COALESCE(s.namasupplier,'') AS NamaSupplier, " &
                "COALESCE(b.aktif,'AKTIF') AS Aktif, " &
                "COALESCE(b.jenis,'') AS Jenis, " &
                "COALESCE(b.ppn,'N') AS PPN, " &
                "COALESCE(m.kodelokasi,'') AS kodelokasi, " &
                "CASE " &
                "    WHEN SUM(COALESCE(m.qty_in,0) - COALESCE(m.qty_out,0)) = 0 THEN COALESCE(b.hpp,0) " &
                "    ELSE SUM(COALESCE(m.nilai_in,0) - COALESCE(m.nilai_out,0)) / NULLIF(SUM(COALESCE(m.qty_in,0) - COALESCE(m.qty_out,0)),0) " &
                "END AS HPP, " &
                "SUM(COALESCE(m.nilai_in,0) - COALESCE(m.nilai_out,0)) AS total " &
                "FROM trstock_movement m " &
                "INNER JOIN msbarang b ON b.kodebarang = m.kodebarang " &
                "LEFT JOIN mssupplier s ON s.kodesupplier = b.kodesupplier " &
                "WHERE m.tanggal <= '" & selectedDate & "' " &
                "GROUP BY b.kodebarang, b.barcode, b.namabarang, b.satuan, b.hj, s.namasupplier, b.aktif, b.jenis, b.ppn, m.kodelokasi"
        End If

        ' The clause goes between the FROM view and the group by; when it is empty, the view is
        ' read unfiltered.
        Return selectClause & "FROM vwpersediaanbaranghargajual " & activeFilterClause & groupClause
    End Function
    ''' <summary>
    ''' Order matters. The table is filled first, then FIFO quantities replace QtyK, then HPP is
    ''' overridden or patched, and location names are added before binding, so the Lokasi column
    ''' exists when the grid lays out columns. Styling runs last because it addresses columns by
    ''' name on the bound view.
    ''' </summary>
    Private Sub LoadMasterData(ByVal sql As String, ByVal reconcileWithCurrentFifo As Boolean, ByVal includeCurrentFifoDetail As Boolean)
        Try
            Koneksi.bukaDB()
            Dim adapter As New MySqlDataAdapter(sql, Koneksi.konek)
            Dim dt As New DataTable()
            adapter.Fill(dt)
            stockDataTable = dt
            ' Runs only if trfifo_layer exists in the current schema; otherwise the view's
            ' quantities are shown as they are.
            If reconcileWithCurrentFifo AndAlso HasFifoLayerTable() Then
                ReconcileMasterWithFifoLayers(stockDataTable)
            End If
            ' Once a repair has run, every row with a positive FIFO average takes it. Before that,
            ' only rows with stock but no positive HPP are filled.
            If forceHppFromFifoDisplay Then
                OverrideMasterHppFromFifo(stockDataTable)
            Else
                PatchMissingMasterHppFromFifo(stockDataTable)
            End If
            EnrichMasterWithNamaLokasi(stockDataTable)
            BindMasterWithFifoLayers(stockDataTable, includeCurrentFifoDetail)
            ApplyMasterGridStyle()
        Catch ex As Exception
            ' Recovery only for failed SQL whose text contains tanggalfaktur. It retries with the
            ' non-date query, binds with current layers and tells the user the date filter was
            ' dropped. If the retry also fails, its error is ignored and the original message is
            ' shown.
            If sql.IndexOf("tanggalfaktur", StringComparison.OrdinalIgnoreCase) >= 0 Then
                Try
                    Dim fallbackSql = BuildMasterStockSql(False)
                    Dim adapter As New MySqlDataAdapter(fallbackSql, Koneksi.konek)
                    Dim dt As New DataTable()
                    adapter.Fill(dt)
                    stockDataTable = dt
                    ReconcileMasterWithFifoLayers(stockDataTable)
                    EnrichMasterWithNamaLokasi(stockDataTable)
                    BindMasterWithFifoLayers(stockDataTable, True)
                    ApplyMasterGridStyle()
                    Koneksi.MsgBox("Filter tanggal tidak tersedia pada view database saat ini. Data ditampilkan tanpa filter tanggal.", MsgBoxStyle.OkOnly, Nothing)
                    SetMasterGridReadOnly()
                    ' Leaving from inside the Catch still runs the Finally below, but it skips the
                    ' SetMasterGridReadOnly after the Try, which is why that call is made just
                    ' above.
                    Return
                Catch
                End Try
            End If
            Koneksi.MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
        Finally
            Try
                Koneksi.TutupDB()
            Catch
            End Try
        End Try
        ' Reached after success and after an unrecovered error, so the grid stays read-only even
        ' when loading failed.
        SetMasterGridReadOnly()
    End Sub
    ''' <summary>
    ''' True only when trfifo_layer exists and total quantity out is at least 1% of total quantity
    ''' in across trstock_movement. Example: in 1000 and out 5 gives 0.005, so False; out 10 gives
    ''' True. Zero in or out, or any error, gives False.
    ''' </summary>
    Private Function CanUseFifoMasterValuation() As Boolean
        Try
            If Not HasFifoLayerTable() Then Return False

            Dim qtyIn As Decimal = 0D
            Dim qtyOut As Decimal = 0D
            Using cmd As New MySqlCommand("SELECT COALESCE(SUM(qty_in),0), COALESCE(SUM(qty_out),0) FROM trstock_movement", Koneksi.sqlConnection)
                Using rd = cmd.ExecuteReader()
                    If rd.Read() Then
                        qtyIn = ToDecimalSafe(rd(0))
                        qtyOut = ToDecimalSafe(rd(1))
                    End If
                End Using
            End Using

            If qtyIn <= 0D OrElse qtyOut <= 0D Then Return False
            Return (qtyOut / qtyIn) >= 0.01D
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds a Lokasi column holding the location name for each kodelokasi. Tables without
    ''' kodelokasi are left untouched.
    ''' </summary>
    Private Sub EnrichMasterWithNamaLokasi(ByVal masterTable As DataTable)
        If masterTable Is Nothing OrElse Not masterTable.Columns.Contains("kodelokasi") Then Exit Sub
        If Not masterTable.Columns.Contains("Lokasi") Then
            masterTable.Columns.Add("Lokasi", GetType(String))
        End If

        ' Lookup ignores case and trims codes on both sides. For duplicate codes, the first name
        ' read is kept.
        Dim mapLokasi As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Try
            Using cmd As New MySqlCommand("SELECT kodelokasi, lokasi FROM mslokasi", Koneksi.sqlConnection)
                Using rd As MySqlDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        Dim kode = Convert.ToString(rd("kodelokasi")).Trim()
                        Dim nama = Convert.ToString(rd("lokasi")).Trim()
                        If Not mapLokasi.ContainsKey(kode) Then
                            mapLokasi.Add(kode, nama)
                        End If
                    End While
                End Using
            End Using
        Catch
        End Try

        For Each row As DataRow In masterTable.Rows
            Dim kode = Convert.ToString(row("kodelokasi")).Trim()
            If mapLokasi.ContainsKey(kode) Then
                row("Lokasi") = mapLokasi(kode)
            Else
                ' Codes not found in mslokasi are shown as they are, so the column is never blank
                ' for a row that has a code.
                row("Lokasi") = kode
            End If
        Next
    End Sub

    ''' <summary>
    ''' Replaces HPP with the FIFO weighted average for every master row whose
    ''' "KodeBarang|kodelokasi" key has one above zero, and recomputes total as QtyK * HPP. Rows
    ''' without layers, or with a zero FIFO average, keep the values from the query. Missing key
    ''' columns make it do nothing.
    ''' </summary>
    Private Sub OverrideMasterHppFromFifo(ByVal masterTable As DataTable)
        If masterTable Is Nothing Then Exit Sub
        If Not masterTable.Columns.Contains("KodeBarang") Then Exit Sub
        If Not masterTable.Columns.Contains("kodelokasi") Then Exit Sub
        If Not masterTable.Columns.Contains("QtyK") OrElse Not masterTable.Columns.Contains("HPP") Then Exit Sub

        Dim fifoTable = FetchFifoLayerSummaryTable()
        If fifoTable Is Nothing OrElse fifoTable.Rows.Count = 0 Then Exit Sub

        ' Keys are joined as "code|location" and compared without regard to case. Writing through
        ' the indexer means a repeated key keeps the last value instead of throwing.
        Dim hppMap As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)
        For Each rowSrc As DataRow In fifoTable.Rows
            Dim key = Convert.ToString(rowSrc("KodeBarang")) & "|" & Convert.ToString(rowSrc("kodelokasi"))
            hppMap(key) = ToDecimalSafe(rowSrc("HppFifo"))
        Next

        For Each row As DataRow In masterTable.Rows
            Dim key = Convert.ToString(row("KodeBarang")) & "|" & Convert.ToString(row("kodelokasi"))
            If Not hppMap.ContainsKey(key) Then Continue For
            Dim hppFifo = hppMap(key)
            If hppFifo <= 0D Then Continue For
            Dim qty = ToDecimalSafe(row("QtyK"))
            row("HPP") = hppFifo
            If masterTable.Columns.Contains("total") Then
                row("total") = qty * hppFifo
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same lookup as OverrideMasterHppFromFifo, but it only fills rows that hold stock and lack a
    ''' price. Example: QtyK 5 and HPP 0 with a FIFO average of 2000 becomes HPP 2000 and total
    ''' 10000; a row with HPP 1500 is left alone.
    ''' </summary>
    Private Sub PatchMissingMasterHppFromFifo(ByVal masterTable As DataTable)
        If masterTable Is Nothing Then Exit Sub
        If Not masterTable.Columns.Contains("KodeBarang") Then Exit Sub
        If Not masterTable.Columns.Contains("kodelokasi") Then Exit Sub
        If Not masterTable.Columns.Contains("QtyK") OrElse Not masterTable.Columns.Contains("HPP") Then Exit Sub

        Dim fifoTable = FetchFifoLayerSummaryTable()
        If fifoTable Is Nothing OrElse fifoTable.Rows.Count = 0 Then Exit Sub

        Dim hppMap As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)
        For Each rowSrc As DataRow In fifoTable.Rows
            Dim key = Convert.ToString(rowSrc("KodeBarang")) & "|" & Convert.ToString(rowSrc("kodelokasi"))
            hppMap(key) = ToDecimalSafe(rowSrc("HppFifo"))
        Next

        For Each row As DataRow In masterTable.Rows
            Dim hppFromTable As Decimal = ToDecimalSafe(row("HPP"))
            Dim qty As Decimal = ToDecimalSafe(row("QtyK"))
            ' Rows with no positive stock, or with a positive HPP already, are skipped before the
            ' map lookup.
            If qty <= 0D OrElse hppFromTable > 0D Then Continue For

            Dim key = Convert.ToString(row("KodeBarang")) & "|" & Convert.ToString(row("kodelokasi"))
            If Not hppMap.ContainsKey(key) Then Continue For
            Dim hppFifo = hppMap(key)
            If hppFifo <= 0D Then Continue For

            row("HPP") = hppFifo
            If masterTable.Columns.Contains("total") Then
                row("total") = qty * hppFifo
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets captions, N2 formats and the row filter, then hands over to ConfigureMasterGridCompact.
    ''' That method runs last, so its widths and captions override the ones set here, for example
    ''' NamaBarang ends at 280 and not 260.
    ''' </summary>
    Private Sub ApplyMasterGridStyle()
        ApplyAutoHeaderCaptions(GridView1)

        If GridView1.Columns("NamaBarang") IsNot Nothing Then
            GridView1.Columns("NamaBarang").Width = 260
        End If
        If GridView1.Columns("HJ") IsNot Nothing Then
            GridView1.Columns("HJ").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("HJ").DisplayFormat.FormatString = "N2"
        End If
        If GridView1.Columns("HPP") IsNot Nothing Then
            GridView1.Columns("HPP").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("HPP").DisplayFormat.FormatString = "N2"
        End If
        If GridView1.Columns("total") IsNot Nothing Then
            GridView1.Columns("total").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("total").DisplayFormat.FormatString = "N2"
        End If
        If GridView1.Columns("QtyK") IsNot Nothing Then
            GridView1.Columns("QtyK").DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns("QtyK").DisplayFormat.FormatString = "N2"
        End If
        ' Rows with QtyK exactly 0 are hidden in the grid but stay in the table; negative
        ' quantities remain visible. Loops over GridView1 rows therefore see only non-zero rows.
        GridView1.ActiveFilterString = "[QtyK]<>0"

        ConfigureMasterGridCompact()
    End Sub
    ''' <summary>
    ''' Hides the descriptive columns, then places the seven main columns in a fixed order using
    ''' their position in the array as VisibleIndex. A column that does not exist is skipped without
    ''' shifting the others.
    ''' </summary>
    Private Sub ConfigureMasterGridCompact()
        Dim hiddenCols = New String() {"Barcode", "Kategori", "Merk", "HJ", "NamaSupplier", "Aktif", "Jenis", "PPN"}
        For Each colName In hiddenCols
            If GridView1.Columns(colName) IsNot Nothing Then
                GridView1.Columns(colName).Visible = False
            End If
        Next

        Dim visibleOrder = New String() {"KodeBarang", "NamaBarang", "QtyK", "Satuan", "Lokasi", "HPP", "total"}
        For i = 0 To visibleOrder.Length - 1
            If GridView1.Columns(visibleOrder(i)) IsNot Nothing Then
                GridView1.Columns(visibleOrder(i)).Visible = True
                GridView1.Columns(visibleOrder(i)).VisibleIndex = i
            End If
        Next

        GridView1.OptionsView.ColumnAutoWidth = True

        If GridView1.Columns("KodeBarang") IsNot Nothing Then
            GridView1.Columns("KodeBarang").Caption = "Kode"
            GridView1.Columns("KodeBarang").Width = 95
            GridView1.Columns("KodeBarang").MinWidth = 80
        End If
        If GridView1.Columns("NamaBarang") IsNot Nothing Then
            GridView1.Columns("NamaBarang").Caption = "Nama Barang"
            GridView1.Columns("NamaBarang").Width = 280
            GridView1.Columns("NamaBarang").MinWidth = 200
        End If
        If GridView1.Columns("QtyK") IsNot Nothing Then
            GridView1.Columns("QtyK").Caption = "Qty"
            GridView1.Columns("QtyK").Width = 85
            GridView1.Columns("QtyK").MinWidth = 70
            GridView1.Columns("QtyK").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("QtyK").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        End If
        If GridView1.Columns("Satuan") IsNot Nothing Then
            GridView1.Columns("Satuan").Width = 70
            GridView1.Columns("Satuan").MinWidth = 60
        End If
        If GridView1.Columns("kodelokasi") IsNot Nothing Then
            ' kodelokasi is hidden but must stay in the table because it is half of the
            ' master-detail key.
            GridView1.Columns("kodelokasi").Visible = False
        End If
        If GridView1.Columns("Lokasi") IsNot Nothing Then
            GridView1.Columns("Lokasi").Caption = "Gudang"
            GridView1.Columns("Lokasi").Width = 140
            GridView1.Columns("Lokasi").MinWidth = 90
        End If
        If GridView1.Columns("HPP") IsNot Nothing Then
            GridView1.Columns("HPP").Width = 120
            GridView1.Columns("HPP").MinWidth = 100
            GridView1.Columns("HPP").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("HPP").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        End If
        If GridView1.Columns("total") IsNot Nothing Then
            GridView1.Columns("total").Caption = "Nilai"
            GridView1.Columns("total").Width = 140
            GridView1.Columns("total").MinWidth = 120
            GridView1.Columns("total").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("total").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        End If
    End Sub

    ''' <summary>
    ''' Wraps the master table and a layer table in a new DataSet with a relation on item plus
    ''' location. It then points the grid at the master table and rebuilds the detail level. Each
    ''' call gets a freshly filled master table from LoadMasterData, which matters because a
    ''' DataTable can belong to only one DataSet.
    ''' </summary>
    Private Sub BindMasterWithFifoLayers(ByVal masterTable As DataTable, ByVal includeCurrentFifoDetail As Boolean)
        If masterTable Is Nothing Then
            GridControl1.DataSource = Nothing
            Exit Sub
        End If

        masterTable.TableName = "Master"

        Dim ds As New DataSet()
        ds.Tables.Add(masterTable)

        Dim fifoTable As DataTable
        ' Date loads get the empty layer schema, so the relation and the detail view keep the same
        ' columns with no rows.
        If includeCurrentFifoDetail Then
            fifoTable = FetchFifoLayerDetailTable()
        Else
            fifoTable = CreateFifoLayerSchemaTable()
        End If
        fifoLayerCacheTable = fifoTable
        fifoTable.TableName = "FifoDetail"
        ds.Tables.Add(fifoTable)

        If ds.Tables("Master").Columns.Contains("KodeBarang") AndAlso
           ds.Tables("Master").Columns.Contains("kodelokasi") AndAlso
           ds.Tables("FifoDetail").Columns.Contains("KodeBarang") AndAlso
           ds.Tables("FifoDetail").Columns.Contains("kodelokasi") Then
            ' The final False skips constraint creation, so master keys need not be unique and
            ' layers whose key has no master row are simply never shown.
            ds.Relations.Add(FifoRelationName,
                             New DataColumn() {ds.Tables("Master").Columns("KodeBarang"), ds.Tables("Master").Columns("kodelokasi")},
                             New DataColumn() {ds.Tables("FifoDetail").Columns("KodeBarang"), ds.Tables("FifoDetail").Columns("kodelokasi")},
                             False)
        End If

        GridControl1.DataSource = ds
        ' DataMember makes GridView1 show the master table; the detail level reaches layers
        ' through the relation.
        GridControl1.DataMember = "Master"
        ConfigureMasterDetailFifoView()
    End Sub
    ''' <summary>
    ''' Checks information_schema for trfifo_layer in the current database. Any error counts as
    ''' absent, so FIFO steps are skipped instead of failing.
    ''' </summary>
    Private Function HasFifoLayerTable() As Boolean
        Try
            Using cmd As New MySqlCommand("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = DATABASE() AND table_name = 'trfifo_layer'", Koneksi.sqlConnection)
                Return Convert.ToInt32(cmd.ExecuteScalar()) > 0
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a SQL CASE for a given layer alias. Purchase layers take hargatotal / (qty *
    ''' konversi) from the first matching trpidetail row. They fall back to hpp_unit when that
    ''' divisor is zero or no row matches, and all other layers use hpp_unit. Example: alias "l" and
    ''' hargatotal 60000 over qty 5 with konversi 12 gives 1000.
    ''' </summary>
    Private Function BuildFifoEffectiveHppSql(ByVal layerAlias As String) As String
        Return "CASE WHEN " & layerAlias & ".source_type = 'PEMBELIAN' " &
               "THEN COALESCE((SELECT CASE WHEN (COALESCE(d.qty,0) * COALESCE(NULLIF(d.konversi,0),1)) = 0 THEN " & layerAlias & ".hpp_unit ELSE COALESCE(d.hargatotal,0) / (COALESCE(d.qty,0) * COALESCE(NULLIF(d.konversi,0),1)) END " &
               "FROM trpidetail d WHERE d.kodepi = " & layerAlias & ".source_no AND CAST(d.ID AS CHAR) = " & layerAlias & ".source_detail_id LIMIT 1), " & layerAlias & ".hpp_unit) " &
               "ELSE " & layerAlias & ".hpp_unit END"
    End Function

    ''' <summary>
    ''' Returns every layer with stock left, one row each, using the columns of
    ''' CreateFifoLayerSchemaTable. If the table is missing or the query fails, the caller still
    ''' gets the schema with whatever rows were filled.
    ''' </summary>
    Private Function FetchFifoLayerDetailTable() As DataTable
        Dim dtDetail As DataTable = CreateFifoLayerSchemaTable()

        Try
            If Not HasFifoLayerTable() Then Return dtDetail

            ' Sorting by item, location, entry date and layer_id lists layers in the order FIFO
            ' uses them up, oldest first.
            Dim sqlDetail = "SELECT " &
                            "l.kodebarang AS KodeBarang, " &
                            "COALESCE(l.kodelokasi,'') AS kodelokasi, " &
                            "l.tanggal_masuk AS TanggalMasuk, " &
                            "l.source_type AS Sumber, " &
                            "l.source_no AS NoRef, " &
                            "l.qty_sisa AS Qty, " &
                            "COALESCE(b.satuan,'') AS Satuan, " &
                            "COALESCE(k.lokasi,'') AS Lokasi, " &
                            "l.hpp_unit AS HPP, " &
                            "(l.qty_sisa * l.hpp_unit) AS TotalHarga " &
                            "FROM trfifo_layer l " &
                            "LEFT JOIN msbarang b ON b.kodebarang = l.kodebarang " &
                            "LEFT JOIN mslokasi k ON k.kodelokasi = l.kodelokasi " &
                            "WHERE l.qty_sisa > 0 " &
                            "ORDER BY l.kodebarang, l.kodelokasi, l.tanggal_masuk, l.layer_id"

            Using adapter As New MySqlDataAdapter(sqlDetail, Koneksi.sqlConnection)
                adapter.Fill(dtDetail)
            End Using
        Catch
        End Try

        Return dtDetail
    End Function

    ''' <summary>
    ''' Returns one row per item and location with remaining quantity, value and weighted average
    ''' HPP, plus item fields for rows added by reconciliation. Example: layers of 10 at 1000 and 5
    ''' at 1300 give QtyFifo 15, NilaiFifo 16500, HppFifo 1100. Columns are declared first so
    ''' callers find them even when nothing is loaded.
    ''' </summary>
    Private Function FetchFifoLayerSummaryTable() As DataTable
        Dim dtSummary As New DataTable()
        dtSummary.Columns.Add("KodeBarang", GetType(String))
        dtSummary.Columns.Add("kodelokasi", GetType(String))
        dtSummary.Columns.Add("QtyFifo", GetType(Decimal))
        dtSummary.Columns.Add("NilaiFifo", GetType(Decimal))
        dtSummary.Columns.Add("HppFifo", GetType(Decimal))
        dtSummary.Columns.Add("Barcode", GetType(String))
        dtSummary.Columns.Add("NamaBarang", GetType(String))
        dtSummary.Columns.Add("Satuan", GetType(String))
        dtSummary.Columns.Add("HJ", GetType(Decimal))
        dtSummary.Columns.Add("NamaSupplier", GetType(String))
        dtSummary.Columns.Add("Aktif", GetType(String))
        dtSummary.Columns.Add("Jenis", GetType(String))
        dtSummary.Columns.Add("PPN", GetType(String))

        Try
            If Not HasFifoLayerTable() Then Return dtSummary
            Dim sqlSummary = "SELECT " &
                             "l.kodebarang AS KodeBarang, " &
                             "COALESCE(l.kodelokasi,'') AS kodelokasi, " &
                             "SUM(l.qty_sisa) AS QtyFifo, " &
                             "SUM(l.qty_sisa * l.hpp_unit) AS NilaiFifo, " &
                             "CASE WHEN SUM(l.qty_sisa) = 0 THEN 0 ELSE SUM(l.qty_sisa * l.hpp_unit) / SUM(l.qty_sisa) END AS HppFifo, " &
                             "COALESCE(b.barcode,'') AS Barcode, " &
                             "COALESCE(b.namabarang,'') AS NamaBarang, " &
                             "COALESCE(b.satuan,'') AS Satuan, " &
                             "COALESCE(b.hj,0) AS HJ, " &
                             "COALESCE(s.namasupplier,'') AS NamaSupplier, " &
                             "COALESCE(b.aktif,'AKTIF') AS Aktif, " &
                             "COALESCE(b.jenis,'') AS Jenis, " &
                             "COALESCE(b.ppn,'N') AS PPN " &
                             "FROM trfifo_layer l " &
                             "LEFT JOIN msbarang b ON b.kodebarang = l.kodebarang " &
                             "LEFT JOIN mssupplier s ON s.kodesupplier = b.kodesupplier " &
                             "WHERE l.qty_sisa > 0 " &
                             "GROUP BY l.kodebarang, l.kodelokasi, b.barcode, b.namabarang, b.satuan, b.hj, s.namasupplier, b.aktif, b.jenis, b.ppn"
            Using adapter As New MySqlDataAdapter(sqlSummary, Koneksi.sqlConnection)
                adapter.Fill(dtSummary)
            End Using
        Catch
        End Try

        Return dtSummary
    End Function

    ''' <summary>
    ''' Column names here match the aliases of the detail query, so Fill maps into them and an empty
    ''' copy has the same shape for date loads.
    ''' </summary>
    Private Function CreateFifoLayerSchemaTable() As DataTable
        Dim dtDetail As New DataTable()
        dtDetail.Columns.Add("KodeBarang", GetType(String))
        dtDetail.Columns.Add("kodelokasi", GetType(String))
        dtDetail.Columns.Add("TanggalMasuk", GetType(DateTime))
        dtDetail.Columns.Add("Sumber", GetType(String))
        dtDetail.Columns.Add("NoRef", GetType(String))
        dtDetail.Columns.Add("Qty", GetType(Decimal))
        dtDetail.Columns.Add("Satuan", GetType(String))
        dtDetail.Columns.Add("Lokasi", GetType(String))
        dtDetail.Columns.Add("HPP", GetType(Decimal))
        dtDetail.Columns.Add("TotalHarga", GetType(Decimal))
        Return dtDetail
    End Function

    ''' <summary>
    ''' Creates the detail template once, then rebuilds the level tree on each bind so only one node
    ''' exists. The node links the template to FifoRelationName. It must run after DataSource is set
    ''' so that PopulateColumns sees the layer columns.
    ''' </summary>
    Private Sub ConfigureMasterDetailFifoView()
        If fifoMasterDetailView Is Nothing Then
            fifoMasterDetailView = New GridView(GridControl1)
            fifoMasterDetailView.Name = "GridViewFifoLayer"
            fifoMasterDetailView.OptionsBehavior.Editable = False
            fifoMasterDetailView.OptionsView.ShowGroupPanel = False
            fifoMasterDetailView.OptionsView.ShowIndicator = False
            fifoMasterDetailView.OptionsView.ShowAutoFilterRow = False
            GridControl1.ViewCollection.Add(fifoMasterDetailView)
        End If

        GridControl1.LevelTree.Nodes.Clear()
        Dim node As New DevExpress.XtraGrid.GridLevelNode()
        node.RelationName = FifoRelationName
        node.LevelTemplate = fifoMasterDetailView
        GridControl1.LevelTree.Nodes.Add(node)

        ' Master-row expansion is enabled, tabs are hidden because there is only one relation, and
        ' rows without layers get no expand button.
        GridView1.OptionsDetail.EnableMasterViewMode = True
        GridView1.OptionsDetail.ShowDetailTabs = False
        GridView1.OptionsDetail.AllowExpandEmptyDetails = False

        fifoMasterDetailView.PopulateColumns()
        ApplyAutoHeaderCaptions(fifoMasterDetailView)
        FormatFifoDetailView(fifoMasterDetailView)
    End Sub

    ''' <summary>
    ''' Shows footer sums of quantity and value, and uses four decimals for unit cost. It is called
    ''' on the template and again for each expanded detail, since the grid shows a separate view
    ''' instance for every expanded row. Summaries are cleared first so repeated calls do not stack
    ''' them.
    ''' </summary>
    Private Sub FormatFifoDetailView(ByVal detailView As GridView)
        If detailView Is Nothing Then Exit Sub
        detailView.OptionsView.ShowFooter = True

        Dim colQty As GridColumn = detailView.Columns.ColumnByFieldName("Qty")
        Dim colHpp As GridColumn = detailView.Columns.ColumnByFieldName("HPP")
        Dim colTotal As GridColumn = detailView.Columns.ColumnByFieldName("TotalHarga")

        If colQty IsNot Nothing Then
            colQty.Caption = "Qty"
            colQty.DisplayFormat.FormatType = FormatType.Numeric
            colQty.DisplayFormat.FormatString = "#,##0.00"
            colQty.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            colQty.Summary.Clear()
            colQty.Summary.Add(DevExpress.Data.SummaryItemType.Sum, "Qty", "{0:n2}")
        End If
        If colHpp IsNot Nothing Then
            colHpp.Caption = "HPP"
            colHpp.DisplayFormat.FormatType = FormatType.Numeric
            colHpp.DisplayFormat.FormatString = "#,##0.0000"
            colHpp.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        End If
        If colTotal IsNot Nothing Then
            colTotal.Caption = "TotalHarga"
            colTotal.DisplayFormat.FormatType = FormatType.Numeric
            colTotal.DisplayFormat.FormatString = "#,##0.00"
            colTotal.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            colTotal.Summary.Clear()
            colTotal.Summary.Add(DevExpress.Data.SummaryItemType.Sum, "TotalHarga", "{0:n2}")
        End If
    End Sub

    ''' <summary>
    ''' Attached with AddHandler in the Load handler, since it has no Handles clause. It formats the
    ''' detail view just opened; failures are ignored so expansion never throws.
    ''' </summary>
    Private Sub GridView1_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs)
        Try
            Dim detailView As GridView = TryCast(GridView1.GetDetailView(e.RowHandle, e.RelationIndex), GridView)
            FormatFifoDetailView(detailView)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Doubles single quotes for use in a quoted filter literal: "A'B" becomes "A''B". Nothing
    ''' becomes an empty string.
    ''' </summary>
    Private Function EscapeFilterValue(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' True whenever the current clause mentions aktif in any case, which is when
    ''' ApplyActiveFilterCondition set the active-only filter.
    ''' </summary>
    Private Function IsActiveOnlyFilterEnabled() As Boolean
        If String.IsNullOrWhiteSpace(activeFilterClause) Then Return False
        Return activeFilterClause.IndexOf("aktif", StringComparison.OrdinalIgnoreCase) >= 0
    End Function
    ''' <summary>
    ''' Null, DBNull and values that cannot be converted all become 0, so callers can do arithmetic
    ''' without checks.
    ''' </summary>
    Private Function ToDecimalSafe(ByVal value As Object) As Decimal
        Try
            If value Is Nothing OrElse IsDBNull(value) Then Return 0D
            Return Convert.ToDecimal(value)
        Catch
            Return 0D
        End Try
    End Function

    ''' <summary>
    ''' Makes FIFO layers the source of stock quantity. Every master row takes its QtyK, HPP and
    ''' total from the layer summary. Keys found only in the layers are appended as new rows.
    ''' Nothing changes when layers are absent or empty.
    ''' </summary>
    Private Sub ReconcileMasterWithFifoLayers(ByVal masterTable As DataTable)
        If masterTable Is Nothing Then Exit Sub
        If Not masterTable.Columns.Contains("KodeBarang") Then Exit Sub
        If Not masterTable.Columns.Contains("kodelokasi") Then Exit Sub
        If Not masterTable.Columns.Contains("QtyK") Then Exit Sub

        Dim fifoTable = FetchFifoLayerSummaryTable()
        If fifoTable Is Nothing OrElse fifoTable.Rows.Count = 0 Then Exit Sub

        Dim qtyFifoMap As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)
        Dim nilaiFifoMap As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)
        Dim hppFifoMap As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)

        For Each rowSrc As DataRow In fifoTable.Rows
            Dim key = Convert.ToString(rowSrc("KodeBarang")) & "|" & Convert.ToString(rowSrc("kodelokasi"))
            qtyFifoMap(key) = ToDecimalSafe(rowSrc("QtyFifo"))
            nilaiFifoMap(key) = ToDecimalSafe(rowSrc("NilaiFifo"))
            hppFifoMap(key) = ToDecimalSafe(rowSrc("HppFifo"))
        Next

        ' Keys are collected before any row is added, so the append loop below adds only keys the
        ' query did not return.
        Dim existingKeys As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each rowDst As DataRow In masterTable.Rows
            Dim keyDst = Convert.ToString(rowDst("KodeBarang")) & "|" & Convert.ToString(rowDst("kodelokasi"))
            existingKeys.Add(keyDst)
        Next

        ' Every existing row is overwritten. A key with layers takes their quantity, value and
        ' average. A key without layers gets QtyK 0 and keeps its HPP, so the grid filter then
        ' hides it. Example: view QtyK 12 with layers of 10 worth 10500 becomes QtyK 10, HPP 1050,
        ' total 10500.
        For Each rowDst As DataRow In masterTable.Rows
            Dim keyDst = Convert.ToString(rowDst("KodeBarang")) & "|" & Convert.ToString(rowDst("kodelokasi"))
            Dim qtyFifo As Decimal = 0D
            Dim nilaiFifo As Decimal = 0D
            Dim hppFifo As Decimal = ToDecimalSafe(rowDst("HPP"))
            If qtyFifoMap.ContainsKey(keyDst) Then
                qtyFifo = qtyFifoMap(keyDst)
                If nilaiFifoMap.ContainsKey(keyDst) Then
                    nilaiFifo = nilaiFifoMap(keyDst)
                End If
                If hppFifoMap.ContainsKey(keyDst) Then
                    hppFifo = hppFifoMap(keyDst)
                End If
            End If
            rowDst("QtyK") = qtyFifo
            rowDst("HPP") = hppFifo
            If masterTable.Columns.Contains("total") Then
                ' The stored layer value is preferred over qty * HPP, which could differ by
                ' rounding of the average. The product is used only when the value is zero.
                If nilaiFifo <> 0D Then
                    rowDst("total") = nilaiFifo
                Else
                    rowDst("total") = qtyFifo * hppFifo
                End If
            End If
        Next

        For Each rowSrc As DataRow In fifoTable.Rows
            Dim key = Convert.ToString(rowSrc("KodeBarang")) & "|" & Convert.ToString(rowSrc("kodelokasi"))
            If existingKeys.Contains(key) Then Continue For
            ' With the active-only filter on, layer rows for items that are not "AKTIF" are
            ' skipped. Aktif defaults to AKTIF in the summary query when msbarang has no value.
            If IsActiveOnlyFilterEnabled() AndAlso Not String.Equals(Convert.ToString(rowSrc("Aktif")).Trim(), "AKTIF", StringComparison.OrdinalIgnoreCase) Then Continue For

            Dim qtyFifo = ToDecimalSafe(rowSrc("QtyFifo"))
            ' Zero-quantity keys are not appended, since the grid filter would hide them anyway.
            If qtyFifo = 0D Then Continue For
            Dim hppFifo = ToDecimalSafe(rowSrc("HppFifo"))
            Dim nilaiFifo = ToDecimalSafe(rowSrc("NilaiFifo"))
            Dim newRow As DataRow = masterTable.NewRow()

            ' Each assignment checks the master column, because the master schema comes from
            ' whichever query was loaded.
            If masterTable.Columns.Contains("KodeBarang") Then newRow("KodeBarang") = Convert.ToString(rowSrc("KodeBarang"))
            If masterTable.Columns.Contains("kodelokasi") Then newRow("kodelokasi") = Convert.ToString(rowSrc("kodelokasi"))
            If masterTable.Columns.Contains("QtyK") Then newRow("QtyK") = qtyFifo
            If masterTable.Columns.Contains("HPP") Then newRow("HPP") = hppFifo
            If masterTable.Columns.Contains("total") Then
                If nilaiFifo <> 0D Then
                    newRow("total") = nilaiFifo
                Else
                    newRow("total") = qtyFifo * hppFifo
                End If
            End If
            If masterTable.Columns.Contains("Barcode") AndAlso fifoTable.Columns.Contains("Barcode") Then newRow("Barcode") = Convert.ToString(rowSrc("Barcode"))
            If masterTable.Columns.Contains("NamaBarang") AndAlso fifoTable.Columns.Contains("NamaBarang") Then newRow("NamaBarang") = Convert.ToString(rowSrc("NamaBarang"))
            If masterTable.Columns.Contains("Satuan") AndAlso fifoTable.Columns.Contains("Satuan") Then newRow("Satuan") = Convert.ToString(rowSrc("Satuan"))
            If masterTable.Columns.Contains("HJ") AndAlso fifoTable.Columns.Contains("HJ") Then newRow("HJ") = ToDecimalSafe(rowSrc("HJ"))
            If masterTable.Columns.Contains("NamaSupplier") AndAlso fifoTable.Columns.Contains("NamaSupplier") Then newRow("NamaSupplier") = Convert.ToString(rowSrc("NamaSupplier"))
            If masterTable.Columns.Contains("Aktif") AndAlso fifoTable.Columns.Contains("Aktif") Then newRow("Aktif") = Convert.ToString(rowSrc("Aktif"))
            If masterTable.Columns.Contains("Jenis") AndAlso fifoTable.Columns.Contains("Jenis") Then newRow("Jenis") = Convert.ToString(rowSrc("Jenis"))
            If masterTable.Columns.Contains("PPN") AndAlso fifoTable.Columns.Contains("PPN") Then newRow("PPN") = Convert.ToString(rowSrc("PPN"))

            masterTable.Rows.Add(newRow)
        Next
    End Sub
    ''' <summary>
    ''' The first load must come before the summaries, because QtyK and total exist only after the
    ''' table is bound. Footer and group sums for quantity and value are added once here, and the
    ''' context menu gives access to the repair and HPP tools.
    ''' </summary>
    Private Sub FSTOCKGUDANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDataRecord()
        AddHandler GridView1.MasterRowExpanded, AddressOf GridView1_MasterRowExpanded

        With GridView1
            .ShowFindPanel()
            .OptionsView.ShowFooter = True

            ' Tambahkan summary untuk kolom QtyK
            .Columns("QtyK").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "QtyK", "{0:n2}")
            .GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "QtyK", .Columns("QtyK"), "{0:n2}")

            ' Tambahkan summary untuk kolom Total
            .Columns("total").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "total", "{0:n2}")
            .GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "total", .Columns("total"), "{0:n2}")
        End With
        GridControl1.ContextMenuStrip = ContextMenuStrip1
    End Sub
    ''' <summary>
    ''' Looks the procedure name up in information_schema for the current database as a query
    ''' parameter. Any error counts as not found.
    ''' </summary>
    Private Function HasStoredProcedure(ByVal procName As String) As Boolean
        Try
            Using cmd As New MySqlCommand("SELECT COUNT(*) FROM information_schema.routines WHERE routine_schema = DATABASE() AND routine_type='PROCEDURE' AND routine_name=@proc", Koneksi.sqlConnection)
                cmd.Parameters.AddWithValue("@proc", procName)
                Return Convert.ToInt32(cmd.ExecuteScalar()) > 0
            End Using
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads past every result set a CALL returns, so the procedure has fully finished and the
    ''' reader is closed before the next command uses the connection.
    ''' </summary>
    Private Sub ExecCallAndDrain(ByVal cmd As MySqlCommand)
        Using rd = cmd.ExecuteReader()
            Do
            Loop While rd.NextResult()
        End Using
    End Sub
    ''' <summary>
    ''' Runs a scalar query inside the given transaction. Null or DBNull becomes 0, and other
    ''' results are converted to Integer.
    ''' </summary>
    Private Function ExecuteScalarIntTx(ByVal sql As String, ByVal tx As MySqlTransaction, Optional ByVal params As Dictionary(Of String, Object) = Nothing) As Integer
        Using cmd As New MySqlCommand(sql, Koneksi.sqlConnection, tx)
            If Not params Is Nothing Then
                For Each kv In params
                    cmd.Parameters.AddWithValue(kv.Key, kv.Value)
                Next
            End If
            Dim o = cmd.ExecuteScalar()
            If o Is Nothing OrElse IsDBNull(o) Then Return 0
            Return Convert.ToInt32(o)
        End Using
    End Function
    ''' <summary>
    ''' Runs a statement inside the given transaction and returns the affected row count reported by
    ''' MySQL, which the orphan repair shows to the user.
    ''' </summary>
    Private Function ExecuteNonQueryTx(ByVal sql As String, ByVal tx As MySqlTransaction, Optional ByVal params As Dictionary(Of String, Object) = Nothing) As Integer
        Using cmd As New MySqlCommand(sql, Koneksi.sqlConnection, tx)
            If Not params Is Nothing Then
                For Each kv In params
                    cmd.Parameters.AddWithValue(kv.Key, kv.Value)
                Next
            End If
            Return cmd.ExecuteNonQuery()
        End Using
    End Function
    ''' <summary>
    ''' Writes the FIFO weighted average across all locations, rounded to whole units, into
    ''' msbarang.hpp. It updates only items whose rounded value changes, so the count returned is
    ''' the number of items actually changed. Example: FIFO average 1100.4 against stored 1100
    ''' rounds to 1100 on both sides and is left alone. Items without positive layers are not joined
    ''' and keep their HPP.
    ''' </summary>
    Private Function SyncMsbarangHppFromFifo() As Integer
        If Not HasFifoLayerTable() Then Return 0
        Dim sql = "UPDATE msbarang b " &
                  "JOIN ( " &
                  "  SELECT l.kodebarang, " &
                  "         CASE WHEN SUM(COALESCE(l.qty_sisa,0)) = 0 THEN 0 " &
                  "              ELSE SUM(COALESCE(l.qty_sisa,0) * COALESCE(l.hpp_unit,0)) / SUM(COALESCE(l.qty_sisa,0)) " &
                  "         END AS hpp_fifo " &
                  "  FROM trfifo_layer l " &
                  "  WHERE COALESCE(l.qty_sisa,0) > 0 " &
                  "  GROUP BY l.kodebarang" &
                  ") f ON f.kodebarang = b.kodebarang " &
                  "SET b.hpp = ROUND(COALESCE(f.hpp_fifo,0), 0) " &
                  "WHERE ROUND(COALESCE(b.hpp,0), 0) <> ROUND(COALESCE(f.hpp_fifo,0), 0)"
        Using cmd As New MySqlCommand(sql, Koneksi.sqlConnection)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function
    ''' <summary>
    ''' Asks for confirmation and checks that both procedures exist before running either, so
    ''' neither pass runs alone. It then runs the light pass, the advanced pass and the msbarang
    ''' sync, turns on FIFO HPP display, and shows the update count and a cross-check. Any Exit Sub
    ''' or error inside the Try still reaches the Finally, which always reloads the grid.
    ''' </summary>
    Private Sub REPAIRHPPFIFOToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles REPAIRHPPFIFOToolStripMenuItem.Click
        If PopupHelper.Show("Jalankan repair HPP FIFO sekarang? Disarankan setelah ada edit 1/2 nota pembelian.", "Konfirmasi Repair FIFO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        Me.UseWaitCursor = True
        Try
            ShowRepairWait("Repair HPP FIFO", "Menjalankan autofix FIFO... mohon tunggu")
            Koneksi.bukaDB()
            If Not HasStoredProcedure("sp_fifo_autofix_hpp_pembelian_ringan") Then
                PopupHelper.Show("Procedure sp_fifo_autofix_hpp_pembelian_ringan tidak ditemukan.", "Repair FIFO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If Not HasStoredProcedure("sp_fifo_autofix_hpp_pembelian_lanjutan") Then
                PopupHelper.Show("Procedure sp_fifo_autofix_hpp_pembelian_lanjutan tidak ditemukan.", "Repair FIFO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The user name passed to the procedures is the caption of Form1.KODE when it has
            ' text, else "ADMIN". Errors reading it are ignored.
            Dim username = "ADMIN"
            Try
                If Not My.Forms.m_Form1 Is Nothing AndAlso Not Form1.KODE Is Nothing Then
                    Dim u = Convert.ToString(Form1.KODE.Caption).Trim()
                    If u <> "" Then username = u
                End If
            Catch
            End Try

            ' Pass 1: ringan
            Using cmd As New MySqlCommand("CALL sp_fifo_autofix_hpp_pembelian_ringan('', '', 0.0001, @user, 1, 1)", Koneksi.sqlConnection)
                cmd.Parameters.AddWithValue("@user", username)
                ExecCallAndDrain(cmd)
            End Using

            ' Pass 2: lanjutan
            ShowRepairWait("Repair HPP FIFO", "Menjalankan fix lanjutan layer consumed...")
            Using cmd As New MySqlCommand("CALL sp_fifo_autofix_hpp_pembelian_lanjutan('', '', 0.0001, @user, 1, 1, 1)", Koneksi.sqlConnection)
                cmd.Parameters.AddWithValue("@user", username)
                ExecCallAndDrain(cmd)
            End Using

            ' Pass 3: sinkronisasi cepat HPP barang dari FIFO layer
            ShowRepairWait("Repair HPP FIFO", "Sinkronisasi HPP ke msbarang...")
            Dim syncedItems = SyncMsbarangHppFromFifo()
            ' Set before the popups, so later loads show FIFO HPP even if the cross-check below
            ' fails.
            forceHppFromFifoDisplay = True

            PopupHelper.Show("Repair HPP FIFO selesai." & vbCrLf & "Sinkron HPP msbarang terupdate: " & syncedItems.ToString("N0") & " item.", "Repair FIFO", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ShowRepairWait("Repair HPP FIFO", "Menjalankan cross check HPP FIFO...")
            Dim crossText = BuildCrossCheckFifoVsSumberText()
            PopupHelper.Show(crossText, "Cross Check Setelah Repair HPP", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            PopupHelper.Show(ex.Message, "Repair FIFO Gagal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Cleanup order is: wait form, connection, cursor, then LoadDataRecord, which brackets
            ' its own queries with Koneksi.bukaDB and Koneksi.TutupDB.
            CloseRepairWait()
            Try
                Koneksi.TutupDB()
            Catch
            End Try
            Me.UseWaitCursor = False
            LoadDataRecord()
        End Try
    End Sub
    ''' <summary>
    ''' Finds purchase FIFO layers whose purchase header or detail is missing or flagged deleted. It
    ''' undoes consumptions whose outgoing document is missing and deletes orphan layers no longer
    ''' used. Every change runs in one transaction. Layers still used by existing outgoing documents
    ''' are only counted for manual follow-up.
    ''' </summary>
    Private Sub REPAIRORPHANFIFOToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles REPAIRORPHANFIFOToolStripMenuItem.Click
        If PopupHelper.Show("Jalankan identifikasi + perbaikan orphan FIFO sekarang?" & vbCrLf & _
                      "- Aman: bersihkan orphan yang belum consumed" & vbCrLf & _
                      "- Khusus consumed: rollback jika out dokumen juga hilang", _
                      "Konfirmasi Repair Orphan FIFO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        Me.UseWaitCursor = True
        Try
            ShowRepairWait("Repair Orphan FIFO", "Identifikasi orphan FIFO... mohon tunggu")
            Koneksi.bukaDB()

            Dim username = "ADMIN"
            Try
                If Not My.Forms.m_Form1 Is Nothing AndAlso Not Form1.KODE Is Nothing Then
                    Dim u = Convert.ToString(Form1.KODE.Caption).Trim()
                    If u <> "" Then username = u
                End If
            Catch
            End Try

            ' Every statement below is enlisted in this transaction. Leaving the Using block
            ' through an exception before Commit disposes the transaction, which rolls back all
            ' changes.
            Using tx = Koneksi.sqlConnection.BeginTransaction()
                ' Dropping first lets the temporary tables be rebuilt cleanly when the repair runs
                ' again on the same connection.
                ExecuteNonQueryTx("DROP TEMPORARY TABLE IF EXISTS tmp_orphan_layer", tx)
                ExecuteNonQueryTx("DROP TEMPORARY TABLE IF EXISTS tmp_orphan_consumption", tx)

                ' A purchase layer is an orphan when its header is missing or deleted, or its
                ' detail is missing or deleted. has_consumption records whether any consumption
                ' row points at it, which decides later whether it can simply be deleted.
                Dim qOrphanLayer = "CREATE TEMPORARY TABLE tmp_orphan_layer AS " &
                                   "SELECT   l.layer_id, " &
                                   "         l.source_no, " &
                                   "         l.source_detail_id, " &
                                   "         l.kodebarang, " &
                                   "         COALESCE(l.kodelokasi,'') AS kodelokasi, " &
                                   "         CASE WHEN EXISTS (SELECT 1 FROM trfifo_consumption c WHERE c.layer_id = l.layer_id) THEN 1 ELSE 0 END AS has_consumption " &
                                   "FROM trfifo_layer l " &
                                   "LEFT JOIN trpiheader h ON h.kodepi = l.source_no AND COALESCE(h.DLT,'0')='0' " &
                                   "LEFT JOIN trpidetail d ON d.kodepi = l.source_no AND CAST(d.ID AS CHAR) = l.source_detail_id AND COALESCE(d.DLT,'0')='0' " &
                                   "WHERE l.source_type = 'PEMBELIAN'  " &
                                   "  AND (h.kodepi IS NULL OR d.ID IS NULL)"
                ExecuteNonQueryTx(qOrphanLayer, tx)

                Dim totalOrphanLayer = ExecuteScalarIntTx("SELECT COUNT(*) FROM tmp_orphan_layer", tx)
                Dim orphanLayerBelumConsumed = ExecuteScalarIntTx("SELECT COUNT(*) FROM tmp_orphan_layer WHERE has_consumption = 0", tx)
                Dim orphanLayerSudahConsumed = ExecuteScalarIntTx("SELECT COUNT(*) FROM tmp_orphan_layer WHERE has_consumption = 1", tx)

                ' Keeps consumptions of orphan layers whose outgoing document is gone. Sales and
                ' sales returns also count as gone when their header is flagged deleted; purchase
                ' returns count only when the header is missing. Other out types are never
                ' selected.
                Dim qOrphanConsumption = "CREATE TEMPORARY TABLE tmp_orphan_consumption AS " &
                                         "SELECT c.consumption_id, c.layer_id, c.out_type, c.out_no, c.out_detail_id, c.qty_pakai " &
                                         "FROM trfifo_consumption c " &
                                         "JOIN tmp_orphan_layer t ON t.layer_id = c.layer_id " &
                                         "LEFT JOIN trsiheader si ON c.out_type='PENJUALAN' AND si.kodesi = c.out_no AND COALESCE(si.DLT,'0')='0' " &
                                         "LEFT JOIN trprheader pr ON c.out_type='RETUR_BELI' AND pr.kodepr = c.out_no " &
                                         "LEFT JOIN trsrheader sr ON c.out_type='RETUR_JUAL' AND sr.kodesr = c.out_no AND COALESCE(sr.DLT,'0')='0' " &
                                         "WHERE (c.out_type='PENJUALAN' AND si.kodesi IS NULL) " &
                                         "   OR (c.out_type='RETUR_BELI' AND pr.kodepr IS NULL) " &
                                         "   OR (c.out_type='RETUR_JUAL' AND sr.kodesr IS NULL)"
                ExecuteNonQueryTx(qOrphanConsumption, tx)

                Dim totalOrphanConsumption = ExecuteScalarIntTx("SELECT COUNT(*) FROM tmp_orphan_consumption", tx)

                ' Rollback qty untuk layer yang consumed tetapi sumber consumption hilang
                ShowRepairWait("Repair Orphan FIFO", "Rollback qty layer orphan consumed...")
                ' Gives back to each layer the total quantity of its orphan consumptions and
                ' reopens it when stock becomes positive. Example: qty_sisa 0 with orphan uses of
                ' 3 and 2 becomes 5, status OPEN.
                Dim qRollbackLayer = "UPDATE trfifo_layer l " &
                                     "JOIN (SELECT layer_id, SUM(qty_pakai) AS qty_pakai FROM tmp_orphan_consumption GROUP BY layer_id) oc ON oc.layer_id = l.layer_id " &
                                     "SET l.qty_sisa = l.qty_sisa + oc.qty_pakai, " &
                                     "    l.status_layer = CASE WHEN (l.qty_sisa + oc.qty_pakai) > 0 THEN 'OPEN' ELSE l.status_layer END, " &
                                     "    l.updated_at = NOW(), " &
                                     "    l.updated_by = @user"
                Dim layerDirollback = ExecuteNonQueryTx(qRollbackLayer, tx, New Dictionary(Of String, Object) From {{"@user", username}})

                ' Hapus movement/consumption orphan (by dokumen)
                ShowRepairWait("Repair Orphan FIFO", "Membersihkan movement/consumption orphan...")
                ' Movements are matched to orphan consumptions by document number, detail id
                ' (blank when null) and the same transaction type.
                Dim qDelMovOut = "DELETE m FROM trstock_movement m " &
                                 "JOIN tmp_orphan_consumption oc " &
                                 "  ON m.transaksi_no = oc.out_no AND COALESCE(m.ref_detail_id,'') = COALESCE(oc.out_detail_id,'') " &
                                 "WHERE (oc.out_type='PENJUALAN' AND m.transaksi_type='PENJUALAN') " &
                                 "   OR (oc.out_type='RETUR_BELI' AND m.transaksi_type='RETUR_BELI') " &
                                 "   OR (oc.out_type='RETUR_JUAL' AND m.transaksi_type='RETUR_JUAL')"
                Dim delMovOut = ExecuteNonQueryTx(qDelMovOut, tx)

                ' Consumptions are removed before the layer checks below, so a layer whose only
                ' consumptions were orphans now counts as unconsumed and can be deleted.
                Dim qDelConsOrphan = "DELETE c FROM trfifo_consumption c " &
                                     "JOIN tmp_orphan_consumption oc ON oc.consumption_id = c.consumption_id"
                Dim delConsOrphan = ExecuteNonQueryTx(qDelConsOrphan, tx)

                ' Hapus movement pembelian orphan yang belum punya consumption
                Dim qDelMovBeli = "DELETE m FROM trstock_movement m " &
                                  "JOIN tmp_orphan_layer t " &
                                  "  ON m.transaksi_type='PEMBELIAN' AND m.transaksi_no = t.source_no AND COALESCE(m.ref_detail_id,'') = COALESCE(t.source_detail_id,'') " &
                                  "LEFT JOIN trfifo_layer l ON l.layer_id = t.layer_id " &
                                  "LEFT JOIN trfifo_consumption c ON c.layer_id = l.layer_id " &
                                  "WHERE c.layer_id IS NULL"
                Dim delMovBeli = ExecuteNonQueryTx(qDelMovBeli, tx)

                ' Hapus layer orphan yang belum punya consumption
                ShowRepairWait("Repair Orphan FIFO", "Menghapus orphan layer aman...")
                ' Only orphan layers with no remaining consumption are deleted. Layers still used
                ' by existing outgoing documents stay.
                Dim qDelLayerOrphan = "DELETE l FROM trfifo_layer l " &
                                      "JOIN tmp_orphan_layer t ON t.layer_id = l.layer_id " &
                                      "LEFT JOIN trfifo_consumption c ON c.layer_id = l.layer_id " &
                                      "WHERE c.layer_id IS NULL"
                Dim delLayerBelumConsumed = ExecuteNonQueryTx(qDelLayerOrphan, tx)

                ' Hitung sisa orphan consumed yang belum bisa dirollback otomatis (out dokumen masih ada)
                Dim sisaOrphanConsumed = ExecuteScalarIntTx("SELECT COUNT(*) FROM tmp_orphan_layer t JOIN trfifo_layer l ON l.layer_id = t.layer_id JOIN trfifo_consumption c ON c.layer_id = l.layer_id", tx)

                ' Committed before any popup, so the summary and the cross-check describe saved
                ' data.
                tx.Commit()

                PopupHelper.Show("Repair orphan FIFO selesai." & vbCrLf & _
                                 "Orphan layer teridentifikasi: " & totalOrphanLayer.ToString("N0") & vbCrLf & _
                                 "- Belum consumed: " & orphanLayerBelumConsumed.ToString("N0") & vbCrLf & _
                                 "- Sudah consumed: " & orphanLayerSudahConsumed.ToString("N0") & vbCrLf & _
                                 "Orphan consumption (dokumen out hilang): " & totalOrphanConsumption.ToString("N0") & vbCrLf & _
                                 "Rollback qty layer: " & layerDirollback.ToString("N0") & vbCrLf & _
                                 "Hapus movement out orphan: " & delMovOut.ToString("N0") & vbCrLf & _
                                 "Hapus consumption orphan: " & delConsOrphan.ToString("N0") & vbCrLf & _
                                 "Hapus movement pembelian orphan: " & delMovBeli.ToString("N0") & vbCrLf & _
                                 "Hapus layer orphan: " & delLayerBelumConsumed.ToString("N0") & vbCrLf & _
                                 "Sisa orphan butuh treatment manual: " & sisaOrphanConsumed.ToString("N0"), _
                                 "Repair Orphan FIFO", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ShowRepairWait("Repair Orphan FIFO", "Menjalankan cross check HPP FIFO...")
                Dim crossText = BuildCrossCheckFifoVsSumberText()
                PopupHelper.Show(crossText, "Cross Check Setelah Repair Orphan", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        Catch ex As Exception
            PopupHelper.Show(ex.Message, "Repair Orphan FIFO Gagal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            CloseRepairWait()
            Try
                Koneksi.TutupDB()
            Catch
            End Try
            Me.UseWaitCursor = False
            ' Set in Finally, so it is on after any run that passed the confirmation, including
            ' failed ones.
            forceHppFromFifoDisplay = True
            LoadDataRecord()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the cross-check with the wait form shown.
    ''' </summary>
    Private Sub CROSSCEKHPPFIFOToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CROSSCEKHPPFIFOToolStripMenuItem.Click
        RunCrossCheckFifoVsSumber(True)
    End Sub

    Private Sub brexport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    ''' <summary>
    ''' Confirms before closing the form.
    ''' </summary>
    Private Sub brkeluar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        If Koneksi.MsgBox("Yakin Ingin Keluar Dari List Barang Gudang?", MsgBoxStyle.YesNo, "Exit") = vbYes Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Opens the stock card form as an MDI child of Form1 and preselects the focused row's item and
    ''' location. The lowercase "kodebarang" still finds the KodeBarang column, because DataRow
    ''' lookup by name falls back to a case-insensitive match.
    ''' </summary>
    Private Sub KARTUSTOCKToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KARTUSTOCKToolStripMenuItem.Click
        FKARTUSTOCK.MdiParent = Form1
        FKARTUSTOCK.Show()
        FKARTUSTOCK.Focus()
        FKARTUSTOCK.LookUpEdit1.EditValue = GridView1.GetFocusedDataRow().Item("kodebarang")
        FKARTUSTOCK.LookUpEdit2.EditValue = GridView1.GetFocusedDataRow().Item("kodelokasi")
    End Sub

    ''' <summary>
    ''' Gives this form to the date dialog before showing it modally; BuildMasterStockSql later
    ''' reads that dialog's DateTimePicker2 value.
    ''' </summary>
    Private Sub TANGGALToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TANGGALToolStripMenuItem.Click
        FFILTERTGL.TargetStockGudangForm = Me
        FFILTERTGL.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Computes a running weighted average on a copy sorted by Tanggal. Incoming rows keep their
    ''' own HPP, except codes starting OP or HF, which take the current average, or their own HPP
    ''' when that average is 0. Outgoing rows are priced at the current average. Example: in 10 at
    ''' 1000, in 10 at 1200, out 5 gives averages 1000, 1100, 1100 and balances 10000, 22000, 16500.
    ''' </summary>
    Private Function CalculateAvgOnDataTable(ByVal dt As DataTable) As DataTable
        Dim result As DataTable = dt.Copy()

        ' Sorting returns a separate array; rows keep their order in result.Rows, which
        ' ResolveAutoHpp relies on when it reads the last row.
        Dim drs() As DataRow = result.Select("", "Tanggal ASC")

        Dim qtyBal As Decimal = 0
        Dim totalBal As Decimal = 0
        Dim rhpp As Decimal = 0

        For Each rw As DataRow In drs
            Dim qty As Decimal = 0
            If Not IsDBNull(rw("Qty")) Then qty = Convert.ToDecimal(rw("Qty"))
            Dim origHpp As Decimal = 0
            If Not IsDBNull(rw("HPP")) Then origHpp = Convert.ToDecimal(rw("HPP"))

            If qty > 0 Then
                Dim trxCode As String = ""
                If result.Columns.Contains("KodeTransaksi") Then
                    If Not IsDBNull(rw("KodeTransaksi")) Then trxCode = Convert.ToString(rw("KodeTransaksi"))
                End If
                Dim hppForRow As Decimal = origHpp

                If trxCode.StartsWith("OP") OrElse trxCode.StartsWith("HF") Then
                    hppForRow = rhpp
                    If hppForRow = 0 AndAlso origHpp <> 0 Then
                        hppForRow = origHpp
                    End If
                End If

                rw("HPP") = hppForRow
                rw("Total") = hppForRow * qty

                totalBal += Convert.ToDecimal(rw("Total"))
                qtyBal += qty
                ' When the balance returns to zero, the average resets to 0, so the next OP or HF
                ' row falls back to its own HPP.
                rhpp = If(qtyBal <> 0, totalBal / qtyBal, 0)

                rw("QtyBalance") = qtyBal
                rw("TotalBalance") = totalBal
                rw("RHPP") = rhpp

            ElseIf qty < 0 Then
                Dim hppForRow As Decimal = rhpp
                rw("HPP") = hppForRow
                rw("Total") = hppForRow * qty

                totalBal += Convert.ToDecimal(rw("Total"))
                qtyBal += qty
                rhpp = If(qtyBal <> 0, totalBal / qtyBal, 0)

                rw("QtyBalance") = qtyBal
                rw("TotalBalance") = totalBal
                rw("RHPP") = rhpp
            Else
                rw("QtyBalance") = qtyBal
                rw("TotalBalance") = totalBal
                rw("RHPP") = rhpp
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Loads the item's rows from vw_hitung_hpp with tutuphpp '0', oldest first. HPP and RHPP both
    ''' start as hargasatuan. Errors are swallowed, leaving an empty table so the caller uses its
    ''' fallback.
    ''' </summary>
    Private Function LoadOpenHppTransactions(ByVal kodeBarang As String) As DataTable
        Dim dt As New DataTable()

        Try
            Koneksi.bukaDB()

            Dim sqlSelect As String = "SELECT KodeTransaksi as KodeTransaksi, Keterangan as Keterangan, tanggalfaktur as Tanggal, Qty as Qty, hargasatuan as HPP, hargasatuan as RHPP, total as Total, id as ID from vw_hitung_hpp WHERE kodebarang = @kodebarang and tutuphpp = '0' ORDER BY tanggalfaktur;"

            Using cmd As New MySqlCommand(sqlSelect, Koneksi.sqlConnection)
                cmd.Parameters.AddWithValue("@kodebarang", kodeBarang)
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        Catch
        Finally
            Try
                Koneksi.TutupDB()
            Catch
            End Try
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Adds the balance columns CalculateAvgOnDataTable writes to; RHPP already comes from the
    ''' query.
    ''' </summary>
    Private Sub EnsureAvgColumns(ByVal dt As DataTable)
        If dt Is Nothing Then Exit Sub
        If Not dt.Columns.Contains("QtyBalance") Then
            dt.Columns.Add("QtyBalance", GetType(Decimal))
        End If
        If Not dt.Columns.Contains("TotalBalance") Then
            dt.Columns.Add("TotalBalance", GetType(Decimal))
        End If
    End Sub

    ''' <summary>
    ''' Returns the final running average for the item. The fallback is used only when no open rows
    ''' exist or the last RHPP is DBNull; a balance that ends at zero returns 0, not the fallback.
    ''' </summary>
    Private Function ResolveAutoHpp(ByVal kodeBarang As String, ByVal fallbackHpp As Decimal) As Decimal
        Dim dt As DataTable = LoadOpenHppTransactions(kodeBarang)
        If dt.Rows.Count = 0 Then
            Return fallbackHpp
        End If

        EnsureAvgColumns(dt)
        Dim dr As DataTable = CalculateAvgOnDataTable(dt)
        If dr.Rows.Count = 0 Then
            Return fallbackHpp
        End If

        ' The last row in table order is also the latest date, because LoadOpenHppTransactions
        ' sorts by tanggalfaktur.
        Dim lastRow As DataRow = dr.Rows(dr.Rows.Count - 1)
        If IsDBNull(lastRow("RHPP")) Then Return fallbackHpp
        Return Convert.ToDecimal(lastRow("RHPP"))
    End Function

    ''' <summary>
    ''' Writes through the grid so the bound DataRow changes. Total becomes the row's QtyK times the
    ''' new HPP, and the database is not touched.
    ''' </summary>
    Private Sub ApplyHppToGridRow(ByVal rowHandle As Integer, ByVal hpp As Decimal)
        Dim qty As Decimal = ToDecimalSafe(GridView1.GetRowCellValue(rowHandle, "QtyK"))

        GridView1.SetRowCellValue(rowHandle, "HPP", hpp)
        GridView1.SetRowCellValue(rowHandle, "total", qty * hpp)
    End Sub

    ''' <summary>
    ''' Recomputes HPP in the grid for each visible row, one item at a time, and changes only grid
    ''' values. Rows for the same item at different locations each get the same item-wide average.
    ''' Saving to msbarang is a separate action.
    ''' </summary>
    Private Sub AUTOHPPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AUTOHPPToolStripMenuItem.Click
        Dim result As DialogResult = PopupHelper.Show("Apakah Anda yakin ingin menghitung AUTO HPP untuk semua barang?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = DialogResult.Yes Then
            Me.UseWaitCursor = True
            Try
                For i As Integer = 0 To GridView1.RowCount - 1
                    ' The 50 ms pause plus DoEvents keeps the window responsive at a fixed cost:
                    ' 200 rows take at least 10 seconds.
                    System.Threading.Thread.Sleep(50)

                    Dim kodeBarang As String = Convert.ToString(GridView1.GetRowCellValue(i, "KodeBarang"))
                    Dim fallbackHpp As Decimal = ToDecimalSafe(GridView1.GetRowCellValue(i, "HPP"))
                    Dim hppBaru As Decimal = ResolveAutoHpp(kodeBarang, fallbackHpp)

                    ApplyHppToGridRow(i, hppBaru)
                    Application.DoEvents()
                Next

                PopupHelper.Show("Perhitungan AUTO HPP selesai.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                Me.UseWaitCursor = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the transfer form and pre-fills code, name and unit from the focused row.
    ''' </summary>
    Private Sub PINDAHKANTRANSAKSIBARANGKEBARANGToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PINDAHKANTRANSAKSIBARANGKEBARANGToolStripMenuItem.Click
        With FMUTASITRANSAKSIBARANG
            .Show()
            .Focus()

            .TextEdit1.Text = GridView1.GetFocusedDataRow()("KodeBarang").ToString()
            .TextEdit2.Text = GridView1.GetFocusedDataRow()("NamaBarang").ToString()
            .ComboBoxEdit1.EditValue = GridView1.GetFocusedDataRow()("Satuan").ToString()
        End With
    End Sub

    ''' <summary>
    ''' Opens a new HPP adjustment form each time, pre-filled with the focused row's code, name and
    ''' HPP. The lowercase names resolve through the same case-insensitive column lookup.
    ''' </summary>
    Private Sub CEKHPPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CEKHPPToolStripMenuItem.Click
        With New FADJUSTHPP()
            .Show()
            .Focus()

            .TextEdit1.Text = GridView1.GetFocusedDataRow()("kodebarang").ToString
            .TextEdit2.Text = GridView1.GetFocusedDataRow()("namabarang").ToString

            .TXTHPP.Text = GridView1.GetFocusedDataRow()("HPP").ToString
        End With
    End Sub

    ''' <summary>
    ''' Confirms before closing the form.
    ''' </summary>
    Private Sub BarButtonItem8_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        If Koneksi.MsgBox("Yakin Ingin Keluar Dari List Barang Gudang?", MsgBoxStyle.YesNo, "Exit") = vbYes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens a print preview of the grid, as brexport does.
    ''' </summary>
    Private Sub BarButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    ''' <summary>
    ''' Saves each visible row's HPP to msbarang by item code, opening and closing the connection
    ''' for every row. Rows for the same item at different locations all update the same record, so
    ''' the last one processed sets the stored value. A failing row shows its error and the loop
    ''' continues; the grid is reloaded afterwards.
    ''' </summary>
    Private Sub BarButtonItem6_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim result As DialogResult = PopupHelper.Show("Apakah Anda yakin ingin mengupdate HPP?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            ' DataRowCount counts only rows that pass the grid filter, so zero-stock rows are not
            ' saved.
            For siter As Integer = 0 To GridView1.DataRowCount - 1
                System.Threading.Thread.Sleep(2)
                Try
                    Koneksi.bukaDB()
                    Dim cmdu As New MySqlCommand("update msbarang set hpp = @hpp where kodebarang = @kodebarang", Koneksi.sqlConnection)
                    cmdu.Parameters.AddWithValue("@hpp", CDbl(GridView1.GetRowCellValue(siter, "HPP")))
                    cmdu.Parameters.AddWithValue("@kodebarang", GridView1.GetRowCellValue(siter, "KodeBarang"))
                    cmdu.ExecuteNonQuery()
                    Koneksi.TutupDB()
                Catch ex As Exception
                    PopupHelper.Show(ex.Message)
                    Koneksi.TutupDB()
                End Try
                Application.DoEvents()
            Next
            LoadDataRecord()
        End If
    End Sub
End Class
End Namespace
