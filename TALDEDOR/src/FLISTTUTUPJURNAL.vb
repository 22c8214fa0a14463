' Closed-period list. Loading sets the month and year editors to the current month and fills the
' grid. Closing and reopening a period both go through Jalankan, which runs one parameterised
' statement on the shared connection and then reloads the grid. A period is reopened by setting
' its dlt to '1', so it leaves the grid while its row stays in mstutupbuku.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The closed periods (mstutupbuku, the table the closed-period checks read). TUTUP JURNAL closes the
''' month chosen in BULAN/TAHUN; HAPUS opens the selected month again.
''' </summary>
Public Class FLISTTUTUPJURNAL

    Sub data_record()
        ' Only rows with dlt '0' are listed, latest year first and then latest month.
        IsiGrid(GridControl1, GridView1, "select bulan, tahun from mstutupbuku where dlt = '0' order by tahun desc, bulan desc")
    End Sub

    Private Sub FLISTTUTUPJURNAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' "MM" gives a two-digit month such as "03", the same form that the insert stores.
        CBOBULAN.EditValue = Format(Now, "MM")
        TXTTAHUN.EditValue = Format(Now, "yyyy")
        data_record()
    End Sub

    Private Sub Jalankan(sql As String, bulan As String, tahun As String)
        ' A MySQL connection allows only one open reader at a time, so a reader left open on the
        ' shared connection would make the command fail.
        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        Try
            bukaDB()
            Using cmd As New MySqlCommand(sql, sqlConnection)
                cmd.Parameters.AddWithValue("@bulan", bulan)
                cmd.Parameters.AddWithValue("@tahun", tahun)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Closes the connection whether or not the statement succeeded, and the grid is
            ' reloaded afterwards.
            TutupDB()
        End Try
        data_record()
    End Sub

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        Dim bulan As Integer, tahun As Integer
        ' The month must parse to 1–12 and the year to 1900–9999 before the Date is built, because
        ' New Date throws on values out of range.
        If Not Integer.TryParse(Convert.ToString(CBOBULAN.EditValue), bulan) OrElse bulan < 1 OrElse bulan > 12 OrElse
           Not Integer.TryParse(Convert.ToString(TXTTAHUN.EditValue), tahun) OrElse tahun < 1900 OrElse tahun > 9999 Then
            MsgBox("Bulan atau tahun tidak valid!", MsgBoxStyle.Exclamation, "Perhatian")
            Exit Sub
        End If
        Dim periode As New Date(tahun, bulan, 1)
        ' A month already closed is reported there and not closed twice.
        If Not EnsureTransaksiPeriodeTerbuka(periode, "Tutup Jurnal") Then Exit Sub
        If MsgBox("Tutup jurnal periode " & Format(periode, "MM-yyyy") & "?", MsgBoxStyle.YesNo, "Perhatian") <> MsgBoxResult.Yes Then Exit Sub
        ' bulan and tahun are formatted from periode, so a month typed as "3" is stored as "03",
        ' matching the value the form sets on load.
        Jalankan("insert into mstutupbuku (bulan, tahun, dlt) values (@bulan, @tahun, '0')", Format(periode, "MM"), Format(periode, "yyyy"))
    End Sub

    Private Sub brhapus_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brhapus.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        If MsgBox("Buka kembali periode " & row("bulan").ToString() & "-" & row("tahun").ToString() & "?", MsgBoxStyle.YesNo, "Perhatian") <> MsgBoxResult.Yes Then Exit Sub
        ' Uses the row's stored text, so the update matches exactly the bulan and tahun that were
        ' inserted.
        Jalankan("update mstutupbuku set dlt = '1' where bulan = @bulan and tahun = @tahun", row("bulan").ToString(), row("tahun").ToString())
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
