' Builds one grid row for each customer from vwpelanggan joined to vwsiheader, with print preview
' and close on the ribbon.
Namespace TALDEDOR
''' <summary>Per customer: what was taken (invoices and their total) and the receivable still open (vwpelanggan).</summary>
Public Class FMONITORPROGRAM

    Sub data_record()
        ' The left join keeps customers who have no invoices: count(v.kodesi) gives 0 and coalesce
        ' gives 0 taken. A customer with invoices of 200 and 300 shows nota 2 and pengambilan 500.
        IsiGrid(GridControl1, GridView1, "select p.kodepelanggan, p.namapelanggan, count(v.kodesi) as nota, coalesce(sum(v.total), 0) as pengambilan, p.piutang from vwpelanggan p left join vwsiheader v on v.kodepelanggan = p.kodepelanggan group by p.kodepelanggan, p.namapelanggan, p.piutang order by p.namapelanggan")
    End Sub

    Private Sub FMONITORPROGRAM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
