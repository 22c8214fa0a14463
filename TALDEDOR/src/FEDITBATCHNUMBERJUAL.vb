' Lets the user record which stock batches a sold item's quantity comes from, then writes them to
' msbarangbatchnumber under the current document. On load, the item lookup is filled with
' batch-tracked items and an in-memory table of text columns is bound to the grid. Picking an item
' loads its units and batches, picking a batch fills the dates and unit, and pressing Enter in the
' quantity box appends a grid row. Saving replaces the stored rows for the document and item with
' the grid rows, stores quantities negated, hands the Qty summary to the calling form and closes.
Imports DevExpress.XtraBars
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Public Class FEDITBATCHNUMBERJUAL
    ''' <summary>
    ''' Grid rows in the form's text columns; created in Load, appended to on Enter in the quantity
    ''' box, and read row by row on save.
    ''' </summary>
    Private dt As DataTable
    ''' <summary>
    ''' Conversion factor of the unit chosen when the last row was added; isikonversi sets it and
    ''' the new row copies it, so it keeps its previous value (0 at first) when no conversion row
    ''' matches.
    ''' </summary>
    Private konversibatch As Decimal
    ''' <summary>
    ''' Quantity of the batch row last picked in LPBATCHNUMBER, set whenever that selection changes.
    ''' </summary>
    Private qtybatch As Decimal
    ''' <summary>The sale that opened this form (FEDITPENJUALAN sets itself); Nothing means the cashier FKASIR2.</summary>
    Public pemanggil As Form

    ''' <summary>The document the batches are stored under: the opening invoice's number, else the cashier's.</summary>
    Private Function kodetransaksi() As String
        If TypeOf pemanggil Is FEDITPENJUALAN Then Return DirectCast(pemanggil, FEDITPENJUALAN).txtkodepo.Text
        Return My.MyProject.Forms.FKASIR2.kodekasir
    End Function

    ''' <summary>
    ''' Loads the rows saved for this document and item into the grid table, negating qty back so a
    ''' stored -5 shows as 5, the reverse of the sign applied on save. It fills dt, so the table
    ''' must already have been created in Load.
    ''' </summary>
    Sub isibatchnumberedit()
        Try
            bukaDB()
            Dim da As New MySqlDataAdapter("select a.batchnumber, a.tanggalproduksi, a.tanggalexpired, -a.qty as qty, a.satuan, a.konversi from msbarangbatchnumber a where a.kodetransaksi = @kodetransaksi and a.kodebarang = @kodebarang order by a.id", konek)
            da.SelectCommand.Parameters.AddWithValue("@kodetransaksi", kodetransaksi())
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
            ' Only items flagged for batch tracking are offered; the lookup stores kodebarang,
            ' shows namabarang and searches on barcode (column 1).
            tabel = "select kodebarang, barcode, namabarang, satuan, format(hj, 'N2') as HJ from msbarang where batchnumber = 'Y'"
            Using da As New MySqlDataAdapter(tabel, sqlConnection)
                da.Fill(dt)
            End Using
            With lpbarang
                .Properties.DataSource = Nothing
                .Properties.DataSource = dt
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

    Sub isibatchnumber()
        Dim dt As New DataTable
        Try
            bukaDB()
            ds = New DataSet
            ' Lists every batch row of the item whatever its document, earliest expiry first, so
            ' setting ItemIndex to 0 preselects the batch that expires soonest; the lookup's value
            ' is the row id and it displays the batch number.
            tabel = "select id, batchnumber, tanggalproduksi, tanggalexpired, qty, satuan from msbarangbatchnumber where kodebarang = @kodebarang order by tanggalexpired asc"
            Using da As New MySqlDataAdapter(tabel, sqlConnection)
                da.SelectCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue.ToString)
                da.Fill(dt)
            End Using
            With LPBATCHNUMBER
                .Properties.DataSource = Nothing
                .Properties.DataSource = dt
                .Properties.ValueMember = dt.Columns(0).ColumnName
                .Properties.DisplayMember = dt.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
                .Properties.BestFit()
                .ItemIndex = 0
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
            ' Only units not flagged as deleted are offered.
            sqlCommand.CommandText = "select satuan from msbarangkonversi where kodebarang = @kodebarang and dlt = '0'"
            sqlCommand.Parameters.Clear()
            sqlCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
            sqlReader = sqlCommand.ExecuteReader
            cbosatuan.Items.Clear()
            If sqlReader.HasRows Then
                While sqlReader.Read()
                    cbosatuan.Items.Add(sqlReader.Item("satuan"))
                End While
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        ' The first unit is selected only when the list has one; an empty list leaves no unit
        ' selected.
        If cbosatuan.Items.Count > 0 Then cbosatuan.SelectedIndex = 0
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' An empty grid stops here before anything is deleted, so the stored batches stay as they
        ' are.
        If GridView1.RowCount = 0 Then
            MsgBox("Gridview dalam keadaan kosong!", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            bukaDB()
            ' Saving is a full replace: all rows for this document and item are deleted first,
            ' then each grid row is inserted, so a row no longer in the grid is gone from the
            ' table.
            sqlCommand = New MySqlCommand("delete from msbarangbatchnumber where kodetransaksi = @kodetransaksi and kodebarang = @kodebarang", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@kodetransaksi", kodetransaksi())
            sqlCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
            sqlReader = sqlCommand.ExecuteReader
            sqlReader.Read()
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        ' Each row is inserted in its own Try; a failure shows its message and the loop goes on
        ' with the next row, while the rows already written stay.
        For b = 0 To GridView1.RowCount - 1
            Try
                bukaDB()
                sqlCommand = New MySqlCommand("insert into msbarangbatchnumber (kodetransaksi, kodebarang, batchnumber, tanggalproduksi, tanggalexpired, qty, satuan, konversi, aktif, tanggalcreated, tanggaledit) values
                                               (@kodetransaksi, @kodebarang, @batchnumber, @tanggalproduksi, @tanggalexpired, @qty, @satuan, @konversi, @aktif, @tanggalcreated, @tanggaledit)", sqlConnection)
                sqlCommand.Parameters.AddWithValue("@kodetransaksi", kodetransaksi())
                sqlCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
                sqlCommand.Parameters.AddWithValue("@batchnumber", GridView1.GetRowCellValue(b, "BatchNumber"))
                ' The dates are read back in the dd-MM-yyyy they were written in, whatever the culture.
                sqlCommand.Parameters.AddWithValue("@tanggalproduksi", Date.ParseExact(GridView1.GetRowCellValue(b, "TanggalProduksi"), "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture))
                sqlCommand.Parameters.AddWithValue("@tanggalexpired", Date.ParseExact(GridView1.GetRowCellValue(b, "TanggalExpired"), "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture))
                ' Stored negated: a grid quantity of 5 is written as -5.
                sqlCommand.Parameters.AddWithValue("@qty", -CDbl(GridView1.GetRowCellValue(b, "Qty")))
                sqlCommand.Parameters.AddWithValue("@satuan", GridView1.GetRowCellValue(b, "Satuan"))
                sqlCommand.Parameters.AddWithValue("@konversi", GridView1.GetRowCellValue(b, "Konversi"))
                sqlCommand.Parameters.AddWithValue("@aktif", "1")
                sqlCommand.Parameters.AddWithValue("@tanggalcreated", Now)
                sqlCommand.Parameters.AddWithValue("@tanggaledit", Now)
                sqlReader = sqlCommand.ExecuteReader
                sqlReader.Read()
                TutupDB()
            Catch ex As Exception
                TutupDB()
                MsgBox(ex.ToString)
            End Try
        Next
        ' The caller is updated and the form closed even when a database step above failed.
        If TypeOf pemanggil Is FEDITPENJUALAN Then
            ' The invoice takes the summed quantity and goes on with the line's price.
            DirectCast(pemanggil, FEDITPENJUALAN).txtqty.Text = CDec(GridView1.Columns("Qty").Summary(0).SummaryValue)
            DirectCast(pemanggil, FEDITPENJUALAN).txtharga.Focus()
        Else
        ' Without an invoice form as caller, the cashier form gets the quantity and its isitabel
        ' is called.
        With My.MyProject.Forms.FKASIR2
            .txtqty.Text = CDec(GridView1.Columns("Qty").Summary(0).SummaryValue)
            .isitabel()
        End With
        End If
        Me.Close()
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        If MsgBox("Yakin Keluar Dari Input Batch Number?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit") = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub FEDITBATCHNUMBERJUAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' isilpbarang runs first so the lookup holds its items before EditValue is set at the end;
        ' that assignment raises lpbarang_EditValueChanged, which loads the units and batches for
        ' the item.
        isilpbarang()
        LPBATCHNUMBER.Focus()
        ' Columns added by name only hold strings, so dates and quantity are kept as text. Saving
        ' reads the dates back as dd-MM-yyyy.
        dt = New DataTable
        dt.Columns.Add("BatchNumber")
        dt.Columns.Add("TanggalProduksi")
        dt.Columns.Add("TanggalExpired")
        dt.Columns.Add("Qty")
        dt.Columns.Add("Satuan")
        dt.Columns.Add("Konversi")
        GridControl1.ForceInitialize()
        ' The item being sold.
        If kodebarang <> "" Then lpbarang.EditValue = kodebarang
    End Sub

    ''' <summary>
    ''' Every item change reloads both the unit list and the batch lookup for the new kodebarang.
    ''' </summary>
    Private Sub lpbarang_EditValueChanged(sender As Object, e As EventArgs) Handles lpbarang.EditValueChanged
        isicbosatuan()
        isibatchnumber()
    End Sub

    Private Sub txtqty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtqty.KeyPress
        ' Only Enter (character 13) adds the current entry as a grid row; other keys pass through.
        If e.KeyChar = Chr(13) Then
            If LPBATCHNUMBER.Text = "" Then
                MsgBox("Batch Number Kosong!", MsgBoxStyle.Information)
                LPBATCHNUMBER.Focus()
                Exit Sub
            Else
                ' The conversion is looked up for the unit shown now, before the new row copies
                ' konversibatch.
                isikonversi()
                Dim row As DataRow = dt.NewRow()
                ' The batch number text is taken from the lookup's batchnumber column, not from
                ' its id value.
                row(0) = LPBATCHNUMBER.GetColumnValue("batchnumber")
                row(1) = Format(dttanggalproduksi.Value, "dd-MM-yyy")
                row(2) = Format(dttanggalexp.Value, "dd-MM-yyyy")
                row(3) = txtqty.Text
                row(4) = cbosatuan.Text
                row(5) = konversibatch
                dt.Rows.Add(row)
                GridControl1.DataSource = dt

                ' The entry fields are reset for the next batch, with both dates set back to the
                ' current date.
                txtqty.Text = 1
                LPBATCHNUMBER.Text = ""
                dttanggalexp.Value = Now
                dttanggalproduksi.Value = Now
                txtqty.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads konversi for the item and the unit in cbosatuan; if several rows match, the last one
    ''' read wins, and if none match, konversibatch is left unchanged.
    ''' </summary>
    Sub isikonversi()
        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText = "select konversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan"
            sqlCommand.Parameters.Clear()
            sqlCommand.Parameters.AddWithValue("@kodebarang", lpbarang.EditValue)
            sqlCommand.Parameters.AddWithValue("@satuan", cbosatuan.Text)
            sqlReader = sqlCommand.ExecuteReader
            If sqlReader.HasRows Then
                While sqlReader.Read()
                    konversibatch = CDec(sqlReader.Item("konversi").ToString)
                End While
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub LPBATCHNUMBER_EditValueChanged(sender As Object, e As EventArgs) Handles LPBATCHNUMBER.EditValueChanged
        ' Cleared after a line is added (no batch chosen): nothing to show.
        If LPBATCHNUMBER.EditValue Is Nothing Then Exit Sub
        ' The picked batch's dates, quantity and unit are copied into the entry fields, so a row
        ' added next uses the batch's own unit unless the user changes it.
        dttanggalproduksi.Value = CDate(LPBATCHNUMBER.GetColumnValue("tanggalproduksi").ToString)
        dttanggalexp.Value = CDate(LPBATCHNUMBER.GetColumnValue("tanggalexpired").ToString)
        qtybatch = CDec(LPBATCHNUMBER.GetColumnValue("qty").ToString)
        cbosatuan.Text = LPBATCHNUMBER.GetColumnValue("satuan").ToString
    End Sub
End Class
End Namespace
