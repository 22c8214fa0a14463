' Lets the user record, per batch, the quantities of one purchased item on the purchase being
' edited in FEDITPEMBELIAN, then saves them to msbarangbatchnumber. Load fills the item lookup and
' builds the in-memory table dt that backs GridControl1. Choosing an item fills its units, and
' Enter in the quantity box looks up the unit's conversion into konversibatch before appending a
' row. Saving replaces all stored batches for that purchase code and item, then pushes the Qty
' total back to the purchase form and calls its refresh methods.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Public Class FEDITBATCHNUMBERBELI
    ''' <summary>
    ''' Created with six untyped columns in the Load handler, so every method that fills or appends
    ''' to it needs Load to have run first.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' Set by isikonversi and copied into each new row's Konversi column.
    ''' </summary>
    Dim konversibatch As Decimal
    Sub isibatchnumberedit()
        Try
            bukaDB()
            ' Uses konek rather than sqlConnection and fills the shared dt, so stored batches are
            ' appended to any rows already entered.
            Dim da As New MySqlDataAdapter("select a.batchnumber, a.tanggalproduksi, a.tanggalexpired, a.qty, a.satuan, a.konversi from msbarangbatchnumber a where a.kodetransaksi = @kodetransaksi and a.kodebarang = @kodebarang order by a.id", konek)
            da.SelectCommand.Parameters.AddWithValue("@kodetransaksi", My.MyProject.Forms.FEDITPEMBELIAN.txtkodepo.Text)
            da.SelectCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
            da.Fill(dt)

            GridControl1.DataSource = dt

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub isilpbarang()
        Dim dt As New DataTable
        Try
            bukaDB()
            ds = New DataSet
            ' Only items flagged for batch tracking are offered, with the selling price formatted
            ' to two decimals by MySQL.
            tabel = "select kodebarang, barcode, namabarang, satuan, format(hj, 'N2') as HJ from msbarang where batchnumber = 'Y'"
            Using da As New MySqlDataAdapter(tabel, sqlConnection)
                da.Fill(dt)
            End Using
            With lpbarang
                .Properties.DataSource = Nothing
                .Properties.DataSource = dt
                ' Column 0 (kodebarang) is the value sent as @kodebarang elsewhere, column 2
                ' (namabarang) is shown, and typing searches column 1 (barcode).
                .Properties.ValueMember = dt.Columns(0).ColumnName
                .Properties.DisplayMember = dt.Columns(2).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
    End Sub
    Sub isicbosatuan()
        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            ' Lists only units not marked deleted (dlt = '0') for the chosen item.
            sqlCommand.CommandText = "select satuan from msbarangkonversi where kodebarang = @kodebarang and dlt = '0'"
            sqlCommand.Parameters.Clear()
            sqlCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
            sqlReader = sqlCommand.ExecuteReader()
            cbosatuan.Items.Clear()
            If sqlReader.HasRows Then
                While sqlReader.Read()
                    cbosatuan.Items.Add(sqlReader("satuan"))
                End While
            End If

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        ' Runs even after an error, so whatever units were added before the failure can still be
        ' preselected.
        If cbosatuan.Items.Count > 0 Then
            cbosatuan.SelectedIndex = 0
        End If
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ' After closing, the grid's Qty sum is written to the purchase form.
        If MsgBox("Yakin Keluar Dari Input Batch Number?", vbYesNo + vbQuestion, "Exit") = MsgBoxResult.Yes Then
            Me.Close()
            My.MyProject.Forms.FEDITPEMBELIAN.txtqty.Text = CDec(GridView1.Columns("Qty").Summary(0).SummaryValue)
        End If
    End Sub

    Private Sub FEDITBATCHNUMBERBELI_Load(sender As Object, e As EventArgs) Handles Me.Load
        isilpbarang()
        txtbatchnumber.Focus()

        dt = New DataTable
        dt.Columns.Add("BatchNumber")
        dt.Columns.Add("TanggalProduksi")
        dt.Columns.Add("TanggalExpired")
        dt.Columns.Add("Qty")
        dt.Columns.Add("Satuan")
        dt.Columns.Add("Konversi")
        GridControl1.ForceInitialize()
    End Sub

    Private Sub lpbarang_TextChanged(sender As Object, e As EventArgs) Handles lpbarang.TextChanged
        ' Runs on every text change of the lookup, so the unit list always follows the current
        ' item.
        isicbosatuan()
    End Sub

    Private Sub txtqty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtqty.KeyPress
        If e.KeyChar = Chr(13) Then
            If txtbatchnumber.Text = "" Then
                MsgBox("Batch Number Kosong!", vbInformation)
                txtbatchnumber.Focus()
                Exit Sub
            End If

            ' Must run before the row is built, because the row takes konversibatch as it stands
            ' after this lookup.
            isikonversi()

            Dim dr As DataRow = dt.NewRow
            dr(0) = txtbatchnumber.Text
            ' Dates go into the grid as yyyy-MM-dd text; the save handler turns them back into
            ' DateTime with Convert.ToDateTime.
            dr(1) = Format(dttanggalproduksi.Value, "yyyy-MM-dd")
            dr(2) = Format(dttanggalexp.Value, "yyyy-MM-dd")
            dr(3) = txtqty.Text
            dr(4) = cbosatuan.Text
            dr(5) = konversibatch
            dt.Rows.Add(dr)

            GridControl1.DataSource = dt

            ' Clears the inputs for the next batch; the quantity ends at 0 because of the last
            ' assignment.
            txtqty.Text = 1
            txtbatchnumber.Text = ""
            dttanggalexp.Value = Now
            dttanggalproduksi.Value = Now
            txtqty.Text = 0
        End If
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' An empty grid is refused, so the delete below never runs without rows to put back.
        If GridView1.RowCount = 0 Then
            MsgBox("Gridview dalam keadaan kosong!", vbInformation)
            Exit Sub
        End If
        Try
            bukaDB()
            ' Removes every stored batch for this purchase code and item first, so the inserts
            ' below replace the set instead of adding to it. If the delete fails the handler
            ' leaves before inserting anything.
            sqlCommand = New MySqlCommand("delete from msbarangbatchnumber where kodetransaksi = @kodetransaksi and kodebarang = @kodebarang", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@kodetransaksi", My.MyProject.Forms.FEDITPEMBELIAN.txtkodepo.Text)
            sqlCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
            sqlReader = sqlCommand.ExecuteReader
            sqlReader.Read()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        Dim gagal As Boolean = False
        ' Each row opens and closes its own connection. A failed row shows its error and sets
        ' gagal, but the remaining rows are still tried.
        For i = 0 To GridView1.RowCount - 1
            Try
                bukaDB()
                sqlCommand = New MySqlCommand("insert into msbarangbatchnumber (kodetransaksi, kodebarang, batchnumber, tanggalproduksi, tanggalexpired, qty, satuan, konversi, aktif, tanggalcreated, tanggaledit) values
                                               (@kodetransaksi, @kodebarang, @batchnumber, @tanggalproduksi, @tanggalexpired, @qty, @satuan, @konversi, @aktif, @tanggalcreated, @tanggaledit)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodetransaksi", My.MyProject.Forms.FEDITPEMBELIAN.txtkodepo.Text)
                sqlCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
                sqlCommand.Parameters.AddWithValue("@batchnumber", GridView1.GetRowCellValue(i, "BatchNumber"))
                sqlCommand.Parameters.AddWithValue("@tanggalproduksi", Convert.ToDateTime(GridView1.GetRowCellValue(i, "TanggalProduksi")))
                sqlCommand.Parameters.AddWithValue("@tanggalexpired", Convert.ToDateTime(GridView1.GetRowCellValue(i, "TanggalExpired")))
                sqlCommand.Parameters.AddWithValue("@qty", CDbl(GridView1.GetRowCellValue(i, "Qty")))
                sqlCommand.Parameters.AddWithValue("@satuan", GridView1.GetRowCellValue(i, "Satuan"))
                sqlCommand.Parameters.AddWithValue("@konversi", GridView1.GetRowCellValue(i, "Konversi"))
                sqlCommand.Parameters.AddWithValue("@aktif", "1")
                sqlCommand.Parameters.AddWithValue("@tanggalcreated", Now)
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Now)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()

                TutupDB()
            Catch ex As Exception
                TutupDB()
                MsgBox(ex.ToString)
                gagal = True
            End Try
        Next
        ' After any failed insert the purchase form is left as it was and this form stays open.
        If gagal Then
            Exit Sub
        End If
        With My.MyProject.Forms.FEDITPEMBELIAN
            ' Writes the grid's Qty total to the purchase form before its refresh methods run.
            .txtqty.Text = CDec(GridView1.Columns("Qty").Summary(0).SummaryValue)
            .isibatchnumberedit()
            .isitabel()
            .bersihdetail()
            .lblitem.Text = My.MyProject.Forms.FEDITPEMBELIAN.ListView1.Items.Count
            .hitungsub()
        End With
        Me.Close()
    End Sub

    Sub isikonversi()
        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            ' Looks up the conversion factor for the chosen item and unit. If several rows match,
            ' the last one read wins. If none match, konversibatch keeps its previous value.
            sqlCommand.CommandText = "select konversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan"
            sqlCommand.Parameters.Clear()
            sqlCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
            sqlCommand.Parameters.AddWithValue("@satuan", cbosatuan.Text)
            sqlReader = sqlCommand.ExecuteReader
            If sqlReader.HasRows Then
                While sqlReader.Read
                    konversibatch = sqlReader("konversi").ToString
                End While
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
