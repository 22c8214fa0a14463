' Lists the trkonsinyasimasuk rows with dlt '0' by tanggal and kodekonsinyasi. The item is
' left-joined, so a row whose kodebarang is not found still shows, with an empty namabarang. The
' list loads once at Load, and brexport opens a print preview.
Namespace TALDEDOR
Public Class FLISTKONSINYASIMASUK

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select k.kodekonsinyasi, k.tanggal, k.kodepenitip, k.kodebarang, b.namabarang, k.qty, k.satuan, k.harga, k.total from trkonsinyasimasuk k left join msbarang b on b.kodebarang = k.kodebarang where k.dlt = '0' order by k.tanggal, k.kodekonsinyasi")
    End Sub

    Private Sub FLISTKONSINYASIMASUK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
