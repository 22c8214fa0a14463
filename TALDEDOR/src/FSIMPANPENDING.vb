' Parks the cashier's current cart as a sales order: a header row in trsoheader and one trsodetail
' row per cart item, both keyed by the code in TextBox1. On load the form builds that code with
' kodeotomatis and copies the cart total from FKASIR2. Pressing Enter in the customer box looks up
' the customer's name. The save button runs SIMPAN, which inserts or updates the header and then
' replaces the lines. On success it closes this form, starts a fresh sale on FKASIR2 and clears
' the fields. All database work goes through the shared connection, command and reader variables,
' so each reader is closed before the next command runs.
Imports DevExpress.XtraBars
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Public Class FSIMPANPENDING
    Dim dttable As DataTable
    Public namaperusahaan, alamatperusahaan, telp, email As String
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Button1 only brings the customer list form to the front; this form's fields are not
        ' touched here.
        FLISTPELANGGAN.Show()
        FLISTPELANGGAN.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The form closes only when the user answers Yes; any other answer leaves it open with its
        ' entered values.
        If MsgBox("Yakin Ingin Keluar Dari Kasir?", vbYesNo, "Exit") = vbYes Then
            Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' On a failed save the handler stops here, so the form stays open and the cashier's cart
        ' is not reset, letting the user retry.
        If Not SIMPAN() Then Exit Sub
        ' Any open FLISTPENJUALAN form is refreshed so it picks up the order just saved.
        AccessControlHelper.RefreshOpenFormDataRecord(GetType(FLISTPENJUALAN))
        Me.Close()
        ' The cashier's cart is emptied for the next sale in place of the parked one.
        My.MyProject.Forms.FKASIR2.transaksibaru()
        ' After the close the fields are cleared, so a reused instance of this form starts with an
        ' empty subtotal and customer.
        BERSIH()
    End Sub

    ''' <summary>
    ''' Saves the header first and then the lines. Each statement runs in its own Try, so a failing
    ''' line statement shows its message and the rest still run. A failing header stops the save.
    ''' Returns False when any statement failed.
    ''' </summary>
    Function SIMPAN() As Boolean
        ' Falls back to the code "P00001" when no customer code was entered; otherwise the typed
        ' text is used as is, without checking it against mspelanggan.
        Dim kodepelanggan As String
        Dim gagal As Boolean = False

        If txtkdpelanggan.Text = "" Then
            kodepelanggan = "P00001"
        Else
            kodepelanggan = txtkdpelanggan.Text
        End If

        ' Runs on the cashier form before any database work, ahead of the reads of its grid rows
        ' below.
        My.MyProject.Forms.FKASIR2.isiakunheader()

        bukaDB()
        ' The existence check on kodeso chooses the branch: no row means a new order is inserted,
        ' and an existing row means the header is updated and its lines rewritten.
        sqlCommand = New MySqlCommand("Select * from trsoheader where kodeso = @kodeso", sqlConnection)
        sqlCommand.Parameters.AddWithValue("@kodeso", TextBox1.Text)
        sqlReader = sqlCommand.ExecuteReader()
        sqlReader.Read()
        If Not sqlReader.HasRows Then
            ' The lookup reader must be closed before the next command can run on the same
            ' connection.
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()

            Try

                ' A new header always gets status 'ORDER', zero biaya and pajak, and the same
                ' value for subtotal and total. For example, TXTSUBTOTAL "150000" stores 150000 in
                ' both. If the text is empty or not a number, CDec throws, the message is shown
                ' and SIMPAN returns False before any line is written.
                sqlCommand = New MySqlCommand("insert into trsoheader(kodeso, tanggalcreated, kodepelanggan, status, biaya, subtotal, pajak, total, tanggaledit) " &
                                              "values(@kodeso, @tanggalcreated, @kodepelanggan, 'ORDER', '0', @subtotal, '0', @total, @tanggaledit)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodeso", TextBox1.Text)
                sqlCommand.Parameters.AddWithValue("@tanggalcreated", Format(Now(), "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@kodepelanggan", kodepelanggan)
                sqlCommand.Parameters.AddWithValue("@subtotal", CDec(TXTSUBTOTAL.Text))
                sqlCommand.Parameters.AddWithValue("@total", CDec(TXTSUBTOTAL.Text))
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Format(Now(), "yyyy-MM-dd HH:mm:ss"))
                ' ExecuteReader is used for a statement that returns no rows; Read just returns
                ' False. The reader is kept only so it can be closed afterwards.
                sqlReader = sqlCommand.ExecuteReader()
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
                Return False
            End Try
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()

            Try

                ' Any old lines for this code are cleared before inserting. A failure here only
                ' shows a message and does not set gagal, so the save can still report success.
                sqlCommand = New MySqlCommand("delete from trsodetail where kodeso = @kodeso", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodeso", TextBox1.Text)
                sqlReader = sqlCommand.ExecuteReader()
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()

            ' One row per cart item, each value from the named column of FKASIR2's cart row. The
            ' line number, name and ppn are not saved.
            For i As Integer = 0 To My.MyProject.Forms.FKASIR2.GridView1.RowCount - 1
                Try
                    ' An exception in one row, such as a DBNull or non-numeric cell hitting CDec,
                    ' skips only that row and sets gagal; the remaining rows are still inserted.
                    ' With zero grid rows the loop does not run and the header is left without
                    ' lines.
                    sqlCommand = New MySqlCommand("insert into trsodetail(kodeso, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi) " &
                                              "values(@kodeso, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @hbkonversi)", sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@kodeso", TextBox1.Text)
                    sqlCommand.Parameters.AddWithValue("@kodebarang", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("kodebarang"))
                    sqlCommand.Parameters.AddWithValue("@qty", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("qty")))
                    sqlCommand.Parameters.AddWithValue("@satuan", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("satuan"))
                    sqlCommand.Parameters.AddWithValue("@hargasatuan", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("hargasatuan")))
                    sqlCommand.Parameters.AddWithValue("@diskon1", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("diskon1")))
                    sqlCommand.Parameters.AddWithValue("@diskon2", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("diskon2")))
                    sqlCommand.Parameters.AddWithValue("@diskon3", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("diskon3")))
                    sqlCommand.Parameters.AddWithValue("@potongan", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("potongan")))
                    ' The stored hargatotal comes from the cart column named TotalHarga, not one
                    ' named hargatotal.
                    sqlCommand.Parameters.AddWithValue("@hargatotal", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("TotalHarga")))
                    sqlCommand.Parameters.AddWithValue("@pajakdetail", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("pajakdetail")))
                    sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("kodeakunpenjualan"))
                    ' The column name here is KodeAkunHPP, read as written.
                    sqlCommand.Parameters.AddWithValue("@kodeakunhpp", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("KodeAkunHPP"))
                    sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("kodeakunpersediaan"))
                    sqlCommand.Parameters.AddWithValue("@konversi", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("konversi")))
                    sqlCommand.Parameters.AddWithValue("@hbkonversi", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("hbkonversi")))
                    sqlReader = sqlCommand.ExecuteReader()
                    sqlReader.Read()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    gagal = True
                End Try
                If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
            Next
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
        Else
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
            Try

                ' The update leaves status and tanggalcreated as they were, so an order parked
                ' again keeps its first creation time. biaya and pajak are reset to zero.
                sqlCommand = New MySqlCommand("update trsoheader set kodepelanggan = @kodepelanggan" &
                                                                  ",biaya = '0'" &
                                                                  ", subtotal = @subtotal" &
                                                                  ", pajak = '0'" &
                                                                  ", total = @total" &
                                                                  ", tanggaledit = @tanggaledit" &
                                                                  " where kodeso = @kodeso", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodepelanggan", kodepelanggan)
                sqlCommand.Parameters.AddWithValue("@subtotal", CDec(TXTSUBTOTAL.Text))
                sqlCommand.Parameters.AddWithValue("@total", CDec(TXTSUBTOTAL.Text))
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Format(Now(), "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@kodeso", TextBox1.Text)
                sqlReader = sqlCommand.ExecuteReader()
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
                Return False
            End Try
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
            Try

                ' Lines are replaced wholesale: every old line for this code is deleted, and the
                ' current cart is inserted again below. Items removed from the cart therefore
                ' disappear from the stored order.
                sqlCommand = New MySqlCommand("delete from trsodetail where kodeso = @kodeso", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodeso", TextBox1.Text)
                sqlReader = sqlCommand.ExecuteReader()
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()

            ' Same per-row insert as in the new-order branch: a failing row is skipped and marks
            ' gagal.
            For i As Integer = 0 To My.MyProject.Forms.FKASIR2.GridView1.RowCount - 1
                Try
                    sqlCommand = New MySqlCommand("insert into trsodetail(kodeso, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi) " &
                                              "values(@kodeso, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @hbkonversi)", sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@kodeso", TextBox1.Text)
                    sqlCommand.Parameters.AddWithValue("@kodebarang", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("kodebarang"))
                    sqlCommand.Parameters.AddWithValue("@qty", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("qty")))
                    sqlCommand.Parameters.AddWithValue("@satuan", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("satuan"))
                    sqlCommand.Parameters.AddWithValue("@hargasatuan", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("hargasatuan")))
                    sqlCommand.Parameters.AddWithValue("@diskon1", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("diskon1")))
                    sqlCommand.Parameters.AddWithValue("@diskon2", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("diskon2")))
                    sqlCommand.Parameters.AddWithValue("@diskon3", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("diskon3")))
                    sqlCommand.Parameters.AddWithValue("@potongan", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("potongan")))
                    sqlCommand.Parameters.AddWithValue("@hargatotal", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("TotalHarga")))
                    sqlCommand.Parameters.AddWithValue("@pajakdetail", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("pajakdetail")))
                    sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("kodeakunpenjualan"))
                    sqlCommand.Parameters.AddWithValue("@kodeakunhpp", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("KodeAkunHPP"))
                    sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("kodeakunpersediaan"))
                    sqlCommand.Parameters.AddWithValue("@konversi", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("konversi")))
                    sqlCommand.Parameters.AddWithValue("@hbkonversi", CDec(My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(i)("hbkonversi")))
                    sqlReader = sqlCommand.ExecuteReader()
                    sqlReader.Read()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    gagal = True
                End Try
                If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
            Next
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()

        End If
        If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
        ' True only when every line insert succeeded. Header failures have already returned False,
        ' and delete failures do not count.
        Return Not gagal
    End Function
    ''' <summary>
    ''' Clears the subtotal, customer code and customer name. TextBox1 keeps its order code until
    ''' kodeotomatis runs again on the next load.
    ''' </summary>
    Sub BERSIH()
        TXTSUBTOTAL.Text = ""
        txtkdpelanggan.Text = ""
        lblnamapelanggan.Text = ""
    End Sub
    ''' <summary>
    ''' Builds the next order code: "SO", two-digit year, two-digit month, the last two characters
    ''' of FORM1.KODE.Caption, then a six-digit counter. The first eight characters form the prefix
    ''' searched in trsoheader.
    ''' </summary>
    Sub kodeotomatis()
        Dim tgl As String
        tgl = Format(Now(), "MM")

        Dim tahun As String
        tahun = Format(Now(), "yy")

        bukaDB()
        ' The shared command is reused, so its parameters are cleared first; otherwise values left
        ' from an earlier query would stay attached.
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.Parameters.Clear()
        sqlCommand.CommandText =
          "Select * from trsoheader where left(kodeso, 8)= @prefix order by right(kodeso, 6) asc"
        sqlCommand.Parameters.AddWithValue("@prefix", "SO" & tahun & tgl & Microsoft.VisualBasic.Right(FORM1.KODE.Caption, 2))
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            ' Each row overwrites TextBox1, so after the loop it holds the last, and highest, code
            ' for this prefix.
            While sqlReader.Read()
                TextBox1.Text = sqlReader("kodeso")
            End While
            ' The last six characters are taken as a number and incremented. For example,
            ' "...000041" gives 41 + 1 = 42, which has length 2, so "0000" is padded in front to
            ' give "000042".
            TextBox1.Text = Val(Microsoft.VisualBasic.Right(TextBox1.Text, 6)) + 1
            If Len(TextBox1.Text) = 1 Then
                TextBox1.Text = "SO" & tahun & tgl & Microsoft.VisualBasic.Right(FORM1.KODE.Caption, 2) & "00000" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 2 Then
                TextBox1.Text = "SO" & tahun & tgl & Microsoft.VisualBasic.Right(FORM1.KODE.Caption, 2) & "0000" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 3 Then
                TextBox1.Text = "SO" & tahun & tgl & Microsoft.VisualBasic.Right(FORM1.KODE.Caption, 2) & "000" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 4 Then
                TextBox1.Text = "SO" & tahun & tgl & Microsoft.VisualBasic.Right(FORM1.KODE.Caption, 2) & "00" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 5 Then
                TextBox1.Text = "SO" & tahun & tgl & Microsoft.VisualBasic.Right(FORM1.KODE.Caption, 2) & "0" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 6 Then
                TextBox1.Text = "SO" & tahun & tgl & Microsoft.VisualBasic.Right(FORM1.KODE.Caption, 2) & TextBox1.Text & ""
            End If
        Else
            ' With no existing code for this prefix in the current month, the counter starts at
            ' "000001".
            TextBox1.Text = "SO" & tahun & tgl & Microsoft.VisualBasic.Right(FORM1.KODE.Caption, 2) & "000001"
        End If

        If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
    End Sub

    Private Sub FSIMPANPENDING_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        kodeotomatis()
        ' The subtotal shown and saved is copied once at load from FKASIR2's total text, so later
        ' cart changes are not reflected.
        TXTSUBTOTAL.Text = My.MyProject.Forms.FKASIR2.TXTNILAITOTAL.Text
    End Sub

    Private Sub txtkdpelanggan_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtkdpelanggan.KeyPress
        ' Only the Enter key triggers the lookup. On Error Resume Next means a failed query leaves
        ' the label unchanged without any message.
        If e.KeyChar = Chr(13) Then
            On Error Resume Next
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.Parameters.Clear()
            sqlCommand.CommandText =
              "select * from mspelanggan where kodepelanggan = @kodepelanggan"
            sqlCommand.Parameters.AddWithValue("@kodepelanggan", txtkdpelanggan.Text)
            sqlReader = sqlCommand.ExecuteReader
            ' When nothing matches, the label keeps whatever name it showed before. If several
            ' rows match, the last one read wins.
            If sqlReader.HasRows Then
                While sqlReader.Read()
                    lblnamapelanggan.Text = sqlReader("namapelanggan")
                End While
            End If
            If Not sqlReader Is Nothing Then If Not sqlReader.IsClosed Then sqlReader.Close()
        End If
    End Sub
End Class
End Namespace
