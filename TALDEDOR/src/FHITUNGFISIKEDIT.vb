' Builds and edits a physical stock count document, comparing book stock per item and location
' with the quantity counted by the user and valuing each difference at the purchase price. On load
' the grid is filled with book stock, two computed columns are added (difference and its value),
' and in edit mode the stored quantities are laid over the matching rows. Saving writes the
' header, replaces the detail lines with the rows that have a difference, logs the action in xyz,
' posts FIFO layers and stock movements, and then opens the print form. Most steps share the
' module-level sqlConnection, sqlCommand and sqlReader, so each one closes any open reader before
' it runs the next statement. BukaBaru or BukaEdit must be called before the form is shown,
' because Load branches on the state they set.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Public Class FHITUNGFISIKEDIT
    ''' <summary>
    ''' Holds kodeakun from the last row read by isilookupakun for form 'HITUNG FISIK' with
    ''' deskripsi 'D'; it is saved as the header's kodeakun.
    ''' </summary>
    Dim d As String
    ''' <summary>
    ''' Holds kodeakun from the last row read by isilookupakun with deskripsi 'K'; it is saved as
    ''' kodeakun on every detail line.
    ''' </summary>
    Dim k As String
    ''' <summary>
    ''' Either "NEW" or "EDIT", compared case-insensitively. It chooses between generating a new
    ''' code and reusing _editKode on load, and it forces an insert of the header on save when it is
    ''' NEW.
    ''' </summary>
    Public statushitungfisik As String = "NEW"
    ''' <summary>
    ''' Code of the document to reopen in EDIT mode; BukaBaru and the NEW branch of Load reset it to
    ''' empty.
    ''' </summary>
    Dim _editKode As String = ""
    ''' <summary>
    ''' Detail line ID built during save from kodebarang, the document code, "-" and the grid row
    ''' index.
    ''' </summary>
    Dim id As String

    ''' <summary>
    ''' Generates the next document code as "HF" + two-digit year + two-digit month + the last two
    ''' characters of Form1.DIVISI.Caption + a six-digit sequence, and writes it into txtkodepo. The
    ''' prefix is eight characters, which is why the query compares left(kodehf, 8).
    ''' </summary>
    Sub kodeotomatis()
        Dim bulan As String = Format(Now, "MM")
        Dim periode As String = Format(Now, "yy")
        Try
            ' The shared reader may still be open from an earlier step, and a new reader cannot
            ' run on the connection until it is closed.
            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            bukaDB()
            ' Mencari nomor urut kode transaksi
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            ' The suffixes are zero-padded to six digits, so sorting them as text gives numeric
            ' order and the last row read carries the highest sequence.
            sqlCommand.CommandText = "Select * from trhitungfisikheader where left(kodehf, 8)= @prefix order by right(kodehf, 6) asc"
            sqlCommand.Parameters.Clear()
            ' The prefix is computed here the same way it is rebuilt in each padding branch below;
            ' both must stay identical or the search and the new code disagree.
            sqlCommand.Parameters.AddWithValue("@prefix", "HF" & periode & bulan & Microsoft.VisualBasic.Right(Form1.DIVISI.Caption, 2))
            sqlReader = sqlCommand.ExecuteReader
            If sqlReader.HasRows Then
                ' Only the last row's kodehf survives the loop, which is the highest sequence
                ' because of the ascending sort.
                While sqlReader.Read
                    txtkodepo.Text = sqlReader.Item("kodehf")
                End While
                ' The text temporarily becomes the bare next number, and its length picks the
                ' number of zeros to pad. For example, a last code ending "000041" gives Val 41 +
                ' 1 = 42, length 2, so "0000" is inserted and the code ends "000042".
                txtkodepo.Text = Val(Microsoft.VisualBasic.Right(txtkodepo.Text, 6)) + 1
                If Microsoft.VisualBasic.Len(txtkodepo.Text) = 1 Then
                    txtkodepo.Text = "HF" & periode & bulan & Microsoft.VisualBasic.Right(Form1.DIVISI.Caption, 2) & "00000" & txtkodepo.Text & ""
                ElseIf Microsoft.VisualBasic.Len(txtkodepo.Text) = 2 Then
                    txtkodepo.Text = "HF" & periode & bulan & Microsoft.VisualBasic.Right(Form1.DIVISI.Caption, 2) & "0000" & txtkodepo.Text & ""
                ElseIf Microsoft.VisualBasic.Len(txtkodepo.Text) = 3 Then
                    txtkodepo.Text = "HF" & periode & bulan & Microsoft.VisualBasic.Right(Form1.DIVISI.Caption, 2) & "000" & txtkodepo.Text & ""
                ElseIf Microsoft.VisualBasic.Len(txtkodepo.Text) = 4 Then
                    txtkodepo.Text = "HF" & periode & bulan & Microsoft.VisualBasic.Right(Form1.DIVISI.Caption, 2) & "00" & txtkodepo.Text & ""
                ElseIf Microsoft.VisualBasic.Len(txtkodepo.Text) = 5 Then
                    txtkodepo.Text = "HF" & periode & bulan & Microsoft.VisualBasic.Right(Form1.DIVISI.Caption, 2) & "0" & txtkodepo.Text & ""
                ElseIf Microsoft.VisualBasic.Len(txtkodepo.Text) = 6 Then
                    txtkodepo.Text = "HF" & periode & bulan & Microsoft.VisualBasic.Right(Form1.DIVISI.Caption, 2) & "" & txtkodepo.Text & ""
                End If
            Else
                ' When no code exists yet for this month and division prefix, numbering starts at
                ' 000001.
                txtkodepo.Text = "HF" & periode & bulan & Microsoft.VisualBasic.Right(Form1.DIVISI.Caption, 2) & "000001"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Closing the reader and closing the connection each sit in their own Try, so a
            ' failure in the first still lets the connection close.
            Try
                If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            Catch
            End Try
            Try
                TutupDB()
            Catch
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Loads active book stock grouped per item and location. Qtyk is summed twice: once as qty
    ''' (book quantity) and once as hitung (counted quantity), so every row starts with a difference
    ''' of zero until the user edits hitung.
    ''' </summary>
    Sub data_record()
        ' The wait form is shown before the query and closed after the Finally, so it also closes
        ' when the load fails.
        WaitForm1.Show()
        Try
            bukaDB()
            Dim adapter As New MySqlDataAdapter("select kodebarang, barcode, namabarang, kategori, merk, sum(Qtyk) as qty, satuan, hb, namasupplier, kodelokasi, sum(Qtyk) as hitung FROM vwpersediaanbaranghargabeli where aktif = 'AKTIF' group by kodebarang, kodelokasi", konek)
            Dim table As New DataTable()
            adapter.Fill(table)
            ' The index-based column settings below depend on the order of the SELECT list: 0
            ' kodebarang through 9 kodelokasi, then 10 hitung.
            GridControl1.DataSource = table
            ' Column 2 is namabarang and gets the wide width; columns 5 (qty) and 7 (hb) get
            ' two-decimal numeric display.
            GridView1.Columns(2).Width = 300
            GridView1.Columns(7).DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns(7).DisplayFormat.FormatString = "N2"
            GridView1.Columns(5).DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns(5).DisplayFormat.FormatString = "N2"
            ' Columns 0 to 9 are locked, leaving hitung at index 10 as the one editable bound
            ' column.
            GridView1.Columns(0).OptionsColumn.AllowEdit = False
            GridView1.Columns(1).OptionsColumn.AllowEdit = False
            GridView1.Columns(2).OptionsColumn.AllowEdit = False
            GridView1.Columns(3).OptionsColumn.AllowEdit = False
            GridView1.Columns(4).OptionsColumn.AllowEdit = False
            GridView1.Columns(5).OptionsColumn.AllowEdit = False
            GridView1.Columns(6).OptionsColumn.AllowEdit = False
            GridView1.Columns(7).OptionsColumn.AllowEdit = False
            GridView1.Columns(8).OptionsColumn.AllowEdit = False
            GridView1.Columns(9).OptionsColumn.AllowEdit = False
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Try
                TutupDB()
            Catch
            End Try
        End Try
        WaitForm1.Close()
    End Sub
    ''' <summary>
    ''' The order matters: the code is set first, the grid is filled, account codes are read, the
    ''' computed columns are added, and only then are edit quantities laid over the grid rows,
    ''' because LoadDataEdit matches rows that must already exist.
    ''' </summary>
    Private Sub FHITUNGFISIK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If String.Equals(statushitungfisik, "NEW", StringComparison.OrdinalIgnoreCase) Then
            _editKode = ""
            ' A new document gets a fresh code immediately; Button1 generates it again at save
            ' time.
            kodeotomatis()
        Else
            ' In EDIT mode the stored code is reused, so saving updates that document instead of
            ' numbering a new one.
            txtkodepo.Text = _editKode
        End If

        data_record()
        isilookupakun()
        EnsureCalculatedColumns()

        If String.Equals(statushitungfisik, "EDIT", StringComparison.OrdinalIgnoreCase) _
           AndAlso Not String.IsNullOrWhiteSpace(_editKode) Then
            ' Runs only in EDIT mode with a non-blank code; a blank code leaves the grid showing
            ' current stock.
            LoadDataEdit(_editKode)
        End If

        ' Footers are added last because columns 11 and 12 exist only after
        ' EnsureCalculatedColumns. Footer sums go on column positions 5, 10, 11 and 12 (qty,
        ' hitung, selisih, labarugi), and group sums are added by field name.
        With GridView1
            .OptionsView.ShowFooter = True
            .Columns(5).Summary.Add(DevExpress.Data.SummaryItemType.Sum, "qty", "{0:n2}")
            .GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "qty", .Columns("qty"), "{0:n2}")
            .Columns(10).Summary.Add(DevExpress.Data.SummaryItemType.Sum, "hitung", "{0:n2}")
            .GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "hitung", .Columns("hitung"), "{0:n2}")
            .Columns(11).Summary.Add(DevExpress.Data.SummaryItemType.Sum, "selisih", "{0:n2}")
            .GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "selisih", .Columns("selisih"), "{0:n2}")
            ' hitung() reads Summary(0) of the labarugi column, which is this footer sum.
            .Columns(12).Summary.Add(DevExpress.Data.SummaryItemType.Sum, "labarugi", "{0:n2}")
            .GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "labarugi", .Columns("labarugi"), "{0:n2}")
        End With
    End Sub

    ''' <summary>
    ''' Adds the two unbound decimal columns only when they are missing, so calling it more than
    ''' once does not create duplicates.
    ''' </summary>
    Private Sub EnsureCalculatedColumns()

        If GridView1.Columns.ColumnByFieldName("selisih") Is Nothing Then
            Dim colSelisih As New GridColumn()
            colSelisih.FieldName = "selisih"
            colSelisih.Caption = "selisih"
            colSelisih.UnboundType = DevExpress.Data.UnboundColumnType.Decimal
            ' The difference is positive when more was counted than the books show, and negative
            ' when less was counted.
            colSelisih.UnboundExpression = "[hitung] - [qty]"

            GridView1.Columns.Add(colSelisih)
            ' Position 11 places the difference right after hitung, matching the footer set up in
            ' Load.
            colSelisih.VisibleIndex = 11
            colSelisih.AppearanceCell.BackColor = Color.LemonChiffon
        End If

        ' labarugi reads selisih, so selisih has to be added first.
        If GridView1.Columns.ColumnByFieldName("labarugi") Is Nothing Then
            Dim colLabaRugi As New GridColumn()
            colLabaRugi.FieldName = "labarugi"
            colLabaRugi.Caption = "labarugi"
            colLabaRugi.UnboundType = DevExpress.Data.UnboundColumnType.Decimal
            ' For example, hitung 8 against qty 10 gives selisih -2, and with hb 2500 labarugi is
            ' -5000.
            colLabaRugi.UnboundExpression = "[hb] * [selisih]"

            GridView1.Columns.Add(colLabaRugi)
            ' Position 12 matches the footer index used in Load.
            colLabaRugi.VisibleIndex = 12
            colLabaRugi.AppearanceCell.BackColor = Color.Coral
            colLabaRugi.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            colLabaRugi.DisplayFormat.FormatString = "N2"
        End If
    End Sub

    ''' <summary>
    ''' Switches the form to edit mode for an existing code; it must be called before the form
    ''' loads.
    ''' </summary>
    Public Sub BukaEdit(kodeHf As String)
        statushitungfisik = "EDIT"
        _editKode = kodeHf
    End Sub

    ''' <summary>
    ''' Switches the form to new-document mode and clears any code kept from an earlier edit.
    ''' </summary>
    Public Sub BukaBaru()
        statushitungfisik = "NEW"
        _editKode = ""
    End Sub

    ''' <summary>
    ''' Restores a saved document in two steps: the header fills date and notes, then each detail
    ''' line writes its stored qtyawal and qtyfisik into the grid row with the same kodebarang and
    ''' kodelokasi.
    ''' </summary>
    Private Sub LoadDataEdit(kodeHf As String)
        Try
            bukaDB()

            ' === Header ===
            Using cmd As New MySqlCommand("select tanggal, keterangan from trhitungfisikheader where kodehf = @kodehf limit 1", sqlConnection)
                cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                Using r As MySqlDataReader = cmd.ExecuteReader()
                    If r.Read() Then
                        If Not IsDBNull(r("tanggal")) Then
                            dttanggal.Value = Convert.ToDateTime(r("tanggal"))
                        End If
                        txtketerangan.Text = Convert.ToString(r("keterangan"))
                    End If
                End Using
            End Using

            ' === Detail ===
            Dim dt As New DataTable()
            ' The detail query runs on sqlConnection, which bukaDB opened above; the grid itself
            ' was loaded through konek.
            Using ad As New MySqlDataAdapter("select kodebarang, kodelokasi, qtyawal, qtyfisik from trhitungfisikdetail where kodehf = @kodehf", sqlConnection)
                ad.SelectCommand.Parameters.AddWithValue("@kodehf", kodeHf)
                ad.Fill(dt)
            End Using

            For Each dr As DataRow In dt.Rows
                Dim kb As String = Convert.ToString(dr("kodebarang"))
                Dim kl As String = Convert.ToString(dr("kodelokasi"))
                ' Null quantities are read as 0.
                Dim qtyAwal As Decimal = CDec(If(IsDBNull(dr("qtyawal")), 0D, dr("qtyawal")))
                Dim qtyFisik As Decimal = CDec(If(IsDBNull(dr("qtyfisik")), 0D, dr("qtyfisik")))

                ' This is a linear scan of the grid for each detail line, so the cost grows with
                ' detail lines times grid rows. Keys are compared case-insensitively, and a detail
                ' line with no matching grid row (for example an item no longer active) is not
                ' shown.
                For i As Integer = 0 To GridView1.RowCount - 1
                    Dim gb As String = Convert.ToString(GridView1.GetRowCellValue(i, "kodebarang"))
                    Dim gl As String = Convert.ToString(GridView1.GetRowCellValue(i, "kodelokasi"))
                    If String.Equals(gb, kb, StringComparison.OrdinalIgnoreCase) AndAlso
                       String.Equals(gl, kl, StringComparison.OrdinalIgnoreCase) Then

                        ' Book quantity is replaced with the saved qtyawal, so the difference
                        ' reproduces the saved one instead of comparing against today's stock.
                        GridView1.SetRowCellValue(i, "qty", qtyAwal)
                        GridView1.SetRowCellValue(i, "hitung", qtyFisik)
                        ' Only the first matching row is updated.
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Try : TutupDB() : Catch : End Try
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Asks for confirmation before closing; the form closes without saving.
        If MsgBox("Yakin Ingin Keluar Dari Hitung Fisik?", vbYesNo, "Exit") = vbYes Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reads the debit and credit account codes for this form from mssetupakun into d and k. If
    ''' several rows match, the last one read wins; if none match, the field keeps its previous
    ''' value.
    ''' </summary>
    Sub isilookupakun()
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from mssetupakun where form = 'HITUNG FISIK' and deskripsi = 'D'"
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            While sqlReader.Read
                d = sqlReader.Item("kodeakun")
            End While
        End If
        ' The first reader must be closed before the shared command runs the second query.
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from mssetupakun where form = 'HITUNG FISIK' and deskripsi = 'K'"
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            While sqlReader.Read
                k = sqlReader.Item("kodeakun")
            End While
        End If
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
    End Sub
    ''' <summary>
    ''' Filters the grid down to rows whose difference is not zero and copies the labarugi footer
    ''' total into TextBox1. The filter stays active, so the save loops, which run over RowCount,
    ''' write only those rows.
    ''' </summary>
    Sub hitung()
        GridView1.ActiveFilterString = "[selisih] > 0 or [selisih] < 0"
        ' Setting TextBox1 raises TextChanged, which reformats the total with no decimals; Button1
        ' later converts that formatted text back with CDbl for the header total.
        TextBox1.Text = CDbl(GridView1.Columns("labarugi").Summary(0).SummaryValue())
    End Sub
    ''' <summary>
    ''' Logs creation of the document in xyz with jumlahedit 0. It uses the connection Button1 left
    ''' open and does not close it.
    ''' </summary>
    Sub tambahtrhistori()
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        Try
            ' ExecuteReader followed by Read just executes the insert; the reader is closed
            ' afterwards so the next command can run.
            sqlCommand = New MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, 0, @tanggal)", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@kodepengguna", Form1.KODE.Caption)
            sqlCommand.Parameters.AddWithValue("@namapengguna", Form1.NAMA.Caption)
            sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text)
            sqlCommand.Parameters.AddWithValue("@status", "TAMBAH HITUNG FISIK-" & txtkodepo.Text)
            sqlCommand.Parameters.AddWithValue("@tanggal", Format(Now, "yyyy-MM-dd HH:mm:ss"))
            sqlReader = sqlCommand.ExecuteReader
            sqlReader.Read()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
    End Sub


    ''' <summary>
    ''' Logs an edit: ambiledit loads the latest jumlahedit for this code, and the incremented value
    ''' is stored. A document created with 0 is logged as 1 on its first edit and as 2 on its
    ''' second.
    ''' </summary>
    Sub edittrhistori()
        ambiledit()
        editan += 1
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        Try
            sqlCommand = New MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna, @kodetransaksi, @status, @jumlahedit, @tanggal)", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@kodepengguna", Form1.KODE.Caption)
            sqlCommand.Parameters.AddWithValue("@namapengguna", Form1.NAMA.Caption)
            sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text)
            sqlCommand.Parameters.AddWithValue("@status", "EDIT HITUNG FISIK-" & txtkodepo.Text)
            sqlCommand.Parameters.AddWithValue("@jumlahedit", editan)
            sqlCommand.Parameters.AddWithValue("@tanggal", Format(Now, "yyyy-MM-dd HH:mm:ss"))
            sqlReader = sqlCommand.ExecuteReader
            sqlReader.Read()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
    End Sub

    ''' <summary>
    ''' Reads jumlahedit from the newest log row for this code. If there is none, editan starts
    ''' from 0. tanggal is written as yyyy-MM-dd HH:mm:ss, so ordering by it sorts
    ''' chronologically.
    ''' </summary>
    Sub ambiledit()
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        ' Reset before the query, so a code with no log rows yields 0 and the edit is logged as 1.
        editan = 0
        sqlCommand.CommandText = "select jumlahedit from xyz where kodetransaksi = @kodetransaksi order by tanggal desc limit 1"
        ' The shared command may still carry parameters from an earlier statement, so they are
        ' cleared before adding this one.
        sqlCommand.Parameters.Clear()
        sqlCommand.Parameters.AddWithValue("@kodetransaksi", txtkodepo.Text)
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            While sqlReader.Read
                ' The value from the single row (limit 1) is assigned to editan.
                editan = sqlReader.Item("jumlahedit")
            End While
        End If
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
    End Sub
    ''' <summary>
    ''' Saves the document. It checks the posting period, filters the grid to changed rows, writes
    ''' the header and detail, logs the action, posts FIFO, prints, and closes the form. Nothing is
    ''' written when the period check fails.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not EnsureTransaksiPeriodeTerbuka(dttanggal.Value, "Hitung Fisik") Then Return

        ' Must run before the detail loops: it applies the nonzero-difference filter that limits
        ' which rows are saved, and it fills the total in TextBox1.
        hitung()
        ' The code is recomputed at save time, so it reflects rows inserted since the form opened.
        ' kodeotomatis closes the connection in its Finally, which is why bukaDB follows.
        If String.Equals(statushitungfisik, "NEW", StringComparison.OrdinalIgnoreCase) Then kodeotomatis()
        bukaDB()
        sqlCommand = New MySqlCommand("Select * from trhitungfisikheader where kodehf = @kodehf", sqlConnection)
        sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text)
        sqlReader = sqlCommand.ExecuteReader
        ' HasRows does not depend on Read; Read only advances the reader before it is closed.
        sqlReader.Read()

        ' Whether a header with this code already exists selects insert or update, except that a
        ' new document always inserts. Both branches then replace all detail lines.
        If Not sqlReader.HasRows OrElse String.Equals(statushitungfisik, "NEW", StringComparison.OrdinalIgnoreCase) Then
            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()

            ' Tambah Master
            Try
                ' The header insert stores creation and edit timestamps from Now and the total
                ' parsed from TextBox1. If it fails, the connection is closed and the save stops
                ' before any detail is touched.
                sqlCommand = New MySqlCommand("insert into trhitungfisikheader(kodehf, tanggal, tanggalcreated, tanggaledit, total, keterangan, kodeakun, kodedivisi) values(@kodehf, @tanggal, @tanggalcreated, @tanggaledit, @total, @keterangan, @kodeakun, @kodedivisi)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text)
                sqlCommand.Parameters.AddWithValue("@tanggal", Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@tanggalcreated", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@total", CDbl(TextBox1.Text))
                sqlCommand.Parameters.AddWithValue("@keterangan", txtketerangan.Text)
                sqlCommand.Parameters.AddWithValue("@kodeakun", d)
                sqlCommand.Parameters.AddWithValue("@kodedivisi", Form1.DIVISI.Caption)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
                Try : TutupDB() : Catch : End Try
                Return
            End Try
            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()

            ' Hapus Detail
            Try
                ' Existing detail lines for the code are deleted first, so saving again does not
                ' duplicate lines.
                sqlCommand = New MySqlCommand("delete from trhitungfisikdetail where kodehf = @kodehf", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()

            ' Tambah Detail
            For x As Integer = 0 To GridView1.RowCount - 1
                If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
                Try
                    ' For example, item "B01" in grid row 3 gets the ID "B01" + the document code
                    ' + "-3".
                    id = GridView1.GetRowCellValue(x, "kodebarang") & txtkodepo.Text & "-" & x
                    ' konversi is written as the literal '1', so the quantities are stored in the
                    ' grid's unit.
                    sqlCommand = New MySqlCommand("insert into trhitungfisikdetail(kodehf, kodebarang, qtyawal, qtyfisik, selisih, satuan, harga, totalharga, konversi, kodeakun, kodelokasi, ID)  values (@kodehf, @kodebarang, @qtyawal, @qtyfisik, @selisih, @satuan, @harga, @totalharga, '1', @kodeakun, @kodelokasi, @id)", sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text)
                    sqlCommand.Parameters.AddWithValue("@kodebarang", GridView1.GetRowCellValue(x, "kodebarang").ToString)
                    sqlCommand.Parameters.AddWithValue("@qtyawal", CDec(GridView1.GetRowCellValue(x, "qty").ToString))
                    sqlCommand.Parameters.AddWithValue("@qtyfisik", CDec(GridView1.GetRowCellValue(x, "hitung").ToString))
                    sqlCommand.Parameters.AddWithValue("@selisih", CDec(GridView1.GetRowCellValue(x, "selisih").ToString))
                    sqlCommand.Parameters.AddWithValue("@satuan", GridView1.GetRowCellValue(x, "satuan").ToString)
                    sqlCommand.Parameters.AddWithValue("@harga", CDbl(GridView1.GetRowCellValue(x, "hb").ToString))
                    ' totalharga stores the line's labarugi, that is, hb times the difference.
                    sqlCommand.Parameters.AddWithValue("@totalharga", CDbl(GridView1.GetRowCellValue(x, "labarugi").ToString))
                    sqlCommand.Parameters.AddWithValue("@kodeakun", k)
                    sqlCommand.Parameters.AddWithValue("@kodelokasi", GridView1.GetRowCellValue(x, "kodelokasi").ToString)
                    sqlCommand.Parameters.AddWithValue("@id", id)
                    sqlReader = sqlCommand.ExecuteReader
                    sqlReader.Read()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            Next

            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            ' Logged as a creation with jumlahedit 0.
            tambahtrhistori()
        Else
            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            ' Edit Master
            Try
                ' The update leaves kodehf and tanggalcreated unchanged and refreshes tanggaledit;
                ' unlike the insert branch, a failure here is only reported and the detail
                ' replacement continues.
                sqlCommand = New MySqlCommand("update trhitungfisikheader set tanggal = @tanggal, tanggaledit = @tanggaledit, total = @total, keterangan = @keterangan, kodeakun = @kodeakun, kodedivisi = @kodedivisi where kodehf = @kodehf", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@tanggal", Format(dttanggal.Value, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@total", CDbl(TextBox1.Text))
                sqlCommand.Parameters.AddWithValue("@keterangan", txtketerangan.Text)
                sqlCommand.Parameters.AddWithValue("@kodeakun", d)
                sqlCommand.Parameters.AddWithValue("@kodedivisi", Form1.DIVISI.Caption)
                sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()

            ' Hapus Detail
            Try
                ' Same replacement as in the insert branch: old lines are removed, then the
                ' filtered grid rows are inserted again.
                sqlCommand = New MySqlCommand("delete from trhitungfisikdetail where kodehf = @kodehf", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()

            ' Tambah Detail
            For x As Integer = 0 To GridView1.RowCount - 1
                If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
                Try
                    id = GridView1.GetRowCellValue(x, "kodebarang") & txtkodepo.Text & "-" & x
                    sqlCommand = New MySqlCommand("insert into trhitungfisikdetail(kodehf, kodebarang, qtyawal, qtyfisik, selisih, satuan, harga, totalharga, konversi, kodeakun, kodelokasi, ID)  values (@kodehf, @kodebarang, @qtyawal, @qtyfisik, @selisih, @satuan, @harga, @totalharga, '1', @kodeakun, @kodelokasi, @id)", sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@kodehf", txtkodepo.Text)
                    sqlCommand.Parameters.AddWithValue("@kodebarang", GridView1.GetRowCellValue(x, "kodebarang").ToString)
                    sqlCommand.Parameters.AddWithValue("@qtyawal", CDec(GridView1.GetRowCellValue(x, "qty").ToString))
                    sqlCommand.Parameters.AddWithValue("@qtyfisik", CDec(GridView1.GetRowCellValue(x, "hitung").ToString))
                    sqlCommand.Parameters.AddWithValue("@selisih", CDec(GridView1.GetRowCellValue(x, "selisih").ToString))
                    sqlCommand.Parameters.AddWithValue("@satuan", GridView1.GetRowCellValue(x, "satuan").ToString)
                    sqlCommand.Parameters.AddWithValue("@harga", CDbl(GridView1.GetRowCellValue(x, "HB").ToString))
                    sqlCommand.Parameters.AddWithValue("@totalharga", CDbl(GridView1.GetRowCellValue(x, "labarugi").ToString))
                    sqlCommand.Parameters.AddWithValue("@kodeakun", k)
                    sqlCommand.Parameters.AddWithValue("@kodelokasi", GridView1.GetRowCellValue(x, "kodelokasi").ToString)
                    sqlCommand.Parameters.AddWithValue("@id", id)
                    sqlReader = sqlCommand.ExecuteReader
                    sqlReader.Read()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            Next

            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            ' Logged as an edit with an incremented jumlahedit.
            edittrhistori()
        End If

        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        ' The connection is closed before posting; PostFifoHitungFisik opens its own.
        Try : TutupDB() : Catch : End Try
        ' Posting runs after header and detail are saved, because the fallback path reads the
        ' stored trhitungfisikdetail rows, not the grid.
        PostFifoHitungFisik(txtkodepo.Text)
        ' kodeprint is set to this code just before the modal print form opens.
        kodeprint = txtkodepo.Text
        FCETAKBUKTIHITUNGFISIK.ShowDialog()
        ' Open FLISTHITUNGFISIK forms are refreshed so they show the saved document.
        AccessControlHelper.RefreshOpenFormDataRecord(GetType(FLISTHITUNGFISIK))
        Me.Close()

    End Sub

    ''' <summary>
    ''' Posts the count to FIFO stock, trying the stored procedure sp_fifo_post_hitung_fisik first.
    ''' The in-code fallback runs only when the error message reads like a missing procedure or an
    ''' unknown dlt column; any other error is shown and posting stops. A blank code does nothing.
    ''' </summary>
    Private Sub PostFifoHitungFisik(kodeHf As String)
        If String.IsNullOrWhiteSpace(kodeHf) Then Exit Sub

        ' TRY 1: Call stored procedure (preferred)
        Try
            bukaDB()
            Using cmd As New MySqlCommand("CALL sp_fifo_post_hitung_fisik(@kodehf, @user)", sqlConnection)
                cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                cmd.Parameters.AddWithValue("@user", Form1.KODE.Caption)
                cmd.ExecuteNonQuery()
            End Using
            ' Exit Sub inside the Try still runs the Finally below, so the connection is closed on
            ' success too.
            Exit Sub
        Catch exSp As Exception
            ' If() turns a null message into an empty string so the IndexOf checks below can run.
            Dim msgSp As String = If(exSp.Message, "")

            ' If SP not found OR old-structure column issue (dlt) → use VB fallback
            If (msgSp.IndexOf("procedure", StringComparison.OrdinalIgnoreCase) >= 0 AndAlso
                msgSp.IndexOf("does not exist", StringComparison.OrdinalIgnoreCase) >= 0) OrElse
               (msgSp.IndexOf("unknown column", StringComparison.OrdinalIgnoreCase) >= 0 AndAlso
                msgSp.IndexOf("dlt", StringComparison.OrdinalIgnoreCase) >= 0) Then

                ' proceed to fallback below
            Else
                PopupHelper.Show("FIFO Hitung Fisik gagal diposting: " & exSp.Message)
                Exit Sub
            End If
        Finally
            ' The connection is closed before the fallback runs; the fallback reopens it if
            ' needed.
            Try : TutupDB() : Catch : End Try
        End Try

        ' TRY 2: VB fallback (handles old schema with dlt)
        Try
            ' Fallback errors, including its own thrown messages about insufficient or consumed
            ' stock, are shown here.
            PostFifoHitungFisikFallback(kodeHf)
        Catch exFb As Exception
            PopupHelper.Show("FIFO Hitung Fisik gagal diposting: " & exFb.Message)
        End Try
    End Sub

    ''' <summary>VB fallback: reads detail from trhitungfisikdetail, handles old schema with or without a dlt column.</summary>
    Private Sub PostFifoHitungFisikFallback(kodeHf As String)
        ' Reposts the whole document inside one transaction. It first reverses any earlier posting
        ' of this code, then rebuilds layers and movements from the stored detail lines. Any
        ' exception rolls back and is rethrown to PostFifoHitungFisik.
        Dim tx As MySqlTransaction = Nothing
        Try
            If sqlConnection.State <> ConnectionState.Open Then bukaDB()
            tx = sqlConnection.BeginTransaction()

            ' Movements are dated with the header's tanggal; Now is used only when that value is
            ' null, and a missing header aborts the posting.
            Dim tanggalTrans As DateTime = Now
            Using cmdTgl As New MySqlCommand("SELECT tanggal FROM trhitungfisikheader WHERE kodehf=@kodehf LIMIT 1", sqlConnection, tx)
                cmdTgl.Parameters.AddWithValue("@kodehf", kodeHf)
                Using r As MySqlDataReader = cmdTgl.ExecuteReader()
                    If r.Read() Then
                        If r("tanggal") IsNot DBNull.Value Then tanggalTrans = Convert.ToDateTime(r("tanggal"))
                    Else
                        Throw New Exception("Dokumen hitung fisik tidak ditemukan / sudah dihapus")
                    End If
                End Using
            End Using

            ' Reposting deletes the layers this document created, so it is refused once any of
            ' them has been partly consumed (qty_sisa below qty_awal).
            Using cmdCek As New MySqlCommand("SELECT 1 FROM trfifo_layer WHERE source_no=@kodehf " &
                                             "  AND source_type IN ('HITUNG_FISIK','HITUNGFISIK','HITUNG FISIK') " &
                                             "  AND qty_sisa < qty_awal LIMIT 1", sqlConnection, tx)
                cmdCek.Parameters.AddWithValue("@kodehf", kodeHf)
                Dim sudahTerpakai As Object = cmdCek.ExecuteScalar()
                If sudahTerpakai IsNot Nothing Then
                    Throw New Exception("Dokumen hitung fisik tidak bisa diedit/repost karena layer FIFO hasil hitung fisik sudah terpakai transaksi lain")
                End If
            End Using

            ' Consumptions made by this document are returned to their layers, and a layer with
            ' positive stock afterwards is reopened. For example, a closed layer at 0 that this
            ' document consumed 4 from goes back to 4 and OPEN. This must run before the
            ' consumption rows are deleted, because it reads them.
            Using cmdRollback As New MySqlCommand("UPDATE trfifo_layer l " &
                                                "JOIN trfifo_consumption c ON c.layer_id = l.layer_id " &
                                                "SET l.qty_sisa = l.qty_sisa + c.qty_pakai, " &
                                                "    l.status_layer = CASE WHEN (l.qty_sisa + c.qty_pakai) > 0 THEN 'OPEN' ELSE l.status_layer END, " &
                                                "    l.updated_at = NOW(), " &
                                                "    l.updated_by = @usr " &
                                                "WHERE c.out_no = @kodehf " &
                                                "  AND c.out_type IN ('HITUNG_FISIK','HITUNGFISIK','HITUNG FISIK')", sqlConnection, tx)
                cmdRollback.Parameters.AddWithValue("@usr", Form1.KODE.Caption)
                cmdRollback.Parameters.AddWithValue("@kodehf", kodeHf)
                cmdRollback.ExecuteNonQuery()
            End Using

            Using cmd As New MySqlCommand("DELETE FROM trfifo_consumption " &
                                        "WHERE out_no=@kodehf " &
                                        "AND out_type IN ('HITUNG_FISIK','HITUNGFISIK','HITUNG FISIK')", sqlConnection, tx)
                cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New MySqlCommand("DELETE FROM trstock_movement " &
                                        "WHERE transaksi_no=@kodehf " &
                                        "AND transaksi_type IN ('HITUNG_FISIK','HITUNGFISIK','HITUNG FISIK')", sqlConnection, tx)
                cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                cmd.ExecuteNonQuery()
            End Using

            ' Removing this document's own layers is allowed here because the check above
            ' confirmed none has been consumed.
            Using cmd As New MySqlCommand("DELETE FROM trfifo_layer " &
                                        "WHERE source_no=@kodehf " &
                                        "AND source_type IN ('HITUNG_FISIK','HITUNGFISIK','HITUNG FISIK')", sqlConnection, tx)
                cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                cmd.ExecuteNonQuery()
            End Using

            ' --- Dynamic SQL for detail: handle old schema with/without dlt ---
            Dim hasDlt As Boolean = TableHasColumn("trhitungfisikdetail", "DLT")
            ' With a dlt column, only lines whose dlt is null or '0' are posted.
            Dim dltFilter As String = If(hasDlt, " AND COALESCE(dlt,'0')='0'", "")
            Dim dt As New DataTable()
            ' A null or zero konversi becomes 1, and null selisih or harga become 0, so the
            ' arithmetic below needs no null checks.
            Using cmdD As New MySqlCommand("SELECT CAST(ID AS CHAR) AS ID, kodebarang, COALESCE(kodelokasi,'') AS kodelokasi, " &
                                           "COALESCE(selisih,0) AS selisih, " &
                                           "COALESCE(NULLIF(konversi,0),1) AS konversi, " &
                                           "COALESCE(harga,0) AS harga " &
                                           "FROM trhitungfisikdetail WHERE kodehf=@kodehf" & dltFilter & " ORDER BY ID", sqlConnection, tx)
                cmdD.Parameters.AddWithValue("@kodehf", kodeHf)
                Using da As New MySqlDataAdapter(cmdD)
                    da.Fill(dt)
                End Using
            End Using

            For Each row As DataRow In dt.Rows
                Dim detId As String = Convert.ToString(row("ID"))
                Dim kodeBarang As String = Convert.ToString(row("kodebarang"))
                Dim kodeLokasi As String = Convert.ToString(row("kodelokasi"))
                Dim selisih As Decimal = Convert.ToDecimal(row("selisih"))
                Dim konversi As Decimal = Convert.ToDecimal(row("konversi"))
                Dim harga As Decimal = Convert.ToDecimal(row("harga"))

                ' Lines without an item code are skipped.
                If String.IsNullOrWhiteSpace(kodeBarang) Then Continue For

                ' The difference is converted to base units and made positive; lines with zero
                ' difference are skipped. For example, selisih -3 with konversi 2 gives 6.
                Dim qtyAbsBase As Decimal = Math.Abs(selisih * konversi)
                If qtyAbsBase <= 0 Then Continue For

                ' Surplus opens a new layer valued at harga / konversi per base unit and logs a
                ' stock-in movement. For example, selisih 2, harga 2500 and konversi 1 create a
                ' layer of 2 at 2500 and nilai_in 5000.
                If selisih > 0 Then
                    Dim hppUnit As Decimal = 0D
                    If konversi > 0 Then hppUnit = harga / konversi

                    Using cmd As New MySqlCommand("INSERT INTO trfifo_layer(tanggal_masuk, kodebarang, kodelokasi, source_type, source_no, source_detail_id, qty_awal, qty_sisa, hpp_unit, status_layer, created_at, created_by) " &
                                                "VALUES(@tgl, @kodebarang, @kodelokasi, 'HITUNG_FISIK', @kodehf, @detid, @qtybase, @qtybase, @hpp, 'OPEN', NOW(), @usr)", sqlConnection, tx)
                        cmd.Parameters.AddWithValue("@tgl", tanggalTrans)
                        cmd.Parameters.AddWithValue("@kodebarang", kodeBarang)
                        cmd.Parameters.AddWithValue("@kodelokasi", kodeLokasi)
                        cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                        cmd.Parameters.AddWithValue("@detid", detId)
                        cmd.Parameters.AddWithValue("@qtybase", qtyAbsBase)
                        cmd.Parameters.AddWithValue("@hpp", hppUnit)
                        cmd.Parameters.AddWithValue("@usr", Form1.KODE.Caption)
                        cmd.ExecuteNonQuery()
                    End Using

                    Using cmd As New MySqlCommand("INSERT INTO trstock_movement(tanggal, transaksi_type, transaksi_no, ref_detail_id, kodebarang, kodelokasi, qty_in, qty_out, nilai_in, nilai_out, created_at, created_by) " &
                                                "VALUES(@tgl, 'HITUNG_FISIK', @kodehf, @detid, @kodebarang, @kodelokasi, @qtyin, 0, @nilaiin, 0, NOW(), @usr)", sqlConnection, tx)
                        cmd.Parameters.AddWithValue("@tgl", tanggalTrans)
                        cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                        cmd.Parameters.AddWithValue("@detid", detId)
                        cmd.Parameters.AddWithValue("@kodebarang", kodeBarang)
                        cmd.Parameters.AddWithValue("@kodelokasi", kodeLokasi)
                        cmd.Parameters.AddWithValue("@qtyin", qtyAbsBase)
                        cmd.Parameters.AddWithValue("@nilaiin", qtyAbsBase * hppUnit)
                        cmd.Parameters.AddWithValue("@usr", Form1.KODE.Caption)
                        cmd.ExecuteNonQuery()
                    End Using
                ElseIf selisih < 0 Then
                    Dim qtyNeed As Decimal = qtyAbsBase

                    While qtyNeed > 0
                        Dim layerId As Long = 0
                        Dim layerSisa As Decimal = 0D
                        Dim hppLayer As Decimal = 0D

                        Using cmd As New MySqlCommand("SELECT layer_id, qty_sisa, hpp_unit " &
                                                    "FROM trfifo_layer " &
                                                    "WHERE kodebarang=@kodebarang " &
                                                    "  AND kodelokasi=@kodelokasi " &
                                                    "  AND qty_sisa > 0 " &
                                                    "  AND status_layer='OPEN' " &
                                                    "ORDER BY tanggal_masuk, layer_id LIMIT 1 FOR UPDATE", sqlConnection, tx)
                            cmd.Parameters.AddWithValue("@kodebarang", kodeBarang)
                            cmd.Parameters.AddWithValue("@kodelokasi", kodeLokasi)

                            Using r As MySqlDataReader = cmd.ExecuteReader()
                                If r.Read() Then
                                    layerId = Convert.ToInt64(r("layer_id"))
                                    layerSisa = Convert.ToDecimal(r("qty_sisa"))
                                    hppLayer = Convert.ToDecimal(r("hpp_unit"))
                                End If
                            End Using
                        End Using

                        ' Running out of open layers before the need is met throws, so the
                        ' transaction rolls back and nothing of this posting remains.
                        If layerId <= 0 Then Throw New Exception("Stok FIFO tidak cukup untuk posting hitung fisik")

                        ' Takes the smaller of what is still needed and what the layer holds.
                        Dim pakai As Decimal = Math.Min(qtyNeed, layerSisa)
                        If pakai <= 0 Then Throw New Exception("Stok FIFO tidak valid untuk posting hitung fisik")

                        Using cmd As New MySqlCommand("INSERT INTO trfifo_consumption(tanggal_keluar, out_type, out_no, out_detail_id, kodebarang, kodelokasi, layer_id, qty_pakai, hpp_unit, nilai_hpp, created_at, created_by) " &
                                                    "VALUES(@tgl, 'HITUNG_FISIK', @kodehf, @detid, @kodebarang, @kodelokasi, @layerid, @qtypakai, @hpp, @nilaihpp, NOW(), @usr)", sqlConnection, tx)
                            cmd.Parameters.AddWithValue("@tgl", tanggalTrans)
                            cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                            cmd.Parameters.AddWithValue("@detid", detId)
                            cmd.Parameters.AddWithValue("@kodebarang", kodeBarang)
                            cmd.Parameters.AddWithValue("@kodelokasi", kodeLokasi)
                            cmd.Parameters.AddWithValue("@layerid", layerId)
                            cmd.Parameters.AddWithValue("@qtypakai", pakai)
                            cmd.Parameters.AddWithValue("@hpp", hppLayer)
                            cmd.Parameters.AddWithValue("@nilaihpp", pakai * hppLayer)
                            cmd.Parameters.AddWithValue("@usr", Form1.KODE.Caption)
                            cmd.ExecuteNonQuery()
                        End Using

                        ' Reduces the layer by the amount used and sets its status through the
                        ' CASE.
                        Using cmd As New MySqlCommand("UPDATE trfifo_layer " &
                                                    "SET qty_sisa = qty_sisa - @qtypakai, " &
                                                    "status_layer = CASE WHEN (qty_sisa - @qtypakai) <= 0 THEN 'CLOSED' ELSE 'OPEN' END, " &
                                                    "updated_at = NOW(), " &
                                                    "updated_by = @usr " &
                                                    "WHERE layer_id = @layerid", sqlConnection, tx)
                            cmd.Parameters.AddWithValue("@qtypakai", pakai)
                            cmd.Parameters.AddWithValue("@usr", Form1.KODE.Caption)
                            cmd.Parameters.AddWithValue("@layerid", layerId)
                            cmd.ExecuteNonQuery()
                        End Using

                        Using cmd As New MySqlCommand("INSERT INTO trstock_movement(tanggal, transaksi_type, transaksi_no, ref_detail_id, kodebarang, kodelokasi, qty_in, qty_out, nilai_in, nilai_out, created_at, created_by) " &
                                                    "VALUES(@tgl, 'HITUNG_FISIK', @kodehf, @detid, @kodebarang, @kodelokasi, 0, @qtyout, 0, @nilaiout, NOW(), @usr)", sqlConnection, tx)
                            cmd.Parameters.AddWithValue("@tgl", tanggalTrans)
                            cmd.Parameters.AddWithValue("@kodehf", kodeHf)
                            cmd.Parameters.AddWithValue("@detid", detId)
                            cmd.Parameters.AddWithValue("@kodebarang", kodeBarang)
                            cmd.Parameters.AddWithValue("@kodelokasi", kodeLokasi)
                            cmd.Parameters.AddWithValue("@qtyout", pakai)
                            cmd.Parameters.AddWithValue("@nilaiout", pakai * hppLayer)
                            cmd.Parameters.AddWithValue("@usr", Form1.KODE.Caption)
                            cmd.ExecuteNonQuery()
                        End Using

                        ' The loop ends once the consumed amounts add up to the base quantity.
                        qtyNeed -= pakai
                    End While
                End If
            Next

            ' Commit happens only after every line is posted, so the reversal and the rebuild land
            ' together.
            tx.Commit()
        Catch
            Try
                ' Rollback failures are swallowed so that Throw rethrows the original exception.
                If tx IsNot Nothing Then tx.Rollback()
            Catch
            End Try
            Throw
        Finally
            Try
                ' The transaction is disposed and the connection closed whether or not posting
                ' succeeded.
                If tx IsNot Nothing Then tx.Dispose()
            Catch
            End Try
            Try
                TutupDB()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>Check if a table has a specific column (for old-schema compatibility).</summary>
    Private Function TableHasColumn(tableName As String, columnName As String) As Boolean
        ' Counts matching columns in the current database's information_schema. Any error returns
        ' False, and then the dlt filter is left out.
        Try
            If sqlConnection.State <> ConnectionState.Open Then bukaDB()
            Using cmd As New MySqlCommand("SELECT COUNT(*) FROM information_schema.columns " &
                                          "WHERE table_schema = DATABASE() " &
                                          "AND table_name = @tbl " &
                                          "AND column_name = @col", sqlConnection)
                cmd.Parameters.AddWithValue("@tbl", tableName)
                cmd.Parameters.AddWithValue("@col", columnName)
                Dim result As Object = cmd.ExecuteScalar()
                If result Is Nothing OrElse IsDBNull(result) Then Return False
                Return Convert.ToInt32(result) > 0
            End Using
        Catch
            Return False
        End Try
    End Function

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub
    ''' <summary>
    ''' Reformats the total as a number with no decimals. On Error Resume Next skips any failing
    ''' statement, such as CDbl on text that is not a number, and moves on to the next one.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        ' An emptied box is treated as zero.
        If TextBox1.Text = "" Then TextBox1.Text = "0"     'belum nilai'
        If Len(TextBox1.Text) > 0 Then
            ' Setting Text inside this handler raises TextChanged again; the second pass formats
            ' an already formatted number, so the text stays the same.
            TextBox1.Text = FormatNumber(CDbl(TextBox1.Text), 0)
            Dim x As Integer = TextBox1.SelectionStart.ToString
            ' When the caret is at the start it is moved to the end; otherwise it is put back at
            ' its old position.
            If x = 0 Then
                TextBox1.SelectionStart = Len(TextBox1.Text)
                TextBox1.SelectionLength = 0
            Else
                TextBox1.SelectionStart = x
                TextBox1.SelectionLength = 0
            End If
        End If

    End Sub

    Private Sub dttanggal_ValueChanged(sender As Object, e As EventArgs) Handles dttanggal.ValueChanged

    End Sub

    ''' <summary>
    ''' When the chosen month and year have an active closing record in mstutupbuku (dlt '0'), the
    ''' user is warned and the date is reset to Now. The message is shown once for each matching
    ''' row.
    ''' </summary>
    Private Sub dttanggal_Leave(sender As Object, e As EventArgs) Handles dttanggal.Leave
        Try
            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText = "select * from mstutupbuku where bulan = @bulan and tahun = @tahun and dlt = '0'"
            sqlCommand.Parameters.Clear()
            ' Month and year are passed as the strings "MM" and "yyyy" from the chosen date.
            sqlCommand.Parameters.AddWithValue("@bulan", Format(dttanggal.Value, "MM"))
            sqlCommand.Parameters.AddWithValue("@tahun", Format(dttanggal.Value, "yyyy"))
            sqlReader = sqlCommand.ExecuteReader
            If sqlReader.HasRows Then
                While sqlReader.Read()
                    MsgBox("Sudah Terdapat Tutup Buku", MsgBoxStyle.Information, "Perhatian")
                    dttanggal.Value = Now
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Try
                If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            Catch
            End Try
            Try
                TutupDB()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid with stock as of the chosen date from vwstockhitungfisikpertanggal, summing
    ''' saldo into both qty and hitung. The column order and settings match data_record, so the
    ''' index-based settings, footers and computed columns keep the same positions.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim adapter As MySqlDataAdapter, table As DataTable
        WaitForm1.Show()
        Try
            bukaDB()
            adapter = New MySqlDataAdapter("select kodebarang, barcode, namabarang, kategori, merk, sum(saldo) as qty, satuan, hb, namasupplier, kodelokasi, sum(saldo) as hitung FROM vwstockhitungfisikpertanggal where aktif = 'AKTIF' and tanggalfaktur < @tanggalfaktur group by kodebarang, kodelokasi", konek)
            ' The cutoff is 00:00:00 on the day after the chosen date, so the whole chosen day is
            ' included.
            adapter.SelectCommand.Parameters.AddWithValue("@tanggalfaktur", Format(dttanggal.Value.AddDays(1), "yyyy-MM-dd 00:00:00"))
            table = New DataTable()
            adapter.Fill(table)
            ' Replacing the data source discards any counts already typed into hitung.
            GridControl1.DataSource = table
            GridView1.Columns(2).Width = 300
            GridView1.Columns(7).DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns(7).DisplayFormat.FormatString = "N2"
            GridView1.Columns(5).DisplayFormat.FormatType = FormatType.Numeric
            GridView1.Columns(5).DisplayFormat.FormatString = "N2"
            GridView1.Columns(0).OptionsColumn.AllowEdit = False
            GridView1.Columns(1).OptionsColumn.AllowEdit = False
            GridView1.Columns(2).OptionsColumn.AllowEdit = False
            GridView1.Columns(3).OptionsColumn.AllowEdit = False
            GridView1.Columns(4).OptionsColumn.AllowEdit = False
            GridView1.Columns(5).OptionsColumn.AllowEdit = False
            GridView1.Columns(6).OptionsColumn.AllowEdit = False
            GridView1.Columns(7).OptionsColumn.AllowEdit = False
            GridView1.Columns(8).OptionsColumn.AllowEdit = False
            GridView1.Columns(9).OptionsColumn.AllowEdit = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        WaitForm1.Close()
    End Sub
End Class
End Namespace
