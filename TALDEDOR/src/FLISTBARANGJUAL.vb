' Lists sale items for the current division and lets the user pick one into a sales or cashier
' form. On load, data_record builds a WHERE clause via filter, reads vwbarangjual2 and fills a
' QtyK of zero or less from stock-movement balances. It then binds the grid, formats it and makes
' it read-only. Double-click or Enter calls pilihan, which copies the focused row into shared
' variables and the form matching transaksi, then closes.
Imports MySql.Data.MySqlClient
Imports System.Linq

Namespace TALDEDOR
Public Class FLISTBARANGJUAL
    Dim dttable As DataTable
    Dim aktif As String
    ''' <summary>
    ''' Stores the WHERE clause in aktif for data_record. The division always comes from
    ''' Form1.DIVISI.Caption, and only cek2 = "1" also limits rows to Aktif items.
    ''' </summary>
    Sub filter()
        If cek2 = "1" Then
            aktif = "where Aktif = 'Aktif' and kodedivisi = '" + Form1.DIVISI.Caption + "'"
        Else
            aktif = "where kodedivisi = '" + Form1.DIVISI.Caption + "'"
        End If
    End Sub

    ''' <summary>
    ''' Turns editing off on every column that exists when called. It runs after the Try block, so
    ''' it also runs when loading failed.
    ''' </summary>
    Sub Read_only()
        With GridView1
            Dim jumlah As Integer = .Columns.Count - 1

            For i As Integer = 0 To jumlah
                .Columns.Item(i).OptionsColumn.AllowEdit = False   '*** Read Only ***
            Next

        End With
    End Sub

    Sub data_record()
        filter()
        Try
            bukaDB()
            Dim da As New MySqlDataAdapter("select * from vwbarangjual2 " + aktif, konek)
            Dim dt As New DataTable
            da.Fill(dt)

            ' Finds QtyK case-insensitively so later row(qtyColName) uses the exact column name;
            ' an empty name skips the balance patch.
            Dim qtyColName As String = ""
            For Each col As DataColumn In dt.Columns
                If col.ColumnName.Equals("QtyK", StringComparison.OrdinalIgnoreCase) Then
                    qtyColName = col.ColumnName
                    Exit For
                End If
            Next

            If dt.Columns.Contains("KodeBarang") AndAlso Not String.IsNullOrWhiteSpace(qtyColName) Then
                Dim saldoQtyKMap As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)

                ' The balance per item is the total of qty_in minus qty_out, with nulls as 0.
                ' Example: rows (10 in, 3 out) and (5 in, null out) give 12.
                Using cmd As New MySqlCommand("SELECT kodebarang, SUM(COALESCE(qty_in,0)-COALESCE(qty_out,0)) AS qty_saldo FROM trstock_movement GROUP BY kodebarang", sqlConnection)
                    Using dr As MySqlDataReader = cmd.ExecuteReader()
                        While dr.Read
                            Dim kodeBarang As String = Convert.ToString(dr("kodebarang"))
                            Dim saldoQty As Decimal = 0D
                            If dr("qty_saldo") IsNot DBNull.Value Then
                                saldoQty = Convert.ToDecimal(dr("qty_saldo"))
                            End If
                            If Not String.IsNullOrWhiteSpace(kodeBarang) Then
                                ' The map ignores case, so codes differing only by case share one
                                ' entry and the later row wins.
                                saldoQtyKMap(kodeBarang) = saldoQty
                            End If
                        End While
                    End Using
                End Using

                For Each row As DataRow In dt.Rows
                    Dim kodeBarang As String = Convert.ToString(row("KodeBarang"))
                    If String.IsNullOrWhiteSpace(kodeBarang) Then Continue For

                    Dim currentQtyK As Decimal = 0D
                    ' A null or unparseable QtyK becomes 0 and is then treated like an empty stock
                    ' figure.
                    Decimal.TryParse(Convert.ToString(row(qtyColName)), currentQtyK)
                    ' Only non-positive quantities with a known balance change. Example: QtyK 0
                    ' with balance 12 shows 12, while QtyK 4 stays 4.
                    If currentQtyK <= 0D AndAlso saldoQtyKMap.ContainsKey(kodeBarang) Then
                        row(qtyColName) = saldoQtyKMap(kodeBarang)
                    End If
                Next
            End If

            GridControl1.DataSource = dt

            ' Fixed indexes depend on the view's column order: 2 is the name shown to editors, 5
            ' the quantity and 7 the price.
            GridView1.Columns(2).Width = 300

            ' HARGA
            GridView1.Columns(7).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns(7).DisplayFormat.FormatString = "N2"

            'QTY
            GridView1.Columns(5).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns(5).DisplayFormat.FormatString = "N2"


        Catch ex As Exception
            ' On any error only the message is shown; the grid keeps whatever it had.
            MsgBox(ex.Message)
        End Try

        Read_only()
    End Sub

    Private Sub FLISTBARANGBELI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub
    ''' <summary>
    ''' Reads the focused row by position: 0 code, 2 name, 6 unit, 7 price, 11 PPN. The form closes
    ''' for any transaksi value, even one matching no branch.
    ''' </summary>
    Sub pilihan()
        If GridView1.GetFocusedDataRow Is Nothing Then Exit Sub
        If transaksi = "SO" Then
            kodebarang = GridView1.GetFocusedDataRow.Item(0)
            PPN = GridView1.GetFocusedDataRow.Item(11)
            ' The name (set anew) fills the editor's units, price history and accounts (its txtnmbarang_TextChanged).
            If (My.MyProject.Forms.FEDITORDERPENJUALAN.Visible) Then
                My.MyProject.Forms.FEDITORDERPENJUALAN.txtnmbarang.Text = ""
                My.MyProject.Forms.FEDITORDERPENJUALAN.txtnmbarang.Text = GridView1.GetFocusedDataRow.Item(2)
                My.MyProject.Forms.FEDITORDERPENJUALAN.txtqty.Focus()
            End If
        ElseIf transaksi = "SI" Then
            kodebarang = GridView1.GetFocusedDataRow.Item(0).ToString
            PPN = GridView1.GetFocusedDataRow.Item(11)
            If (My.MyProject.Forms.FEDITPENJUALAN.Visible) Then
                My.MyProject.Forms.FEDITPENJUALAN.txtnmbarang.Text = ""
                My.MyProject.Forms.FEDITPENJUALAN.txtnmbarang.Text = GridView1.GetFocusedDataRow.Item(2)
                My.MyProject.Forms.FEDITPENJUALAN.txtqty.Focus()
            End If
        ElseIf transaksi = "KASIR" Then
            ' Unlike SO and SI, the cashier form is filled without checking that it is visible.
            kodebarang = GridView1.GetFocusedDataRow.Item(0)

            My.MyProject.Forms.FKASIR2.lblnamabarang.Text = GridView1.GetFocusedDataRow.Item(2)
            My.MyProject.Forms.FKASIR2.txtnamabarang.Text = GridView1.GetFocusedDataRow.Item(2)
            My.MyProject.Forms.FKASIR2.cbosatuan.Text = GridView1.GetFocusedDataRow.Item(6)
            My.MyProject.Forms.FKASIR2.txtharga.Text = GridView1.GetFocusedDataRow.Item(7)
            PPN = GridView1.GetFocusedDataRow.Item(11)
        End If

        Me.Close()
    End Sub
    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        pilihan()
    End Sub

    Private Sub GridControl1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GridControl1.KeyPress
        If e.KeyChar = ChrW(13) Then  'Enter
            pilihan()
        End If
    End Sub

    Private Sub FLISTBARANGJUAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub
End Class
End Namespace
