' Lets the user set new selling prices for each product unit at a chosen price tier and saves them
' to msbarangkonversi. On load the grid is filled from vwsettingharga for tier T00001, the tier
' lookup is filled, and a computed selisih column is added. Changing the tier reloads the grid,
' either for the chosen tier when CheckBox1 is ticked or again for T00001. Saving deletes each
' shown row's entry for the selected tier and inserts a recalculated one inside one transaction,
' then logs a history row and closes the form. The routines share sqlReader and sqlCommand, so
' each closes any open reader before it runs a new command.
Imports DevExpress.XtraGrid.Columns
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Public Class FSETTINGHARGA
    ''' <summary>
    ''' id, harga, persen and rupiah hold per-row working values for Button1_Click: the generated
    ''' row ID, the computed price and the two adjustments applied to it.
    ''' </summary>
    Dim id As String
    Dim harga As Decimal
    Dim persen As Decimal
    Dim rupiah As Decimal

    ''' <summary>
    ''' Fills LookUpEdit1 with the tiers whose dlt is '0'. The value and display members are taken
    ''' by position, so they depend on the select listing kodetingkat first and tingkatharga second.
    ''' </summary>
    Sub isilookupmerk()
        Dim dt As New DataTable
        Try
            bukaDB()
            ds = New DataSet
            tabel = "select kodetingkat, tingkatharga, persen from mstingkatharga where dlt = '0' order by kodetingkat"
            Using dad As MySqlDataAdapter = New MySqlDataAdapter(tabel, sqlConnection)
                dad.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        With LookUpEdit1
            .Properties.DataSource = Nothing
            .Properties.DataSource = dt
            .Properties.ValueMember = dt.Columns(0).ColumnName
            .Properties.DisplayMember = dt.Columns(1).ColumnName
            .Properties.AutoSearchColumnIndex = 1
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            .Properties.BestFit()
        End With

        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        ' Selecting the first tier changes EditValue, so LookUpEdit1_EditValueChanged runs and
        ' reloads the grid.
        LookUpEdit1.ItemIndex = 0
    End Sub

    ''' <summary>
    ''' The column indexes below follow the select list: 0 kodebarang (code and name joined by '-')
    ''' through 8 hb, 9 hj and 10 harga. harga starts as a copy of hjkonversi and is the only column
    ''' left editable, so users type new prices there while the hidden hj keeps the stored price.
    ''' </summary>
    Sub data_record_paketharga()
        Try
            bukaDB()
            Dim da As New MySqlDataAdapter("select concat(kodebarang,'-',namabarang) as kodebarang, barcode, kategori, merk, namasupplier, jenis, satuan, konversi, hbkonversi as hb, hjkonversi as hj, hjkonversi as harga FROM vwsettingharga where kodetingkat = @kodetingkat order by kodebarang, konversi asc", konek)
            ' Convert.ToString turns a null EditValue into an empty string, so the query returns
            ' no rows instead of failing on the parameter.
            da.SelectCommand.Parameters.AddWithValue("@kodetingkat", Convert.ToString(LookUpEdit1.EditValue))
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt
            GridView1.Columns("barcode").Width = 100
            GridView1.Columns("hb").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("hb").DisplayFormat.FormatString = "N2"
            GridView1.Columns("hj").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("hj").DisplayFormat.FormatString = "N2"
            GridView1.Columns("harga").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("harga").DisplayFormat.FormatString = "N2"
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
            GridView1.Columns(9).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        grouping()
    End Sub

    ''' <summary>
    ''' Same grid setup as data_record_paketharga, but it always reads tier T00001 whatever the
    ''' lookup shows. Button1_Click then writes these prices, after adjustment, to the selected
    ''' tier.
    ''' </summary>
    Sub data_record()
        Try
            bukaDB()
            Dim da As New MySqlDataAdapter("select CONCAT(kodebarang,'-',namabarang) as kodebarang, barcode, kategori, merk, namasupplier, jenis, satuan, konversi, hbkonversi as hb, hjkonversi as hj, hjkonversi as harga FROM vwsettingharga where kodetingkat ='T00001' order by kodebarang, konversi asc", konek)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt
            GridView1.Columns("barcode").Width = 100
            GridView1.Columns("hb").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("hb").DisplayFormat.FormatString = "N2"
            GridView1.Columns("hj").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("hj").DisplayFormat.FormatString = "N2"
            GridView1.Columns("harga").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("harga").DisplayFormat.FormatString = "N2"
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
            GridView1.Columns(9).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        grouping()
    End Sub


    ''' <summary>
    ''' Groups rows by kodebarang so each product's units, already ordered by konversi in the query,
    ''' sit together. All groups are expanded so every row stays visible.
    ''' </summary>
    Sub grouping()
        Me.GridView1.ClearGrouping()
        Me.GridView1.Columns("kodebarang").GroupIndex = 0
        Me.GridView1.ExpandAllGroups()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        If MsgBox("Apakah Anda Ingin Keluar?", vbYesNo, "Perhatian") = vbYes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The unbound column is added only after data_record has bound the grid, so the bound columns
    ''' are created from the data first.
    ''' </summary>
    Private Sub FSETTINGHARGA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
        isilookupmerk()

        Dim b As New GridColumn
        b.FieldName = "selisih"
        b.Caption = "selisih"
        b.UnboundType = DevExpress.Data.UnboundColumnType.Integer
        ' selisih is the edited price minus the stored price. For example, harga 12,500 and hj
        ' 12,000 show 500.
        b.UnboundExpression = "[harga] - [hj]"
        GridView1.Columns.Add(b)
        b.VisibleIndex = 11
        b.AppearanceCell.BackColor = Color.LemonChiffon
        b.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        b.DisplayFormat.FormatString = "N2"

    End Sub

    Private Sub LookUpEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles LookUpEdit1.EditValueChanged
        ' Copies the tier's persen into txtpersen as the default markup. The assignment runs
        ' txtpersen_TextChanged, which shows the value rounded to a whole number.
        txtpersen.Text = LookUpEdit1.GetColumnValue("persen").ToString
        If CheckBox1.Checked = True Then
            data_record_paketharga()
        Else
            data_record()
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MsgBox("Apakah Anda Ingin Keluar Dari Aplikasi?", vbYesNo, "Exit") = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Reformats the amount with group separators and no decimals whenever it changes, so "15000"
    ''' becomes "15,000" under the current regional format. Setting Text here re-enters the handler
    ''' once, and the second pass leaves the text as it is. Text that CDbl cannot parse is left as
    ''' typed, because On Error Resume Next skips the failing line.
    ''' </summary>
    Private Sub txtrupiah_TextChanged(sender As Object, e As EventArgs) Handles txtrupiah.TextChanged
        On Error Resume Next
        Dim posisi As Integer

        ' An empty box becomes "0" so that CDbl here and CDec in Button1_Click always get a
        ' number.
        If txtrupiah.Text = "" Then 'jika textbox kosong
            txtrupiah.Text = "0"
        End If

        If Len(txtrupiah.Text) > 0 Then
            txtrupiah.Text = FormatNumber(CDbl(txtrupiah.Text), 0) ' untuk memberikan nilai ribuan ".", 0 untuk memberikan nilai dibelakang koma
            posisi = CInt(txtrupiah.SelectionStart.ToString)
            ' After Text is replaced the caret usually sits at 0, and that case sends it to the
            ' end so typing continues after the last digit.
            If posisi = 0 Then
                txtrupiah.SelectionStart = Len(txtrupiah.Text) 'mengatasi agar cursor selalu dibelakang
                txtrupiah.SelectionLength = 0
            Else
                txtrupiah.SelectionStart = posisi
                txtrupiah.SelectionLength = 0
            End If
        End If
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Works like txtrupiah_TextChanged. Because it formats with zero decimals, a fractional
    ''' percentage is rounded to a whole number before Button1_Click reads it.
    ''' </summary>
    Private Sub txtpersen_TextChanged(sender As Object, e As EventArgs) Handles txtpersen.TextChanged
        On Error Resume Next
        Dim posisi As Integer

        If txtpersen.Text = "" Then 'jika textbox kosong
            txtpersen.Text = "0"
        End If

        If Len(txtpersen.Text) > 0 Then
            txtpersen.Text = FormatNumber(CDbl(txtpersen.Text), 0) ' untuk memberikan nilai ribuan ".", 0 untuk memberikan nilai dibelakang koma
            posisi = CInt(txtpersen.SelectionStart.ToString)
            If posisi = 0 Then
                txtpersen.SelectionStart = Len(txtpersen.Text) 'mengatasi agar cursor selalu dibelakang
                txtpersen.SelectionLength = 0
            Else
                txtpersen.SelectionStart = posisi
                txtpersen.SelectionLength = 0
            End If
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' The toolbar save runs the same code as Button1.
    ''' </summary>
    Private Sub brsimpan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brsimpan.ItemClick
        Button1_Click(sender, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Removes grouping before a save so that the loops over row handles 0 to RowCount - 1 in
    ''' Button1_Click count data rows only.
    ''' </summary>
    Sub endgrouping()
        Me.GridView1.ClearGrouping()
        Me.GridView1.ExpandAllGroups()
    End Sub

    ''' <summary>
    ''' Writes one history row to xyz with the user from Form1's KODE and NAMA captions, 'UBAH
    ''' HARGA', 'SIMPAN' and the current time as text. An error is shown and not rethrown. Because
    ''' ExecuteReader is used for the insert, the reader must be closed afterwards before the
    ''' connection can run another command.
    ''' </summary>
    Sub trhistori()

        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If

        Try
            sqlCommand = New MySqlCommand("insert xyz (kodepengguna, namapengguna, kodetransaksi, status, jumlahedit, tanggal) values(@kodepengguna, @namapengguna,'UBAH HARGA','SIMPAN',0, @tanggal)", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@kodepengguna", Form1.KODE.Caption)
            sqlCommand.Parameters.AddWithValue("@namapengguna", Form1.NAMA.Caption)
            sqlCommand.Parameters.AddWithValue("@tanggal", Format(Now, "yyyy-MM-dd HH:mm:ss"))
            sqlReader = sqlCommand.ExecuteReader
            sqlReader.Read()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves every grid row to the tier selected in LookUpEdit1. Each delete runs inside trans; a
    ''' failed delete is shown and the loop moves on to the next row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        endgrouping()
        bukaDB()
        Dim trans As MySqlTransaction = sqlConnection.BeginTransaction()
        ' hapus master terlebih dahulu 
        For i As Integer = 0 To GridView1.RowCount - 1 Step 1
            ' menghapus barang berdasarkan tingkat harga
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            Try
                sqlCommand = New MySqlCommand("delete from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan and kodetingkat = @kodetingkat", sqlConnection, trans)
                ' The first 10 characters of the "code-name" text give back the product code, so
                ' "BRG0000012-Gula Pasir" yields "BRG0000012". This relies on product codes being
                ' exactly 10 characters long.
                sqlCommand.Parameters.AddWithValue("@kodebarang", Microsoft.VisualBasic.Left(GridView1.GetRowCellValue(i, "kodebarang").ToString, 10))
                sqlCommand.Parameters.AddWithValue("@satuan", GridView1.GetRowCellValue(i, "satuan").ToString)
                sqlCommand.Parameters.AddWithValue("@kodetingkat", LookUpEdit1.GetColumnValue("kodetingkat").ToString)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
        Next

        ' Inserts run only after every delete. An insert error is shown and the whole save is rolled back.
        For i As Integer = 0 To GridView1.RowCount - 1 Step 1
            Try
                ' The row position is appended to make the ID, so row 3 of that product gives
                ' "BRG0000012-A3". Units of the same product therefore get distinct IDs.
                id = Microsoft.VisualBasic.Left(GridView1.GetRowCellValue(i, "kodebarang").ToString, 10) & "-A" & i
                If Chpersen.Checked = True Then
                    persen = CDec(txtpersen.Text)
                Else
                    persen = 0
                End If
                If chrupiah.Checked = True Then
                    rupiah = CDec(txtrupiah.Text)
                Else
                    rupiah = 0
                End If
                ' New price = (100 + persen) / 100 × edited harga + rupiah. For example, persen
                ' 10, rupiah 500 and harga 12,000 give 1.1 × 12,000 + 500 = 13,700. A box that is
                ' not ticked counts as 0, so with neither ticked the edited harga is saved
                ' unchanged.
                harga = ((100 + persen) / 100) * CDec(GridView1.GetRowCellValue(i, "harga").ToString) + rupiah
                sqlCommand = New MySqlCommand("insert msbarangkonversi(kodebarang, satuan, konversi, hbkonversi, hjkonversi, kodetingkat, ID) values(@kodebarang, @satuan, @konversi, @hbkonversi, @hjkonversi, @kodetingkat, @id)", sqlConnection, trans)
                sqlCommand.Parameters.AddWithValue("@kodebarang", Microsoft.VisualBasic.Left(GridView1.GetRowCellValue(i, "kodebarang").ToString, 10))
                sqlCommand.Parameters.AddWithValue("@satuan", GridView1.GetRowCellValue(i, "satuan").ToString)
                ' konversi and hb are written back exactly as loaded; only hjkonversi takes the
                ' computed price.
                sqlCommand.Parameters.AddWithValue("@konversi", CDbl(GridView1.GetRowCellValue(i, "konversi").ToString))
                sqlCommand.Parameters.AddWithValue("@hbkonversi", CDbl(GridView1.GetRowCellValue(i, "hb").ToString))
                sqlCommand.Parameters.AddWithValue("@hjkonversi", harga)
                sqlCommand.Parameters.AddWithValue("@kodetingkat", LookUpEdit1.GetColumnValue("kodetingkat").ToString)
                sqlCommand.Parameters.AddWithValue("@id", id)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                If Not sqlReader Is Nothing Then
                    If Not sqlReader.IsClosed Then
                        sqlReader.Close()
                    End If
                End If
                trans.Rollback()
                Exit Sub
            End Try
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
        Next
        ' The commit is reached only when every insert succeeded. The history row is written
        ' afterwards, outside the transaction, and then the form closes.
        trans.Commit()
        trhistori()
        Me.Close()
    End Sub
End Class
End Namespace
