' Derives categories from msbarang: one row per kategori among items with dlt '0', with its item
' count, so a category with no such items does not appear. The list loads at Load, and brexport
' opens a print preview.
Namespace TALDEDOR
Public Class FLISTKATEGORI

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kategori, count(*) as jumlahbarang from msbarang where dlt = '0' group by kategori order by kategori")
    End Sub

    Private Sub FLISTKATEGORI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
