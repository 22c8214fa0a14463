' Maintains opening receivable balances, stored as one-line sales invoices with codes starting
' "SI0000". On load it fills lookups for customers, receivable accounts and capital accounts, then
' lists the existing balances. Typing an amount and pressing Enter adds a row, and double-clicking
' a row moves it back into the editors for change. Saving deletes and rewrites every listed
' invoice, each in its own transaction, after undoing its FIFO stock records. All methods share
' the connection, command, reader and dataset fields, which is why an open reader is closed before
' almost every database step.
Imports DevExpress.XtraBars
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Public Class FINPUTPIUTANGAWAL
    Dim kodesi As String
    ''' <summary>
    ''' Reused row buffer for datarecord: query column w goes to slot w, so a query may have at most
    ''' 101 columns, and slots past the column count stay as they were.
    ''' </summary>
    Dim itemcool(100) As String
    ''' <summary>
    ''' Binds customers to LookUppelanggan and selects the first one. If the query fails it returns
    ''' before binding, so the lookup keeps its earlier data source.
    ''' </summary>
    Sub isilookupsupplier()
        Dim dt As New DataTable
        Try
            Call bukaDB()
            ds = New DataSet
            tabel = "select kodepelanggan, namapelanggan, alamat, telp, jalursales from mspelanggan order by kodepelanggan"
            Using command As New MySqlDataAdapter(tabel, sqlConnection)
                command.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return
        End Try
        With LookUppelanggan
            .Properties.DataSource = Nothing
            .Properties.DataSource = dt
            ' Both value and display are namapelanggan, so EditValue holds the customer name; the
            ' double-click handler relies on this when it puts a row's name back, and
            ' kodepelanggan is read through GetColumnValue.
            .Properties.ValueMember = dt.Columns(1).ColumnName
            .Properties.DisplayMember = dt.Columns(1).ColumnName
            .Properties.AutoSearchColumnIndex = 1
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            .Properties.BestFit()
        End With
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
        LookUppelanggan.ItemIndex = 0
    End Sub
    ''' <summary>
    ''' Binds accounts whose name contains "Piutang" and whose last two code characters are not two
    ''' spaces. Unlike the customer lookup, a failed query still falls through to the binding step.
    ''' </summary>
    Sub isi_lookuppiutang()
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
        Dim dt As New DataTable
        Try
            Call bukaDB()
            ds = New DataSet
            tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and namaakun like '%Piutang%' order by kodeakun"
            Using command As New MySqlDataAdapter(tabel, sqlConnection)
                command.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        With LookUpAkunPiutang
            .Properties.DataSource = Nothing
            .Properties.DataSource = dt
            ' Value is the account code (column 0) while the name is shown, so EditValue is a
            ' code; the double-click handler puts a stored code back.
            .Properties.ValueMember = dt.Columns(0).ColumnName
            .Properties.DisplayMember = dt.Columns(1).ColumnName
            .Properties.AutoSearchColumnIndex = 1
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            .Properties.BestFit()
        End With
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
        LookUpAkunPiutang.ItemIndex = 0
    End Sub
    ''' <summary>
    ''' Same query and binding as the receivable lookup but for accounts whose name contains
    ''' "Modal"; here value and display are both the account name.
    ''' </summary>
    Sub isi_lookupmodal()
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
        Dim dt As New DataTable
        Try
            Call bukaDB()
            ds = New DataSet
            tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and namaakun like '%Modal%' order by kodeakun"
            Using command As New MySqlDataAdapter(tabel, sqlConnection)
                command.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        With LookUpAkunModal
            .Properties.DataSource = Nothing
            .Properties.DataSource = dt
            .Properties.ValueMember = dt.Columns(1).ColumnName
            .Properties.DisplayMember = dt.Columns(1).ColumnName
            .Properties.AutoSearchColumnIndex = 1
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            .Properties.BestFit()
        End With
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
        LookUpAkunModal.ItemIndex = 0
    End Sub
    ''' <summary>
    ''' Builds one row in the column order set by list_view. The amount is stored as the formatted
    ''' text from TextBox1 (for example "1,500,000"), and hitungsub and the save step convert that
    ''' text back to a number.
    ''' </summary>
    Sub isilistview()
        Dim item As New ListViewItem
        item.Text = txtkodesi.Text
        item.SubItems.Add(LookUppelanggan.GetColumnValue("kodepelanggan"))
        item.SubItems.Add(LookUppelanggan.GetColumnValue("namapelanggan"))
        item.SubItems.Add(TextBox1.Text)
        item.SubItems.Add(LookUpAkunPiutang.GetColumnValue("kodeakun"))

        ListView1.Items.Add(item)
        lblitem.Text = CType(ListView1.Items.Count, String)
    End Sub
    Sub kodeotomatis()

    End Sub
    ''' <summary>
    ''' Five columns whose subitem indexes 0 to 4 are what isilistview, the double-click handler,
    ''' hitungsub and the save loop read by position.
    ''' </summary>
    Sub list_view()
        ListView1.View = View.Details
        ListView1.GridLines = True
        ListView1.Columns.Add("Kode SI", 150, HorizontalAlignment.Left)
        ListView1.Columns.Add("Kode Pelanggan", 100, HorizontalAlignment.Left)
        ListView1.Columns.Add("Nama Pelanggan", 250, HorizontalAlignment.Right)
        ListView1.Columns.Add("Total", 120, HorizontalAlignment.Right)
        ListView1.Columns.Add("Kode Akun Piutang", 100, HorizontalAlignment.Left)
    End Sub
    ''' <summary>
    ''' Lookups are filled first so the first customer and account are already selected. The columns
    ''' are created before datarecord adds rows that must line up with them.
    ''' </summary>
    Private Sub FINPUTPIUTANGAWAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call isilookupsupplier()
        Call isi_lookuppiutang()
        Call isi_lookupmodal()
        Call list_view()
        Call datarecord()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        ' Errors are ignored so text FormatNumber can't parse is simply left as typed. An empty
        ' box becomes "0". Each assignment to Text raises this event again, and the nested call
        ' reformats the already formatted value, which FormatNumber accepts.
        On Error Resume Next
        If TextBox1.Text = "" Then
            TextBox1.Text = "0"
        End If
        If Len(TextBox1.Text) > 0 Then
            TextBox1.Text = FormatNumber(TextBox1.Text, 0)
            ' When the caret reads 0, as it can after Text is replaced, it is moved to the end so
            ' typing continues after the last digit; otherwise it stays where it was.
            Dim n As Integer = TextBox1.SelectionStart.ToString
            If n = 0 Then
                TextBox1.SelectionStart = Len(TextBox1.Text)
                TextBox1.SelectionLength = 0
            Else
                TextBox1.SelectionStart = n
                TextBox1.SelectionLength = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sums column 3 through Decimal conversion of the formatted text; for rows "1,500,000" and
    ''' "250,000" the label shows "1,750,000". Because of On Error Resume Next, a row that fails to
    ''' convert is skipped. The format shows nothing for a total of zero.
    ''' </summary>
    Sub hitungsub()

        On Error Resume Next
        Dim total As Decimal
        For a = 0 To ListView1.Items.Count - 1
            total += ListView1.Items.Item(a).SubItems(3).Text
        Next
        lbltotal.Text = Format(total, "###,###.##")
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' A row is added only on Enter and only when the amount is numeric and not zero, so the
        ' "0" put in an empty box is never listed.
        If IsNumeric(TextBox1.Text) AndAlso TextBox1.Text <> 0 Then
            If e.KeyChar = Chr(13) Then
                Call isilistview()
                Call hitungsub()
            End If
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Moves the selected row back into the editors and removes it from the list, so after editing
    ''' Enter adds it again and the total is recomputed. A row must be selected; SelectedItems(0)
    ''' throws otherwise.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        txtkodesi.Text = ListView1.SelectedItems(0).SubItems(0).Text
        LookUppelanggan.EditValue = ListView1.SelectedItems(0).SubItems(2).Text
        ' Converting to Decimal and back drops the grouping, and the TextChanged handler then
        ' formats it again.
        TextBox1.Text = CType(ListView1.SelectedItems(0).SubItems(3).Text, Decimal)
        LookUpAkunPiutang.EditValue = ListView1.SelectedItems(0).SubItems(4).Text
        ListView1.SelectedItems(0).Remove()
        lblitem.Text = CType(ListView1.Items.Count, String)
        Call hitungsub()
    End Sub

    ''' <summary>
    ''' Undoes the stock effect of sale nomorSi. Consumed quantities are summed per layer and added
    ''' back, and a layer whose new remainder is positive is set OPEN. For example, a layer with
    ''' qty_sisa 0 and two consumption rows of 3 and 2 ends at 5 and OPEN. The consumption rows are
    ''' deleted only after the update, which needs them, and the stock movement rows are deleted
    ''' last. A blank number does nothing.
    ''' </summary>
    Private Sub RollbackFifoPenjualan(nomorSi As String)
        If String.IsNullOrWhiteSpace(nomorSi) Then Return

        Using cmdUpdateLayer As New MySqlCommand(
        "UPDATE trfifo_layer l " &
        "JOIN (SELECT layer_id, SUM(qty_pakai) AS qty_pakai " &
        "      FROM trfifo_consumption " &
        "      WHERE out_type = 'PENJUALAN' " &
        "        AND out_no = @kodesi " &
        "      GROUP BY layer_id) c ON c.layer_id = l.layer_id " &
        "SET l.qty_sisa = l.qty_sisa + c.qty_pakai, " &
        "    l.status_layer = CASE WHEN (l.qty_sisa + c.qty_pakai) > 0 THEN 'OPEN' ELSE l.status_layer END, " &
        "    l.updated_at = NOW(), " &
        "    l.updated_by = @user",
        sqlConnection)

            cmdUpdateLayer.Parameters.AddWithValue("@kodesi", nomorSi)
            cmdUpdateLayer.Parameters.AddWithValue("@user", Form1.KODE.Caption)
            cmdUpdateLayer.ExecuteNonQuery()
        End Using

        Using cmdDelConsumption As New MySqlCommand(
        "DELETE FROM trfifo_consumption " &
        "WHERE out_type = 'PENJUALAN' " &
        "AND out_no = @kodesi",
        sqlConnection)
            cmdDelConsumption.Parameters.AddWithValue("@kodesi", nomorSi)
            cmdDelConsumption.ExecuteNonQuery()
        End Using

        Using cmdDelMovement As New MySqlCommand(
        "DELETE FROM trstock_movement " &
        "WHERE transaksi_type = 'PENJUALAN' " &
        "AND transaksi_no = @kodesi",
        sqlConnection)
            cmdDelMovement.Parameters.AddWithValue("@kodesi", nomorSi)
            cmdDelMovement.ExecuteNonQuery()
        End Using
    End Sub
    ''' <summary>
    ''' Lists every header whose kodesi starts with "SI0000", one row per record, in the same
    ''' five-column order as list_view, then updates the total.
    ''' </summary>
    Sub datarecord()
        Try
            sqlCommand = New MySqlCommand("select kodesi, kodepelanggan, namapelanggan, total, kodeakuntotal from vwsiheader where left(kodesi,6) = 'SI0000'", sqlConnection)
            sqlReader = sqlCommand.ExecuteReader
            sqlAdapter = New MySqlDataAdapter(sqlCommand)
            ds = New DataSet
            If sqlReader IsNot Nothing Then
                ' The reader opened just above is closed before Fill, because the connection
                ' serves only one open reader at a time.
                If Not sqlReader.IsClosed Then sqlReader.Close()
            End If
            sqlAdapter.Fill(ds, "vwsiheader")
            ListView1.Items.Clear()
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim lvitem As ListViewItem
                For w As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    itemcool(w) = ds.Tables(0).Rows(i).Item(w).ToString
                Next
                lvitem = New ListViewItem(itemcool)
                ListView1.Items.Add(lvitem)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Call hitungsub()
    End Sub

    ''' <summary>
    ''' Closes any open reader before rolling back, because the rollback must run on the same
    ''' connection; a failed rollback is only shown as a message.
    ''' </summary>
    Private Sub batalkansimpan(trans As MySqlTransaction)
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
        Try
            trans.Rollback()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
        Call bukaDB()
        ' Every listed invoice is cleared and written again under the same kodesi, each invoice in
        ' its own transaction. A failing step shows a message, that invoice is rolled back and
        ' saving stops with the form left open.
        For i As Integer = 0 To ListView1.Items.Count - 1
            Dim nomorSi As String = ListView1.Items.Item(i).SubItems(0).Text
            Dim trans As MySqlTransaction = sqlConnection.BeginTransaction()
            Try
                ' Stock records tied to this invoice number are undone first, while its old header
                ' and detail rows still exist.
                RollbackFifoPenjualan(nomorSi)
            Catch ex As Exception
                MsgBox(ex.ToString)
                batalkansimpan(trans)
                Exit Sub
            End Try
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then sqlReader.Close()
            End If
            Try
                sqlCommand = New MySqlCommand("delete from trsidetail where kodesi = @kodesi", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodesi", nomorSi)
                ' ExecuteReader runs the delete; Read only advances past an empty result, and the
                ' reader is closed before the next command.
                sqlReader = sqlCommand.ExecuteReader()
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                batalkansimpan(trans)
                Exit Sub
            End Try
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then sqlReader.Close()
            End If
            Try
                sqlCommand = New MySqlCommand("delete from trsiheader where kodesi = @kodesi", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodesi", nomorSi)
                sqlReader = sqlCommand.ExecuteReader()
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                batalkansimpan(trans)
                Exit Sub
            End Try
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then sqlReader.Close()
            End If
            'simpan data ke tabel header
            Try
                ' The header gets fixed values: sales code SLS001, status KREDIT, cost 0 and empty
                ' tax and cost accounts. Invoice and created dates come from DateTimePicker1, and
                ' the due date is that same day without a time.
                sqlCommand = New MySqlCommand("insert into trsiheader(kodesi, tanggalcreated, kodepelanggan, kodesales, status, biaya, tanggaledit, tanggalfaktur, tanggaljatuhtempo, kodeakunpajak, kodeakunbiaya, kodeakuntotal) values(@kodesi, @tanggalcreated, @kodepelanggan,'SLS001', 'KREDIT', '0', @tanggaledit, @tanggalfaktur, @tanggaljatuhtempo, '', '', @kodeakuntotal)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodesi", ListView1.Items(i).SubItems(0).Text)
                sqlCommand.Parameters.AddWithValue("@tanggalcreated", Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@kodepelanggan", ListView1.Items(i).SubItems(1).Text)
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Format(DateTimePicker1.Value, "yyyy-MM-dd"))
                sqlCommand.Parameters.AddWithValue("@kodeakuntotal", ListView1.Items(i).SubItems(4).Text)
                sqlReader = sqlCommand.ExecuteReader()
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                batalkansimpan(trans)
                Exit Sub
            End Try
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then sqlReader.Close()
            End If
            'simpan data ke tabel detail
            Try
                ' Each balance becomes a single detail line with quantity 1, where unit price and
                ' total both equal the row amount and ID is the invoice code.
                sqlCommand = New MySqlCommand("insert into trsidetail(kodesi, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodeakunpotongan, ID) values(@kodesi,'','1','', @hargasatuan, '0', '0', '0', '0', @hargatotal, '0', '', '', '', '1','0','', @id)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodesi", ListView1.Items(i).SubItems(0).Text)
                ' The formatted text, such as "1,500,000", is parsed to Decimal under the current
                ' culture's grouping rules.
                sqlCommand.Parameters.AddWithValue("@hargasatuan", CType(ListView1.Items(i).SubItems(3).Text, Decimal))
                sqlCommand.Parameters.AddWithValue("@hargatotal", CType(ListView1.Items(i).SubItems(3).Text, Decimal))
                sqlCommand.Parameters.AddWithValue("@id", ListView1.Items(i).SubItems(0).Text)

                sqlReader = sqlCommand.ExecuteReader()
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                batalkansimpan(trans)
                Exit Sub
            End Try
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then sqlReader.Close()
            End If
            Try
                ' The commit is made for each invoice, so invoices already committed stay saved
                ' when a later one fails and the loop exits.
                trans.Commit()
            Catch ex As Exception
                MsgBox(ex.ToString)
                batalkansimpan(trans)
                Exit Sub
            End Try
        Next
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
        ' Runs only after every row has committed: an open invoice list form is refreshed and this
        ' form is closed.
        Call AccessControlHelper.RefreshOpenFormDataRecord(GetType(FLISTPENJUALAN))
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the form without saving; rows added or removed since loading are discarded.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
