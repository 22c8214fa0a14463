' Lists the supplier debt payments from the view vwpembayaranhutang, filtered to dlt '0' and
' ordered by date, then payment code. Each row names the purchase invoice (kodepi) it pays and the
' amount in bayardetail; the form only previews and closes.
Namespace TALDEDOR
Public Class FLISTPEMBAYARANHUTANG

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodeph, tanggal, kodepi, kodesupplier, namasupplier, bayardetail from vwpembayaranhutang where dlt = '0' order by tanggal, kodeph")
    End Sub

    Private Sub FLISTPEMBAYARANHUTANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
