' Imports the MySQL client for the delete and the status check. The list reads trsoheader with the
' customer name from a left join, newest code first, and each row action stops when no row is
' focused. Only orders still in status ORDER may be deleted or invoiced. HAPUS judges the status
' from the loaded row, while the invoice button reads it fresh from the database. Deleting sets
' dlt to '1' and reloads the grid.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The sales orders (trsoheader). TAMBAH and EDIT open the order editor FEDITORDERPENJUALAN; BUAT PENJUALAN opens the
''' invoice editor FEDITPENJUALAN with the focused open order's lines (data_record_SO), and saving the invoice closes
''' the order.
''' </summary>
Public Class FLISTORDERPENJUALAN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select h.kodeso, h.tanggalcreated as tanggal, h.kodepelanggan, p.namapelanggan, h.status, h.subtotal, h.pajak, h.biaya, h.total, h.kodesi from trsoheader h left join mspelanggan p on p.kodepelanggan = h.kodepelanggan where h.dlt = '0' order by h.kodeso desc")
    End Sub

    Private Sub FLISTORDERPENJUALAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        With My.MyProject.Forms.FEDITORDERPENJUALAN
            .Show()
            .Focus()
            .kodeotomatis()
        End With
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        With My.MyProject.Forms.FEDITORDERPENJUALAN
            .Show()
            .Focus()
            ' The order editor uses purchase-order control names: txtkodepo takes the kodeso, and
            ' lookupsupplier takes the customer's name.
            .txtkodepo.Text = row("kodeso").ToString()
            .lookupsupplier.EditValue = row("namapelanggan").ToString()
            ' '0.##' drops trailing zeros, so a biaya of 1500.50 shows as 1500.5 and 2000.00 as
            ' 2000.
            .txtbiaya.Text = Format(row("biaya"), "0.##")
            .data_record()
        End With
    End Sub

    Private Sub brhapus_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brhapus.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        ' This check uses the row as loaded. An order processed since the list was filled is still
        ' judged by its old status until data_record runs again.
        If row("status").ToString() <> "ORDER" Then
            MsgBox("Order " & row("kodeso").ToString() & " sudah diproses, tidak dapat dihapus.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Apakah order " & row("kodeso").ToString() & " akan dihapus?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        bukaDB()
        ' There is no Try here, so a database error leaves the handler and the grid is not
        ' reloaded.
        Using cmd As New MySqlCommand("update trsoheader set dlt = '1' where kodeso = @kodeso", sqlConnection)
            cmd.Parameters.AddWithValue("@kodeso", row("kodeso").ToString())
            cmd.ExecuteNonQuery()
        End Using
        data_record()
    End Sub

    Private Sub brpenjualan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brpenjualan.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        ' The status as it is now: the row was loaded before the order may have been invoiced.
        Dim status As String
        bukaDB()
        Using cmd As New MySqlCommand("select status from trsoheader where kodeso = @kodeso", sqlConnection)
            cmd.Parameters.AddWithValue("@kodeso", row("kodeso").ToString())
            ' Convert.ToString turns a missing row (Nothing) or a null status into an empty
            ' string, which then fails the ORDER test.
            status = Convert.ToString(cmd.ExecuteScalar())
        End Using
        If status <> "ORDER" Then
            MsgBox("Order " & row("kodeso").ToString() & " sudah diproses.", MsgBoxStyle.Information)
            Exit Sub
        End If
        With My.MyProject.Forms.FEDITPENJUALAN
            .Show()
            .Focus()
            .lookupsupplier.EditValue = row("kodepelanggan").ToString()
            .txtbiaya.Text = Format(row("biaya"), "0.##")
            .txtkodepo.Text = row("kodeso").ToString()
            ' data_record_SO runs while kodeso is still unset and sees the order code only in
            ' txtkodepo. kodeso is assigned after it, before kodeotomatis.
            .data_record_SO()
            .kodeso = row("kodeso").ToString()
            .kodeotomatis()
        End With
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
