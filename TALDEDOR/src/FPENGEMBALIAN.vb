' Runs the payment step of a cashier sale. It takes the subtotal from FKASIR2 and lets the cashier
' enter a fee and the amount paid, pick a payment type and its account, and identify the customer.
' It then saves the invoice header and lines and prints a receipt. The amount boxes are chained
' through TextChanged handlers: a change to the subtotal or the fee recomputes TXTTOTAL as
' subtotal minus fee, and a change to the total or the amount paid recomputes TXTKEMBALIAN as paid
' minus total. All database work shares one connection, command and reader, so each query first
' closes any reader left open, because a MySQL connection serves one open reader at a time.
Imports MySql.Data.MySqlClient
Imports System.Data.Common
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors.Controls

Namespace TALDEDOR
Public Class FPENGEMBALIAN
    ''' <summary>
    ''' Rows of vwinvoices3 for the current invoice number; loadstruk fills it and cetak_struk binds
    ''' it as the receipt's data source.
    ''' </summary>
    Private dttable As DataTable
    ''' <summary>
    ''' Handed to LoadPerusahaanDataForReport in cetak_struk; namaperusahaan and alamatperusahaan
    ''' are then copied into the receipt parameters.
    ''' </summary>
    Public namaperusahaan As String
    Public alamatperusahaan As String
    Public telp As String
    Public email As String

    ''' <summary>
    ''' Point balance of the current customer, read from vwpoin by the customer-code handlers and
    ''' mirrored in lblpoin.
    ''' </summary>
    Public jumlahpoin As Decimal
    Public poin As Decimal
    ''' <summary>
    ''' Key of the detail line being inserted in SIMPAN, rebuilt for each cart row.
    ''' </summary>
    Public id As String
    ''' <summary>
    ''' Puts the next free invoice number in TextBox1 in the form SI + two-digit year + two-digit
    ''' month + last two characters of Form1.KODE.Caption + a six-digit counter.
    ''' </summary>
    Public Sub kodeotomatis()
        Dim tahun, bulan As String
        bulan = Format(Now, "MM")
        tahun = Format(Now, "yy")
        ' Any reader left open by an earlier query must be closed before this connection can run
        ' another command.
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        ' The counter is always zero-padded to six digits, so ordering by its text also orders it
        ' numerically, and the last row read holds the highest number used under this prefix.
        sqlCommand.CommandText = "Select * from trsiheader where left(kodesi, 8)= @prefix order by right(kodesi, 6) asc"
        sqlCommand.Parameters.Clear()
        sqlCommand.Parameters.AddWithValue("@prefix", "SI" & tahun & bulan & Microsoft.VisualBasic.Right(Form1.KODE.Caption, 2))
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            While sqlReader.Read()
                TextBox1.Text = sqlReader!kodesi
            End While
            ' Only the last six characters are counted up. For example, a last number ending in
            ' 000041 gives Val 41 + 1 = 42, which has length 2, so the branch below prepends 0000
            ' to make 000042.
            TextBox1.Text = Val(Microsoft.VisualBasic.Right(TextBox1.Text, 6)) + 1
            ' The branches pad the counter back to six digits. A counter that reaches 1000000 has
            ' seven digits, matches no branch, and stays in TextBox1 as the bare number.
            If Len(TextBox1.Text) = 1 Then
                TextBox1.Text = "SI" & tahun & bulan & Microsoft.VisualBasic.Right(Form1.KODE.Caption, 2) & "00000" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 2 Then
                TextBox1.Text = "SI" & tahun & bulan & Microsoft.VisualBasic.Right(Form1.KODE.Caption, 2) & "0000" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 3 Then
                TextBox1.Text = "SI" & tahun & bulan & Microsoft.VisualBasic.Right(Form1.KODE.Caption, 2) & "000" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 4 Then
                TextBox1.Text = "SI" & tahun & bulan & Microsoft.VisualBasic.Right(Form1.KODE.Caption, 2) & "00" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 5 Then
                TextBox1.Text = "SI" & tahun & bulan & Microsoft.VisualBasic.Right(Form1.KODE.Caption, 2) & "0" & TextBox1.Text & ""
            ElseIf Len(TextBox1.Text) = 6 Then
                TextBox1.Text = "SI" & tahun & bulan & Microsoft.VisualBasic.Right(Form1.KODE.Caption, 2) & "" & TextBox1.Text & ""
            End If
        Else
            ' When no invoice exists yet under this year, month and code prefix, numbering starts
            ' at 000001.
            TextBox1.Text = "SI" & tahun & bulan & Microsoft.VisualBasic.Right(Form1.KODE.Caption, 2) & "000001"
        End If
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each cleared amount box re-enters its TextChanged handler, which turns the empty text into
    ''' 0. Clearing txtkdpelanggan also reruns the customer lookup, which blanks the customer labels
    ''' and the points.
    ''' </summary>
    Public Sub BERSIH()
        TXTSUBTOTAL.Text = ""
        TXTKEMBALIAN.Text = ""
        TXTBAYAR.Text = ""
        txtkdpelanggan.Text = ""
        lblnamapelanggan.Text = ""
        lblpoin.Text = 0
    End Sub
    Private Sub FPENGEMBALIAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Selecting the first payment type raises SelectedIndexChanged, which loads the matching
        ' account list into LookUpEdit1.
        ComboBox1.SelectedIndex = 0
        ' Copying the cart total here fires the subtotal handler, which formats it and computes
        ' TXTTOTAL.
        TXTSUBTOTAL.Text = My.MyProject.Forms.FKASIR2.TXTNILAITOTAL.Text
        ' Setting the fee to 0 fires its handler, so TXTTOTAL and the amount in TXTKEMBALIAN are
        ' recomputed before a number is assigned.
        TXTBIAYA.Text = 0
        kodeotomatis()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FLISTPELANGGAN.Show()
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TXTBAYAR.TextChanged
        ' With On Error Resume Next, text that cannot be converted skips the failing statement and
        ' continues. A non-numeric entry therefore leaves the box as typed and recomputes nothing.
        On Error Resume Next
        If TXTBAYAR.Text = "" Then TXTBAYAR.Text = 0
        If Len(TXTBAYAR.Text) > 0 Then
            ' FormatNumber with 0 decimals adds the culture's digit grouping, so 200000 is shown
            ' as 200,000; CDec later reads the grouped text back.
            TXTBAYAR.Text = FormatNumber(CDbl(TXTBAYAR.Text), 0)
            ' The caret position is read after the text has been replaced. When it is 0, the caret
            ' is moved to the end so that typing continues after the last digit.
            Dim cpos As Integer = CInt(TXTBAYAR.SelectionStart.ToString)
            If cpos = 0 Then
                TXTBAYAR.SelectionStart = Len(TXTBAYAR.Text)
                TXTBAYAR.SelectionLength = 0
            Else
                TXTBAYAR.SelectionStart = cpos
                TXTBAYAR.SelectionLength = 0
            End If
        End If
        ' Example: with a total of 140,000 and 200,000 typed here, the amount in TXTKEMBALIAN
        ' becomes 60,000.
        KEMBALIAN()
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TXTSUBTOTAL.TextChanged
        On Error Resume Next
        If TXTSUBTOTAL.Text = "" Then TXTSUBTOTAL.Text = 0
        If Len(TXTSUBTOTAL.Text) > 0 Then
            TXTSUBTOTAL.Text = FormatNumber(CDbl(TXTSUBTOTAL.Text), 0)
            Dim cpos As Integer = CInt(TXTSUBTOTAL.SelectionStart.ToString)
            If cpos = 0 Then
                TXTSUBTOTAL.SelectionStart = Len(TXTSUBTOTAL.Text)
                TXTSUBTOTAL.SelectionLength = 0
            Else
                TXTSUBTOTAL.SelectionStart = cpos
                TXTSUBTOTAL.SelectionLength = 0
            End If
        End If
        ' Total is subtotal minus fee. For example, a subtotal of 150,000 and a fee of 10,000 give
        ' 140,000. Writing TXTTOTAL fires its own handler, which reformats it and calls KEMBALIAN.
        TXTTOTAL.Text = CDec(TXTSUBTOTAL.Text) - CDec(TXTBIAYA.Text)
    End Sub
    ''' <summary>
    ''' Subtracts the total from the amount paid. The result can be negative when less than the
    ''' total has been paid. The method has no error handling of its own, so a failed conversion is
    ''' only absorbed when the caller uses On Error Resume Next.
    ''' </summary>
    Public Sub KEMBALIAN()
        TXTKEMBALIAN.Text = CDec(TXTBAYAR.Text) - CDec(TXTTOTAL.Text)
    End Sub
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TXTKEMBALIAN.TextChanged
        On Error Resume Next
        ' Unlike the other amount boxes, this one does not trigger any further calculation; it
        ' only keeps the result formatted.
        If TXTKEMBALIAN.Text = "" Then TXTKEMBALIAN.Text = "0"
        If Len(TXTKEMBALIAN.Text) > 0 Then
            TXTKEMBALIAN.Text = FormatNumber(CDbl(TXTKEMBALIAN.Text), 0)
            Dim cpos As Integer = CInt(TXTKEMBALIAN.SelectionStart.ToString)
            If cpos = 0 Then
                TXTKEMBALIAN.SelectionStart = Len(TXTKEMBALIAN.Text)
                TXTKEMBALIAN.SelectionLength = 0
            Else
                TXTKEMBALIAN.SelectionStart = cpos
                TXTKEMBALIAN.SelectionLength = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the customer box reruns the same lookups as its TextChanged handler. The
    ''' code typed is matched against both kodepelanggan and kodeanggota.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtkdpelanggan.KeyPress
        If e.KeyChar = Chr(13) Then
            On Error Resume Next
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText = "select * from mspelanggan where kodepelanggan = @kode or kodeanggota = @kode"
            sqlCommand.Parameters.Clear()
            sqlCommand.Parameters.AddWithValue("@kode", txtkdpelanggan.Text)
            sqlReader = sqlCommand.ExecuteReader
            ' When no customer matches, the previous name is left in lblnamapelanggan.
            If sqlReader.HasRows Then
                While sqlReader.Read
                    lblnamapelanggan.Text = sqlReader("namapelanggan")
                End While
            End If
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            ' IFNULL turns a missing point total into 0. Here the points are looked up with the
            ' typed text, while the TextChanged handler uses the resolved code in
            ' lblkodepelanggan.
            sqlCommand.CommandText = "select IFNULL(poin,0) as poin from vwpoin where kodepelanggan = @kode"
            sqlCommand.Parameters.Clear()
            sqlCommand.Parameters.AddWithValue("@kode", txtkdpelanggan.Text)
            sqlReader = sqlCommand.ExecuteReader
            If sqlReader.HasRows Then
                While sqlReader.Read
                    jumlahpoin = sqlReader("poin")
                    lblpoin.Text = jumlahpoin
                End While
            End If
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills LookUpEdit1 with undeleted accounts whose name contains VOUCHER, sorted by code, and
    ''' selects the first one. The tunai and kredit variants below follow the same steps with
    ''' different filters.
    ''' </summary>
    Sub ISIKODEAKUNVOUCHER()
        Dim DT As New DataTable
        Try
            bukaDB()
            ds = New DataSet
            tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and namaakun like '%VOUCHER%' and dlt = '0' order by kodeakun"
            Using DA As New MySqlDataAdapter(tabel, sqlConnection)
                DA.Fill(DT)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        With LookUpEdit1
            .Properties.DataSource = Nothing
            .Properties.DataSource = DT
            ' Column 0 (kodeakun) becomes the stored value and column 1 (namaakun) the displayed
            ' text and the auto-search column.
            .Properties.ValueMember = DT.Columns(0).ColumnName
            .Properties.DisplayMember = DT.Columns(1).ColumnName
            .Properties.AutoSearchColumnIndex = 1
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
            .Properties.BestFit()
        End With
        ' The first account is only a default; the payment-type handler then replaces it with the
        ' account set up in mssetupakun, if one exists.
        LookUpEdit1.ItemIndex = 0
    End Sub
    Sub ISIKODEAKUNTUNAI()
        Dim DT As New DataTable
        Try
            bukaDB()
            ds = New DataSet
            ' Cash accounts are the undeleted accounts whose code starts with 11.
            tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and left(kodeakun,2) = '11' and dlt = '0' order by kodeakun"
            Using DA As New MySqlDataAdapter(tabel, sqlConnection)
                DA.Fill(DT)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        With LookUpEdit1
            .Properties.DataSource = Nothing
            .Properties.DataSource = DT
            .Properties.ValueMember = DT.Columns(0).ColumnName
            .Properties.DisplayMember = DT.Columns(1).ColumnName
            .Properties.AutoSearchColumnIndex = 1
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
            .Properties.BestFit()
        End With
        LookUpEdit1.ItemIndex = 0
    End Sub
    Sub ISIKODEAKUNKREDIT()
        Dim DT As New DataTable
        Try
            bukaDB()
            ds = New DataSet
            ' Accounts are chosen by their name containing PIUTANG.
            tabel = "Select kodeakun, namaakun from msakun where right(kodeakun, 2) <> '  ' and namaakun like '%PIUTANG%' and dlt = '0' order by kodeakun"
            Using DA As New MySqlDataAdapter(tabel, sqlConnection)
                DA.Fill(DT)
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        With LookUpEdit1
            .Properties.DataSource = Nothing
            .Properties.DataSource = DT
            .Properties.ValueMember = DT.Columns(0).ColumnName
            .Properties.DisplayMember = DT.Columns(1).ColumnName
            .Properties.AutoSearchColumnIndex = 1
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
            .Properties.BestFit()
        End With
        LookUpEdit1.ItemIndex = 0
    End Sub


    ''' <summary>
    ''' Prints one receipt for the invoice number in TextBox1. The invoice must already be saved,
    ''' because the lines are reread from vwinvoices3 rather than taken from the cart.
    ''' </summary>
    Public Sub cetak_struk()

        ' Paid and change are read from the formatted boxes before anything else, because SIMPAN
        ' clears them only after printing.
        Dim bayar As Decimal = TXTBAYAR.Text
        Dim kembali As Decimal = TXTKEMBALIAN.Text

        LoadPerusahaanDataForReport(namaperusahaan, alamatperusahaan, telp, email)


        Try
            Me.Cursor = Cursors.WaitCursor

            bukaDB()


            ' loadstruk uses the shared connection, so it runs after bukaDB.
            loadstruk()
            Dim rpt As New STRUK
            ' A new PrinterSettings instance carries the system default printer name, so the
            ' receipt goes to the default printer.
            Dim printer As New System.Drawing.Printing.PrinterSettings()

            rpt.DataSource = dttable
            rpt.DataMember = rpt.DataMember
            rpt.PrinterName = printer.PrinterName
            rpt.namaperusahaan.Value = namaperusahaan
            rpt.alamat.Value = alamatperusahaan
            rpt.BAYAR.Value = bayar
            rpt.status.Value = ComboBox1.Text
            rpt.kasir.Value = Form1.NAMA.Caption
            rpt.KEMBALIAN.Value = kembali
            ' The values are set on hidden report parameters, so the report uses them without
            ' prompting the user for them.
            rpt.namaperusahaan.Visible = False
            rpt.alamat.Visible = False
            rpt.BAYAR.Visible = False
            rpt.kasir.Visible = False
            rpt.status.Visible = False
            rpt.KEMBALIAN.Visible = False

            ' The document is built before Print sends it to the printer.
            rpt.CreateDocument(True)
            rpt.Print("")

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            PopupHelper.Show(ex.Message)
        Finally
            Try
                ' The connection is closed after every print, whether it succeeded or failed. Any
                ' later query here must call bukaDB again, as kodeotomatis and the second receipt
                ' in SIMPAN do.
                TutupDB()
            Catch
                ' jika terjadi masalah saat menutup DB, abaikan saja
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Reads every vwinvoices3 row with kodesi equal to TextBox1's number into dttable.
    ''' </summary>
    Sub loadstruk()
        Using ds As New DataSet
            Dim cmdSO As New MySqlCommand("select * from vwinvoices3 where kodesi = @kodesi", sqlConnection)
            cmdSO.Parameters.AddWithValue("@kodesi", TextBox1.Text)
            Dim adp As New MySqlDataAdapter(cmdSO)
            Dim adpter As New MySqlDataAdapter(cmdSO)
            ds.Tables.Clear()
            ' Filling under the name vwinvoices3 is what lets the next lookup by that table name
            ' find the rows.
            adpter.Fill(ds, "vwinvoices3")

            dttable = Nothing
            dttable = ds.Tables("vwinvoices3")


        End Using

    End Sub

    Private Sub TXTBIAYA_TextChanged(sender As Object, e As EventArgs) Handles TXTBIAYA.TextChanged
        On Error Resume Next
        If TXTBIAYA.Text = "" Then TXTBIAYA.Text = "0"
        If Len(TXTBIAYA.Text) > 0 Then
            TXTBIAYA.Text = FormatNumber(CDbl(TXTBIAYA.Text), 0)
            Dim cpos As Integer = CInt(TXTBIAYA.SelectionStart.ToString)
            If cpos = 0 Then
                TXTBIAYA.SelectionStart = Len(TXTBIAYA.Text)
                TXTBIAYA.SelectionLength = 0
            Else
                TXTBIAYA.SelectionStart = cpos
                TXTBIAYA.SelectionLength = 0
            End If
        End If
        TXTTOTAL.Text = CDec(TXTSUBTOTAL.Text) - CDec(TXTBIAYA.Text)
        KEMBALIAN()
    End Sub


    Private Sub TXTTOTAL_TextChanged(sender As Object, e As EventArgs) Handles TXTTOTAL.TextChanged
        On Error Resume Next
        If TXTTOTAL.Text = "" Then TXTTOTAL.Text = "0"
        If Len(TXTTOTAL.Text) > 0 Then
            TXTTOTAL.Text = FormatNumber(CDbl(TXTTOTAL.Text), 0)
            Dim cpos As Integer = CInt(TXTTOTAL.SelectionStart.ToString)
            If cpos = 0 Then
                TXTTOTAL.SelectionStart = Len(TXTTOTAL.Text)
                TXTTOTAL.SelectionLength = 0
            Else
                TXTTOTAL.SelectionStart = cpos
                TXTTOTAL.SelectionLength = 0
            End If
        End If
        KEMBALIAN()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SIMPAN()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' KREDIT loads the receivable accounts and VOUCHER the voucher accounts. TUNAI, EDC and LAIN
    ''' LAIN load the accounts whose code starts with 11.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' membayar is the deskripsi used to look up the payment type's default account. It stays
        ' Nothing for any other text, which sends an empty string and leaves the list unchanged.
        Dim membayar As String
        If ComboBox1.Text = "TUNAI" Then
            membayar = "KODE AKUN TUNAI"
            ISIKODEAKUNTUNAI()
        ElseIf ComboBox1.Text = "KREDIT" Then
            membayar = "KODE AKUN KREDIT"
            ISIKODEAKUNKREDIT()
        ElseIf ComboBox1.Text = "EDC" Then
            membayar = "KODE AKUN EDC"
            ISIKODEAKUNTUNAI()
        ElseIf ComboBox1.Text = "LAIN LAIN" Then
            membayar = "KODE AKUN LAIN LAIN"
            ISIKODEAKUNTUNAI()
        ElseIf ComboBox1.Text = "VOUCHER" Then
            membayar = "KODE AKUN VOUCHER"
            ISIKODEAKUNVOUCHER()
        End If
        ' Errors from here on are ignored, so a failed lookup only leaves the first account of the
        ' list selected.
        On Error Resume Next
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        ' If several setup rows match, the last one read decides the selected account.
        sqlCommand.CommandText = "select * from mssetupakun where form = 'KASIR' and deskripsi = @deskripsi"
        sqlCommand.Parameters.Clear()
        sqlCommand.Parameters.AddWithValue("@deskripsi", If(membayar, ""))
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            While sqlReader.Read
                LookUpEdit1.EditValue = sqlReader("kodeakun")
            End While
        End If
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs on every keystroke in the customer box. It resolves the code into a name and a customer
    ''' code, then loads that customer's points.
    ''' </summary>
    Private Sub txtkdpelanggan_TextChanged(sender As Object, e As EventArgs) Handles txtkdpelanggan.TextChanged
        On Error Resume Next
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from mspelanggan where kodepelanggan = @kode or kodeanggota = @kode"
        sqlCommand.Parameters.Clear()
        sqlCommand.Parameters.AddWithValue("@kode", txtkdpelanggan.Text)
        sqlReader = sqlCommand.ExecuteReader
        ' A typed member code is resolved to the customer's own code in lblkodepelanggan. SIMPAN
        ' saves that label, not the typed text.
        If sqlReader.HasRows Then
            While sqlReader.Read
                lblnamapelanggan.Text = sqlReader("namapelanggan")
                lblkodepelanggan.Text = sqlReader("kodepelanggan")

            End While
        Else
            ' No match blanks both labels. SIMPAN then saves an empty customer code, unless the
            ' box itself is empty, in which case it saves C001.
            lblnamapelanggan.Text = ""
            lblkodepelanggan.Text = ""
        End If
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select IFNULL(poin,0) as poin from vwpoin where kodepelanggan = @kode"
        sqlCommand.Parameters.Clear()
        sqlCommand.Parameters.AddWithValue("@kode", lblkodepelanggan.Text)
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            While sqlReader.Read
                jumlahpoin = sqlReader("poin")
                lblkodepelanggan.Text = sqlReader("kodepelanggan")
                lblpoin.Text = jumlahpoin
            End While
        Else
            ' A customer with no vwpoin row shows 0 points.
            jumlahpoin = 0
            lblpoin.Text = 0
        End If
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        kodeotomatis()
    End Sub

    ''' <summary>
    ''' Reprints an invoice already saved under the number typed into TextBox1, then moves TextBox1
    ''' back to a fresh number.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBox1.Enabled = True
        bukaDB()
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If

        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from trsiheader where kodesi = @kodesi"
        sqlCommand.Parameters.Clear()
        sqlCommand.Parameters.AddWithValue("@kodesi", TextBox1.Text)
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            ' The existence check's reader is closed first, because cetak_struk runs its own query
            ' on the same connection.
            sqlReader.Close()
            cetak_struk()
            TextBox1.Enabled = False
            ' cetak_struk closed the connection, but kodeotomatis reopens it with bukaDB before
            ' querying.
            kodeotomatis()


        Else

            MsgBox("Kode Penjualan Tidak Tersedia!", vbInformation, "Konfirmasi")

        End If
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim msg As String

        ' Closing the form only happens on Yes; nothing is saved or reset here.
        msg = MsgBox("Yakin Ingin Keluar Dari Kasir?", vbYesNo, "Exit")

        If msg = vbYes Then
            Me.Close()
        Else

        End If

    End Sub
    ''' <summary>
    ''' Saves the sale shown in FKASIR2 under the number in TextBox1. The header goes first, then the
    ''' detail lines, then the sales order is marked FINISH, then the receipt prints and both
    ''' screens are reset. A number already in trsiheader is never written over; the cashier is
    ''' offered a new one instead.
    ''' </summary>
    Public Sub SIMPAN()

        ' An empty customer box saves the sale under customer C001.
        If txtkdpelanggan.Text = "" Then
            lblkodepelanggan.Text = "C001"
        End If
        ' This runs before the header insert, which reads FKASIR2.kodeakunppn and
        ' FKASIR2.kodeakunbiaya.
        My.MyProject.Forms.FKASIR2.isiakunheader()
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        ' The number is checked first; the insert path below only runs when no header with this
        ' kodesi exists.
        sqlCommand = New MySqlCommand("Select * from trsiheader where kodesi = @kodesi", sqlConnection)
        sqlCommand.Parameters.AddWithValue("@kodesi", TextBox1.Text)
        sqlReader = sqlCommand.ExecuteReader
        sqlReader.Read()
        If sqlReader.HasRows = False Then
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            Try
                ' The sales code is fixed at SLS001 and all dates come from the local clock. The
                ' due date keeps only the day. The total account is the kodeakun of the row
                ' selected in LookUpEdit1.
                sqlCommand = New MySqlCommand("insert into trsiheader(kodesi, tanggalcreated, kodepelanggan, kodesales, status, biaya, tanggaledit, tanggalfaktur, tanggaljatuhtempo, kodeakunpajak, kodeakunbiaya, kodeakuntotal) values(@kodesi, @tanggalcreated, @kodepelanggan,'SLS001', @status, @biaya, @tanggaledit, @tanggalfaktur, @tanggaljatuhtempo, @kodeakunpajak, @kodeakunbiaya, @kodeakuntotal)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodesi", TextBox1.Text)
                sqlCommand.Parameters.AddWithValue("@tanggalcreated", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@kodepelanggan", lblkodepelanggan.Text)
                sqlCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
                sqlCommand.Parameters.AddWithValue("@biaya", CDec(TXTBIAYA.Text))
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@tanggalfaktur", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                sqlCommand.Parameters.AddWithValue("@tanggaljatuhtempo", Format(Now, "yyyy-MM-dd"))
                sqlCommand.Parameters.AddWithValue("@kodeakunpajak", My.MyProject.Forms.FKASIR2.kodeakunppn)
                sqlCommand.Parameters.AddWithValue("@kodeakunbiaya", My.MyProject.Forms.FKASIR2.kodeakunbiaya)
                sqlCommand.Parameters.AddWithValue("@kodeakuntotal", LookUpEdit1.GetColumnValue("kodeakun").ToString)
                ' Each statement runs through ExecuteReader, and the returned reader must be
                ' closed before the connection accepts the next command. If a step fails, its
                ' error is shown in a message box. A failed header ends the save here; after any
                ' other failed step the method continues with the next step.
                sqlReader = sqlCommand.ExecuteReader
                ' Reading the reader of an INSERT returns no rows; it only completes the statement
                ' before the reader is closed.
                sqlReader.Read()
            Catch ex As Exception
                MsgBox(ex.ToString)
                If Not sqlReader Is Nothing Then
                    If Not sqlReader.IsClosed Then
                        sqlReader.Close()
                    End If
                End If
                ' The header failed, so no lines are written, the sales order is left open and
                ' nothing is printed.
                Exit Sub
            End Try
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            ' A clinic visit picked in the cashier's Konsultasi lookup is billed by this invoice.
            If Convert.ToString(My.MyProject.Forms.FKASIR2.lookupkonsultasi.EditValue) <> "" Then
                ' The visit and patient come from the selected Konsultasi lookup row and are
                ' stored on the header that was just inserted.
                Using cmdKunjungan As New MySqlCommand("update trsiheader set idpendaftaran = @idpendaftaran, kodepasien = @kodepasien where kodesi = @kodesi", sqlConnection)
                    cmdKunjungan.Parameters.AddWithValue("@idpendaftaran", My.MyProject.Forms.FKASIR2.lookupkonsultasi.EditValue)
                    cmdKunjungan.Parameters.AddWithValue("@kodepasien", My.MyProject.Forms.FKASIR2.lookupkonsultasi.GetColumnValue("kodepasien"))
                    cmdKunjungan.Parameters.AddWithValue("@kodesi", TextBox1.Text)
                    cmdKunjungan.ExecuteNonQuery()
                End Using
            End If
            Try
                ' Any detail rows already stored under this number are cleared, so the loop below
                ' writes the lines from FKASIR2 exactly once.
                sqlCommand = New MySqlCommand("delete from trsidetail where kodesi = @kodesi", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodesi", TextBox1.Text)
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
            ' hpp and konversi are declared outside the loop. A row whose item is not in msbarang
            ' therefore reuses the previous row's values, or 0 on the first row.
            Dim hpp, konversi As Decimal
            For z As Integer = 0 To My.MyProject.Forms.FKASIR2.GridView1.RowCount - 1
                ' The line id joins the item code, the invoice number, a dash and the row index.
                ' For example, item A1 on row 0 of invoice N gives A1N-0, so the same item on two
                ' rows still gets distinct ids.
                id = My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(z)("kodebarang") & TextBox1.Text & "-" & z

                If Not sqlReader Is Nothing Then
                    If Not sqlReader.IsClosed Then
                        sqlReader.Close()
                    End If
                End If
                ' The connection is reopened for each row before the item's hpp is read.
                bukaDB()
                sqlCommand.Connection = sqlConnection
                sqlCommand.CommandType = CommandType.Text
                sqlCommand.CommandText = "select hpp from msbarang where kodebarang = @kodebarang"
                sqlCommand.Parameters.Clear()
                sqlCommand.Parameters.AddWithValue("@kodebarang", My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(z)("kodebarang"))
                sqlReader = sqlCommand.ExecuteReader
                If sqlReader.HasRows Then
                    While sqlReader.Read
                        hpp = sqlReader("hpp")
                        ' konversi is always 1 for an item that is found, and its hpp is stored as
                        ' hbkonversi.
                        konversi = 1
                    End While
                    If Not sqlReader Is Nothing Then
                        If Not sqlReader.IsClosed Then
                            sqlReader.Close()
                        End If
                    End If
                End If

                If Not sqlReader Is Nothing Then
                    If Not sqlReader.IsClosed Then
                        sqlReader.Close()
                    End If
                End If
                Try
                    ' Every line is stored against the fixed location GDNG03. The discount account
                    ' is the one FKASIR2 holds for the whole sale.
                    sqlCommand = New MySqlCommand("insert into trsidetail(kodesi, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodeakunpotongan, kodelokasi, id, ppn) values(@kodesi, @kodebarang, @qty, @satuan, @hargasatuan, @diskon1, @diskon2, @diskon3, @potongan, @hargatotal, @pajakdetail, @kodeakunpenjualan, @kodeakunhpp, @kodeakunpersediaan, @konversi, @hbkonversi, @kodeakunpotongan, 'GDNG03', @id, @ppn)", sqlConnection)
                    ' Each value comes from the named column of the cashier's cart row (FKASIR2's
                    ' grid): item code, quantity, unit, unit price, the three discounts, potongan,
                    ' line total, ppn, pajakdetail, and the sales, cost and inventory accounts.
                    With My.MyProject.Forms.FKASIR2.GridView1.GetDataRow(z)
                        sqlCommand.Parameters.AddWithValue("@kodesi", TextBox1.Text)
                        sqlCommand.Parameters.AddWithValue("@kodebarang", .Item("kodebarang"))
                        sqlCommand.Parameters.AddWithValue("@qty", CDec(.Item("qty")))
                        sqlCommand.Parameters.AddWithValue("@satuan", .Item("satuan"))
                        sqlCommand.Parameters.AddWithValue("@hargasatuan", CDec(.Item("hargasatuan")))
                        sqlCommand.Parameters.AddWithValue("@diskon1", CDec(.Item("diskon1")))
                        sqlCommand.Parameters.AddWithValue("@diskon2", CDec(.Item("diskon2")))
                        sqlCommand.Parameters.AddWithValue("@diskon3", CDec(.Item("diskon3")))
                        sqlCommand.Parameters.AddWithValue("@potongan", CDec(.Item("potongan")))
                        sqlCommand.Parameters.AddWithValue("@hargatotal", CDec(.Item("TotalHarga")))
                        sqlCommand.Parameters.AddWithValue("@pajakdetail", CDec(.Item("pajakdetail")))
                        sqlCommand.Parameters.AddWithValue("@kodeakunpenjualan", .Item("kodeakunpenjualan"))
                        sqlCommand.Parameters.AddWithValue("@kodeakunhpp", .Item("KodeAkunHPP"))
                        sqlCommand.Parameters.AddWithValue("@kodeakunpersediaan", .Item("kodeakunpersediaan"))
                        sqlCommand.Parameters.AddWithValue("@konversi", konversi)
                        sqlCommand.Parameters.AddWithValue("@hbkonversi", hpp)
                        sqlCommand.Parameters.AddWithValue("@kodeakunpotongan", My.MyProject.Forms.FKASIR2.kodeakunpotongan)
                        sqlCommand.Parameters.AddWithValue("@id", id)
                        ' ppn is passed as it is stored in the row, without the CDec conversion
                        ' used for the other amounts.
                        sqlCommand.Parameters.AddWithValue("@ppn", .Item("ppn"))
                    End With
                    sqlReader = sqlCommand.ExecuteReader
                    sqlReader.Read()
                Catch ex As Exception
                    ' A failed line is reported and skipped, and the loop goes on with the next
                    ' cart row.
                    MsgBox(ex.ToString)
                End Try
                If Not sqlReader Is Nothing Then
                    If Not sqlReader.IsClosed Then
                        sqlReader.Close()
                    End If
                End If
            Next
            If Not sqlReader Is Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            Try
                ' This closes sales order FKASIR2.kodeso and links it to this invoice number.
                sqlCommand = New MySqlCommand("update trsoheader set status = 'FINISH', kodesi = @kodesi where kodeso = @kodeso", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodesi", TextBox1.Text)
                sqlCommand.Parameters.AddWithValue("@kodeso", My.MyProject.Forms.FKASIR2.kodeso)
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
            ' The first receipt always prints; CheckBox1 adds a second copy.
            cetak_struk()
            If CheckBox1.Checked = True Then
                cetak_struk()
            End If
            ' The cashier's cart is emptied for the next sale, and this form closes so the next
            ' payment loads the new subtotal and number.
            My.MyProject.Forms.FKASIR2.transaksibaru()
            BERSIH()
            Me.Close()

        Else
            ' The number is already in trsiheader. Answering Yes replaces TextBox1 with a fresh
            ' number, and the cashier has to save again; any other answer saves nothing.
            If MsgBox("Sudah Terdapat Nota Ambil Nomor Baru?", vbYesNo, "Konfirmasi") = vbYes Then
                kodeotomatis()
                If Not sqlReader Is Nothing Then
                    If Not sqlReader.IsClosed Then
                        sqlReader.Close()
                    End If
                End If
            Else
                MsgBox("Mohon Untuk Mengambil Nomor Baru?")
                If Not sqlReader Is Nothing Then
                    If Not sqlReader.IsClosed Then
                        sqlReader.Close()
                    End If
                End If
            End If
        End If
        ' Closes whatever reader the chosen branch last opened.
        If Not sqlReader Is Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the amount-paid box saves and prints, the same as Button2.
    ''' </summary>
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TXTBAYAR.KeyPress
        If e.KeyChar = Chr(13) Then
            SIMPAN()
        End If
    End Sub


End Class
End Namespace
