' Lists items with dlt '0' by kodebarang, with prices, hpp, stockminimum, ppn and supplier name.
' The supplier is left-joined, so an item with no kodesupplier, or one that is not found, still
' appears with an empty namasupplier. The list loads once at Load, and brexport opens a print
' preview.
Namespace TALDEDOR
Public Class FLISTBARANG

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select a.kodebarang, a.barcode, a.namabarang, a.kategori, a.merk, a.satuan, a.hj, a.hpp, a.stockminimum, a.ppn, a.aktif, a.jenis, b.namasupplier from msbarang a left join mssupplier b on a.kodesupplier = b.kodesupplier where a.dlt = '0' order by a.kodebarang")
    End Sub

    Private Sub FLISTBARANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
