' Records supplier payable amounts as purchase entries. Suppliers and matching accounts are loaded
' into lookups, and purchase headers with a null kodeasli are loaded into the list view. The user
' then adds rows of purchase code, supplier and amount. Pressing Enter in TextBox1 appends a row
' and recomputes the total. Double-clicking a row pulls it back into the editors, and saving
' writes every listed row as one header plus one detail line. All methods share the connection,
' command and reader fields, and they close any open reader before running a new command, since a
' MySQL connection serves one open reader at a time.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Namespace TALDEDOR
Public Class FINPUTHUTANGAWAL
    Private kodesi As String
    ''' <summary>
    ''' Holds one row's column values while datarecord builds it. The field is reused for each row,
    ''' so slots beyond the query's four columns keep whatever they held before.
    ''' </summary>
    Private itemcool(100) As String
    ''' <summary>
    ''' Fills the supplier lookup with code, name, address and phone, ordered by supplier code.
    ''' </summary>
    Sub isilookupsupplier()
        Dim dt As New DataTable
        Try
            ' datarecord does not call bukaDB, so Load runs this loader before it.
            Call bukaDB()
            ds = New DataSet

            tabel = "select kodesupplier, namasupplier, alamat, telp from mssupplier order by kodesupplier"
            Using da As New MySqlDataAdapter(tabel, sqlConnection)
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' If the query failed, dt has no columns, and the Columns(1) lookups below raise an
        ' exception.
        With LookUppelanggan
            .Properties.DataSource = Nothing

            .Properties.DataSource = dt

            ' Properties
            .Properties.ValueMember = dt.Columns(1).ColumnName
            ' Both members point at namasupplier, so EditValue holds the supplier name; the
            ' double-click handler restores a selection by that name.
            .Properties.DisplayMember = dt.Columns(1).ColumnName
            ' Cari data secara inkremental dan dan aktifkan kemampuan pencarian sepanjang kolom
            .Properties.AutoSearchColumnIndex = 1
            ' Menyesuaikan ukuran popup dengan isi kolom
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            ' Visible Kolom
            .Properties.BestFit()
            ' End Properties
        End With
        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        ' Preselecting the first row means GetColumnValue returns a supplier even if the user
        ' never opens the lookup.
        LookUppelanggan.ItemIndex = 0
    End Sub

    Sub isi_lookuppiutang()
        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()

        Dim dt As New DataTable
        Try
            Call bukaDB()
            ds = New DataSet

            ' Loads accounts whose name contains "Hutang"; the selected kodeakun becomes
            ' kodeakuntotal on every saved header.
            tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and namaakun like '%Hutang%' order by kodeakun"
            Using da As New MySqlDataAdapter(tabel, sqlConnection)
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        With LookUpAkunPiutang
            .Properties.DataSource = Nothing

            .Properties.DataSource = dt

            ' Properties
            .Properties.ValueMember = dt.Columns(1).ColumnName
            .Properties.DisplayMember = dt.Columns(1).ColumnName
            ' Cari data secara inkremental dan dan aktifkan kemampuan pencarian sepanjang kolom
            .Properties.AutoSearchColumnIndex = 1
            ' Menyesuaikan ukuran popup dengan isi kolom
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            ' Visible Kolom
            .Properties.BestFit()
            ' End Properties
        End With
        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        LookUpAkunPiutang.ItemIndex = 0
    End Sub


    Sub isi_lookupmodal()
        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()

        Dim dt As New DataTable
        Try
            Call bukaDB()
            ds = New DataSet

            ' Same pattern as the payable lookup, but it keeps accounts whose name contains
            ' "Modal".
            tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and namaakun like '%Modal%' order by kodeakun"
            Using da As New MySqlDataAdapter(tabel, sqlConnection)
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        With LookUpAkunModal
            .Properties.DataSource = Nothing

            .Properties.DataSource = dt

            ' Properties
            .Properties.ValueMember = dt.Columns(1).ColumnName
            .Properties.DisplayMember = dt.Columns(1).ColumnName
            ' Cari data secara inkremental dan dan aktifkan kemampuan pencarian sepanjang kolom
            .Properties.AutoSearchColumnIndex = 1
            ' Menyesuaikan ukuran popup dengan isi kolom
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            ' Visible Kolom
            .Properties.BestFit()
            ' End Properties
        End With
        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        LookUpAkunModal.ItemIndex = 0
    End Sub
    ''' <summary>
    ''' Appends the current editor values as a row: purchase code, supplier code, supplier name,
    ''' then the formatted amount.
    ''' </summary>
    Sub isilistview()
        Dim lvitem As New Windows.Forms.ListViewItem
        lvitem.Text = txtkodepi.Text
        lvitem.SubItems.Add(LookUppelanggan.GetColumnValue("kodesupplier"))
        lvitem.SubItems.Add(LookUppelanggan.GetColumnValue("namasupplier"))
        lvitem.SubItems.Add(TextBox1.Text)
        LW.Items.Add(lvitem)
        ' Shows the row count after the append; the double-click handler refreshes it the same way
        ' after a removal.
        lblitem.Text = LW.Items.Count
    End Sub
    ''' <summary>
    ''' The column order defines the SubItems indices 0 to 3 that hitungsub, the double-click
    ''' handler and the save read.
    ''' </summary>
    Sub list_view()
        LW.View = View.Details
        LW.GridLines = True
        LW.Columns.Add("Kode PI", 150, HorizontalAlignment.Left)
        LW.Columns.Add("Kode Supplier", 100, HorizontalAlignment.Left)
        LW.Columns.Add("Nama Supplier", 250, HorizontalAlignment.Right)
        LW.Columns.Add("Total", 120, HorizontalAlignment.Right)

    End Sub

    ''' <summary>
    ''' The lookups load first, then the columns are created, and only then are existing rows added
    ''' to them.
    ''' </summary>
    Private Sub FINPUTHUTANGAWAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call isilookupsupplier()
        Call isi_lookuppiutang()
        Call isi_lookupmodal()
        Call list_view()
        Call datarecord()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Errors from FormatNumber on non-numeric text are ignored, so such text stays as typed.
        On Error Resume Next
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
        Else
        End If
        If Len(TextBox1.Text) > 0 Then
            ' For example, "1500000" becomes "1,500,000" with the culture's group separator and no
            ' decimals. Assigning Text raises this handler again, but that pass produces the same
            ' text, so it stops there.
            TextBox1.Text = FormatNumber(TextBox1.Text, 0)
            TextBox1.SelectionStart = CInt(TextBox1.SelectionStart.ToString)
            Dim indek = CInt(TextBox1.SelectionStart.ToString)
            ' When the caret reads 0 after the text is replaced, it is moved to the end so typing
            ' continues after the digits.
            If indek = 0 Then
                TextBox1.SelectionStart = Len(TextBox1.Text)
                TextBox1.SelectionLength = 0
                Exit Sub
            Else
                TextBox1.SelectionStart = indek
                TextBox1.SelectionLength = 0
                Exit Sub
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sums the amount column of every row into lbltotal.
    ''' </summary>
    Sub hitungsub()
        On Error Resume Next
        Dim total As Decimal
        For i = 0 To LW.Items.Count - 1
            ' CDec accepts the grouped text, so rows of "1,500,000" and "250,000" give 1750000. A
            ' row that fails to convert is skipped under On Error Resume Next.
            total = total + CDec(LW.Items.Item(i).SubItems(3).Text)
        Next
        ' With the same two rows the label reads "1,750,000".
        lbltotal.Text = Format((total), "###,###.##")
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter adds a row only when the amount is numeric and non-zero; "0" or "abc" does
        ' nothing.
        If Not IsNumeric(TextBox1.Text) OrElse CDbl(TextBox1.Text) = 0 Then Exit Sub

        If e.KeyChar = Chr(13) Then

            Call isilistview()
            Call hitungsub()

        End If
    End Sub
    ''' <summary>
    ''' Moves the selected row back into the editors and out of the list, so the user can change it
    ''' and press Enter to add it again.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles LW.DoubleClick
        txtkodepi.Text = LW.SelectedItems(0).SubItems(0).Text
        ' The value is the supplier name (column 2), which matches the lookup's ValueMember.
        LookUppelanggan.EditValue = LW.SelectedItems(0).SubItems(2).Text
        ' Assigning the decimal reformats it through TextChanged.
        TextBox1.Text = CDec(LW.SelectedItems(0).SubItems(3).Text)
        LW.SelectedItems(0).Remove()
        lblitem.Text = LW.Items.Count
        Call hitungsub()
    End Sub
    Sub datarecord()
        Try
            ' Lists purchase headers with a null kodeasli, in the same four-column order as the
            ' list view.
            sqlCommand = New MySqlCommand("select kodepi, kodesupplier, namasupplier, total from vwpiheader where kodeasli is null", sqlConnection)
            sqlReader = sqlCommand.ExecuteReader
            sqlAdapter = New MySqlDataAdapter(sqlCommand)
            ds = New DataSet
            ' The reader is closed before Fill, because Fill needs the connection free.
            If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            sqlAdapter.Fill(ds, "vwpiheader")

            LW.Items.Clear()
            For i = 0 To ds.Tables(0).Rows.Count - 1
                For j = 0 To ds.Tables(0).Columns.Count - 1
                    ' Only the first four slots are written for each row.
                    itemcool(j) = ds.Tables(0).Rows(i)(j).ToString
                Next
                ' The item takes every slot of the 101-element array as a subitem, but only the
                ' first four columns are shown.
                Dim stat As New ListViewItem(itemcool)
                LW.Items.Add(stat)

            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Recomputes the total from the loaded rows.
        Call hitungsub()
    End Sub
    ''' <summary>
    ''' For each row, deletes and reinserts the header, then the detail, in one transaction. A failing
    ''' statement reports its error, rolls that row back and stops the save with the form left open.
    ''' A purchase code listed twice ends with the values of its last row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closes any reader left open by the loaders so the first command in the loop can run.
        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        For I = 0 To LW.Items.Count - 1
            Dim trans As MySqlTransaction = sqlConnection.BeginTransaction()
            Try
                sqlCommand = New MySqlCommand("delete from trpiheader where kodepi = @kodepi", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodepi", LW.Items.Item(I).SubItems(0).Text)
                ' ExecuteReader runs the delete. The reader is closed after each Try because the
                ' next command needs the connection free.
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()

            Catch ex As Exception
                MsgBox(ex.ToString)
                If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
                trans.Rollback()
                Exit Sub
            End Try
            If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            Try
                ' The status is fixed as 'KREDIT' with zero cost and empty tax and cost accounts.
                ' The creation date, invoice date and due date all come from DateTimePicker1; only
                ' the edit stamp uses the current time.
                sqlCommand = New MySqlCommand("insert into trpiheader(kodepi, tanggalcreated, kodesupplier, status, biaya, tanggaledit, tanggalfaktur, tanggaljatuhtempo, kodeakunpajak, kodeakunbiaya, kodeakuntotal) values(@kodepi, @tanggalcreated, @kodesupplier, 'KREDIT', '0', @tanggaledit, @tanggalfaktur, @tanggaljatuhtempo, '', '', @kodeakuntotal)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodepi", LW.Items.Item(I).SubItems(0).Text)
                sqlCommand.Parameters.AddWithValue("@tanggalcreated", Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@kodesupplier", LW.Items.Item(I).SubItems(1).Text)
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"))
                ' The due date keeps only the date part, while the other dates keep the time.
                sqlCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Format(DateTimePicker1.Value, "yyyy-MM-dd"))
                ' Every header gets the account chosen in the "Hutang" lookup.
                sqlCommand.Parameters.AddWithValue("@kodeakuntotal", LookUpAkunPiutang.GetColumnValue("kodeakun").ToString)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
                trans.Rollback()
                Exit Sub
            End Try
            If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()

            'input detail
            Try
                ' Clearing old detail lines first leaves exactly one detail line per purchase
                ' code.
                sqlCommand = New MySqlCommand("delete from trpidetail where kodepi = @kodepi", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodepi", LW.Items.Item(I).SubItems(0).Text)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()

            Catch ex As Exception
                MsgBox(ex.ToString)
                If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
                trans.Rollback()
                Exit Sub
            End Try
            If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            Try
                ' The detail is a single line with quantity 1 and conversion 1. The amount fills
                ' unit price, line total, last purchase price and cost, and ID repeats the
                ' purchase code.
                sqlCommand = New MySqlCommand("insert into trpidetail(kodepi, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, pajakdetail, konversi, ID, kodelokasi, sisastock, hbterakhir, hpp) values(@kodepi,'','1','', @harga, '0', '0', '0', '0', @harga, '0', 1, @kodepi, '', '0', @harga, @harga)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodepi", LW.Items.Item(I).SubItems(0).Text)
                ' CDec turns the grouped display text back into a number, so "1,500,000" is stored
                ' as 1500000.
                sqlCommand.Parameters.AddWithValue("@harga", CDec(LW.Items.Item(I).SubItems(3).Text))
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
                trans.Rollback()
                Exit Sub
            End Try
            If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
            trans.Commit()

        Next

        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        ' Once every row is committed, any open FLISTPEMBELIAN form reloads its records before
        ' this form closes.
        Call AccessControlHelper.RefreshOpenFormDataRecord(GetType(FLISTPEMBELIAN))
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving; rows in the list are not written.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
End Namespace
