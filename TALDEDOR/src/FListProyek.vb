' Read-only list of projects from msproyek, filled on load, with print preview and close on the
' ribbon.
Namespace TALDEDOR
Public Class FListProyek

    Sub data_record()
        ' Only rows with dlt '0' are shown, ordered by project code.
        IsiGrid(GridControl1, GridView1, "select kodeproyek, namaproyek, keterangan from msproyek where dlt = '0' order by kodeproyek")
    End Sub

    Private Sub FListProyek_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
