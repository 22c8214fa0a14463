' Lists the trbgkeluar rows with dlt '0', earliest due date first and then by kodebg, with kepada,
' nominal, kodeph and status. The list loads once at Load, and brexport opens a print preview of
' the grid.
Namespace TALDEDOR
Public Class FLISTBGKELUAR

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodebg, tanggalcreated, tanggaljatuhtempo, kepada, nominal, kodeph, status from trbgkeluar where dlt = '0' order by tanggaljatuhtempo, kodebg")
    End Sub

    Private Sub FLISTBGKELUAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
