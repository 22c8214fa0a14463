' Builds the route list from the codes used by salesmen and by customers with dlt '0'; UNION
' removes duplicates and blank codes are dropped. For each route it counts all mssales rows, with
' no dlt filter, but only customers with dlt '0'. The list loads at Load, and brexport opens a
' print preview.
Namespace TALDEDOR
Public Class FLISTJALURSALES

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select a.kodejalur, (select count(*) from mssales b where b.kodejalur = a.kodejalur) as jumlahsales, (select count(*) from mspelanggan c where c.jalursales = a.kodejalur and c.dlt = '0') as jumlahpelanggan from (select kodejalur from mssales union select jalursales from mspelanggan where dlt = '0') a where a.kodejalur <> '' order by a.kodejalur")
    End Sub

    Private Sub FLISTJALURSALES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
