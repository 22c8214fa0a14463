' Lists the purchase orders not marked deleted, with supplier names, and drives the editors from
' the focused row. TAMBAH and EDIT use the order editor's default instance; EDIT fills its fields
' before calling its data_record. HAPUS soft-deletes an order and reloads the list. The purchase
' button hands an order that has no kodepi yet to the purchase invoice editor. Each row action
' reads the grid's focused DataRow and does nothing when no row is focused.
Namespace TALDEDOR
Public Class FLISTORDERPEMBELIAN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select h.kodepo, h.tanggalcreated, h.kodesupplier, s.namasupplier, h.status, h.subtotal, h.pajak, h.biaya, h.total, h.kodepi from trpoheader h left join mssupplier s on s.kodesupplier = h.kodesupplier where h.dlt = '0' order by h.kodepo")
    End Sub

    Private Sub FLISTORDERPEMBELIAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        With My.MyProject.Forms.FEDITORDERPEMBELIAN
            .Show()
            .Focus()
            .kodeotomatis()
        End With
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        With My.MyProject.Forms.FEDITORDERPEMBELIAN
            .Show()
            .Focus()
            .txtkodepo.Text = row("kodepo").ToString
            ' The order editor's supplier lookup is keyed by name.
            .lookupsupplier.EditValue = row("namasupplier").ToString
            .txtbiaya.Text = row("biaya").ToString
            ' Called after the code, supplier and cost are set, so it runs with this order's
            ' values already in the fields.
            .data_record()
        End With
    End Sub

    Private Sub brhapus_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brhapus.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        If MsgBox("Hapus order pembelian " & row("kodepo").ToString & "?", MsgBoxStyle.YesNo, "Hapus") <> MsgBoxResult.Yes Then Exit Sub
        Try
            bukaDB()
            ' A soft delete: the row stays in trpoheader with dlt '1', so the filter in
            ' data_record hides it. No other table is changed here.
            Using cmd As New MySql.Data.MySqlClient.MySqlCommand("update trpoheader set dlt = '1' where kodepo = @kodepo", sqlConnection)
                cmd.Parameters.AddWithValue("@kodepo", row("kodepo").ToString)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Sits after the Try, so the grid is reloaded whether the update succeeded or its error
        ' was shown.
        data_record()
    End Sub

    ' Turns the focused order into a new purchase invoice; SIMPAN there writes the invoice code back into the order.
    Private Sub brpembelian_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brpembelian.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        ' A null kodepi reads as an empty string through ToString, so only an order with no
        ' invoice code passes. An order already converted just reports which invoice it became.
        If row("kodepi").ToString <> "" Then
            MsgBox("Order ini sudah menjadi pembelian " & row("kodepi").ToString, MsgBoxStyle.Information)
            Exit Sub
        End If
        With My.MyProject.Forms.FEDITPEMBELIAN
            .Show()
            .Focus()
            .kodepo = row("kodepo").ToString
            .txtkodepo.Text = .kodepo
            ' Unlike EDIT, which passes the supplier name, this hands kodesupplier to the invoice
            ' editor's lookup.
            .lookupsupplier.EditValue = row("kodesupplier").ToString
            .txtbiaya.Text = row("biaya").ToString
            ' kodepo and the order's fields are set before data_record_po and kodeotomatis run, so
            ' they are already in place for both calls.
            .data_record_po()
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
