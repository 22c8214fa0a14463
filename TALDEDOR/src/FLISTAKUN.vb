' Lists the msakun accounts with dlt '0' by kodeakun, with judul, subjudul and normal. data_record
' hands the query to IsiGrid once at Load, and brexport opens a print preview of the grid.
Namespace TALDEDOR
Public Class FLISTAKUN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodeakun, namaakun, judul, subjudul, normal from msakun where dlt = '0' order by kodeakun")
    End Sub

    Private Sub FLISTAKUN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
