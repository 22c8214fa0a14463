' Shows the stock documents of the item code typed in TextEdit1 and labels the average cost of its
' incoming lines. The grid and label are reloaded whenever the code changes. SIMPAN writes TXTHPP
' into msbarang and then reloads any open FSTOCKGUDANG.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' CEK HPP of FSTOCKGUDANG: the stock documents of one item (vw_hitung_hpp) with the average cost of
''' what came in, beside the HPP the stock screen shows (TXTHPP); SIMPAN writes TXTHPP as the item's HPP.
''' </summary>
Public Class FADJUSTHPP

    Sub data_record()
        Dim dt As DataTable = IsiGrid(GridControl1, GridView1,
                "select tanggalfaktur, KodeTransaksi, Keterangan, kodelokasi, Qty, hargasatuan, total from vw_hitung_hpp " &
                "where kodebarang = @kodebarang order by tanggalfaktur, KodeTransaksi", "@kodebarang", TextEdit1.Text)
        ' The label is reset first, so an item with no incoming quantity shows "-" rather than the
        ' previous item's figure.
        LabelControl4.Text = "HPP RATA-RATA MASUK : -"
        If Not dt.Columns.Contains("Qty") Then Exit Sub
        ' Only rows with Qty > 0 count as incoming. Sum returns DBNull when no row matches, which
        ' the next check catches. Example: 10 units totalling 100,000 plus 5 totalling 60,000
        ' gives 160,000 / 15 = 10,666.67.
        Dim qtyMasuk = dt.Compute("Sum(Qty)", "Qty > 0")
        If Not IsDBNull(qtyMasuk) AndAlso CDec(qtyMasuk) <> 0 Then
            LabelControl4.Text = "HPP RATA-RATA MASUK : " & Format(CDec(dt.Compute("Sum(total)", "Qty > 0")) / CDec(qtyMasuk), "N2")
        End If
    End Sub

    Private Sub TextEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit1.EditValueChanged
        data_record()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' The IsNumeric check keeps CDec below from throwing on text such as "abc".
        If Not IsNumeric(TXTHPP.Text) Then
            MsgBox("HPP Harus Angka", vbInformation, "Perhatian")
            Exit Sub
        End If
        Try
            bukaDB()
            Using cmd As New MySqlCommand("update msbarang set hpp = @hpp where kodebarang = @kodebarang", sqlConnection)
                cmd.Parameters.AddWithValue("@hpp", CDec(TXTHPP.Text))
                cmd.Parameters.AddWithValue("@kodebarang", TextEdit1.Text)
                cmd.ExecuteNonQuery()
            End Using
            MsgBox("HPP Berhasil Disimpan", vbInformation, "Informasi")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            TutupDB()
        End Try
        ' This runs after the Try block, so the stock screen is reloaded even when the update
        ' failed.
        AccessControlHelper.RefreshOpenFormDataRecord(GetType(FSTOCKGUDANG))
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
End Class
End Namespace
