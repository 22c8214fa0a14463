' Lists the mstingkatharga rows with dlt '0' by kodetingkat, with tingkatharga and persen. The
' list loads once at Load, and brexport opens a print preview of the grid.
Namespace TALDEDOR
Public Class FLISTHARGA

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodetingkat, tingkatharga, persen from mstingkatharga where dlt = '0' order by kodetingkat")
    End Sub

    Private Sub FLISTHARGA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
