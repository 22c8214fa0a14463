' Read-only list of sales route rows from msrutesales, each with its day, salesman name and
' customer name. The ribbon offers only print preview and closing the form.
Namespace TALDEDOR
Public Class FLISTRUTESALES

    Sub data_record()
        ' Left joins keep a route whose salesman or customer code has no master row, and rows with
        ' dlt other than '0' are left out.
        IsiGrid(GridControl1, GridView1, "select a.koderute, a.hari, a.kodesales, b.namasales, a.kodepelanggan, c.namapelanggan from msrutesales a left join mssales b on a.kodesales = b.kodesales left join mspelanggan c on a.kodepelanggan = c.kodepelanggan where a.dlt = '0' order by a.koderute")
    End Sub

    Private Sub FLISTRUTESALES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
