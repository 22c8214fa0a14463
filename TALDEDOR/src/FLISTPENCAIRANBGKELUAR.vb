' Lists the outgoing cheques and giros already cashed (status LUNAS, not marked deleted), by
' cashing date and then code. Each row shows the payee, amount and account, and the form offers
' only print preview and close.
Namespace TALDEDOR
Public Class FLISTPENCAIRANBGKELUAR

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodebg, tanggalcair, tanggaljatuhtempo, kepada, nominal, kodeakun from trbgkeluar where status = 'LUNAS' and dlt = '0' order by tanggalcair, kodebg")
    End Sub

    Private Sub FLISTPENCAIRANBGKELUAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
