' Read-only list of assembly headers from trrakitanheader. Loading fills the grid, with each
' item's name joined in, and the ribbon offers a print preview of the grid and closing the form.
Namespace TALDEDOR
Public Class FLISTRAKITAN

    Sub data_record()
        ' The left join with coalesce shows an empty name, not a missing row, when an item code
        ' has no msbarang entry. Newest dates come first, and deleted headers are skipped.
        IsiGrid(GridControl1, GridView1, "select r.koderakitan, r.tanggal, r.kodebarang, coalesce(b.namabarang,'') as namabarang, r.qty, r.satuan, r.keterangan from trrakitanheader r left join msbarang b on b.kodebarang = r.kodebarang where r.dlt = '0' order by r.tanggal desc, r.koderakitan desc")
    End Sub

    Private Sub FLISTRAKITAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
