' Rows with dlt '0' are sorted by tanggaljatuhtempo only, so cheques due on the same date come in
' no fixed order. The query runs once at Load, and brexport opens a print preview of the grid.
Namespace TALDEDOR
''' <summary>The incoming cheques/giro (trbgmasuk) customer payments took.</summary>
Public Class FLISTBGMASUKKAN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodebg, tanggalcreated, tanggaljatuhtempo, kepada, nominal, kodesh, status from trbgmasuk where dlt = '0' order by tanggaljatuhtempo")
    End Sub

    Private Sub FLISTBGMASUKKAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
