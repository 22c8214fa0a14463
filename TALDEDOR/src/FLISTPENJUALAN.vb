' Supplies MySqlCommand for the delete. The list joins the view vwsiheader to trsiheader for biaya
' and left-joins mssales for the salesman name, newest code first. EDIT puts the customer code
' into lookupsupplier and the salesman's name into lookupsales, sets the dates and cost, and calls
' data_record last.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The sales invoices (vwsiheader). TAMBAH and EDIT open the invoice editor FEDITPENJUALAN; HAPUS takes the passkey
''' (Koneksi.ambilpasswordEdit) and marks the invoice and its lines deleted.
''' </summary>
Public Class FLISTPENJUALAN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select v.kodesi, v.tanggalfaktur, v.kodepelanggan, v.namapelanggan, v.tanggaljatuhtempo, v.status, h.biaya, v.total, s.namasales from vwsiheader v join trsiheader h on h.kodesi = v.kodesi left join mssales s on s.kodesales = v.kodesales order by v.kodesi desc")
    End Sub

    Private Sub FLISTPENJUALAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        With My.MyProject.Forms.FEDITPENJUALAN
            .Show()
            .Focus()
            .kodeotomatis()
        End With
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        With My.MyProject.Forms.FEDITPENJUALAN
            .Show()
            .Focus()
            .txtkodepo.Text = row("kodesi").ToString()
            .lookupsupplier.EditValue = row("kodepelanggan").ToString()
            .lookupsales.EditValue = row("namasales").ToString()
            .dttanggal.Value = CDate(row("tanggalfaktur"))
            ' A null due date leaves dtjatuhtempo as it was, since the shared editor form is
            ' reused.
            If Not IsDBNull(row("tanggaljatuhtempo")) Then .dtjatuhtempo.Value = CDate(row("tanggaljatuhtempo"))
            ' A biaya of 750.25 shows as 750.25, and 750.00 as 750.
            .txtbiaya.Text = Format(row("biaya"), "0.##")
            .data_record()
        End With
    End Sub

    Private Sub brhapus_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brhapus.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        If MsgBox("Apakah penjualan " & row("kodesi").ToString() & " akan dihapus?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The passkey is asked only after the yes/no confirmation, and bisahapus is checked once
        ' it returns.
        ambilpasswordEdit()
        If Not bisahapus Then Exit Sub
        bukaDB()
        ' Both statements go in one command, and the header and its lines are flagged with DLT '1'
        ' rather than removed.
        Using cmd As New MySqlCommand("update trsiheader set DLT = '1' where kodesi = @kodesi; update trsidetail set DLT = '1' where kodesi = @kodesi", sqlConnection)
            cmd.Parameters.AddWithValue("@kodesi", row("kodesi").ToString())
            cmd.ExecuteNonQuery()
        End Using
        data_record()
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
