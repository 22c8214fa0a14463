' Read-only list of manufacturing headers from trmanufakturheader, each with its item name,
' quantity and unit. The ribbon offers print preview and closing the form.
Namespace TALDEDOR
Public Class FMANUFAKTUR

    Sub data_record()
        ' Coalesce shows an empty name for an item code missing from msbarang. Deleted headers are
        ' skipped, and the newest dates come first.
        IsiGrid(GridControl1, GridView1, "select m.kodemanufaktur, m.tanggal, m.kodebarang, coalesce(b.namabarang,'') as namabarang, m.qty, m.satuan, m.keterangan from trmanufakturheader m left join msbarang b on b.kodebarang = m.kodebarang where m.dlt = '0' order by m.tanggal desc, m.kodemanufaktur desc")
    End Sub

    Private Sub FMANUFAKTUR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
