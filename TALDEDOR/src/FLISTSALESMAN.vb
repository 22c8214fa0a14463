' Read-only list of the mssales rows, sorted by code, with print preview and close on the ribbon.
Namespace TALDEDOR
Public Class FLISTSALESMAN

    Sub data_record()
        ' There is no dlt or status filter, so every salesman row is listed whatever its status.
        IsiGrid(GridControl1, GridView1, "select kodesales, namasales, kodejalur, status from mssales order by kodesales")
    End Sub

    Private Sub FLISTSALESMAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
