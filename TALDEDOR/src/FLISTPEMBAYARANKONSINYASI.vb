' Lists the consignment payments in trpembayarankonsinyasi that are not marked deleted, oldest
' first with the payment code breaking ties. Each row shows the consignor, amount and account, and
' the form only loads, previews and closes.
Namespace TALDEDOR
Public Class FLISTPEMBAYARANKONSINYASI

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodepk, tanggal, kodepenitip, bayar, kodeakun, keterangan from trpembayarankonsinyasi where dlt = '0' order by tanggal, kodepk")
    End Sub

    Private Sub FLISTPEMBAYARANKONSINYASI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
