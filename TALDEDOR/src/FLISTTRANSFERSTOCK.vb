' Read-only list of stock transfer headers with their source and target locations, plus print
' preview and close.
Namespace TALDEDOR
Public Class FLISTTRANSFERSTOCK

    Sub data_record()
        ' Deleted headers are hidden. Among transfers of the same date, the higher code comes
        ' first.
        IsiGrid(GridControl1, GridView1, "select kodetransfer, tanggal, darilokasi, kelokasi, keterangan from trtransferstockheader where dlt = '0' order by tanggal desc, kodetransfer desc")
    End Sub

    Private Sub FLISTTRANSFERSTOCK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
