' Fills one read-only grid from vwsiheader, using two correlated sums for each invoice, and offers
' print preview and close.
Namespace TALDEDOR
''' <summary>Per invoice: its total, what returns took off, what payments paid and what is left.</summary>
Public Class FMONITORDETAIL

    Sub data_record()
        ' Coalesce turns a missing sum into 0, so sisa can still be computed. An invoice with
        ' total 1000, returns 100 and payments 600 shows sisa 400; with no returns and no
        ' payments, sisa equals the total. Only return and payment rows with dlt '0' are counted.
        IsiGrid(GridControl1, GridView1, "select x.*, x.total - x.returan - x.bayar as sisa from (select v.kodesi, v.tanggalfaktur, v.tanggaljatuhtempo, v.namapelanggan, v.status, v.total, coalesce((select sum(r.total) from trsrheader r where r.kodesi = v.kodesi and r.dlt = '0'), 0) as returan, coalesce((select sum(d.bayar) from trshdetail d where d.kodesi = v.kodesi and d.dlt = '0'), 0) as bayar from vwsiheader v) x order by x.tanggalfaktur desc, x.kodesi desc")
    End Sub

    Private Sub FMONITORDETAIL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
