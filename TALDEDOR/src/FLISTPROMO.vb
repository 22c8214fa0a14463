Namespace TALDEDOR
Public Class FLISTPROMO

    ''' <summary>
    ''' Lists the promotions not marked deleted, with start and end dates, latest start first. The
    ''' grid is filled once on load, and the form offers only print preview and close.
    ''' </summary>
    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodepromo, namapromo, tanggalmulai, tanggalselesai, keterangan from mspromo where dlt = '0' order by tanggalmulai desc")
    End Sub

    Private Sub FLISTPROMO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
