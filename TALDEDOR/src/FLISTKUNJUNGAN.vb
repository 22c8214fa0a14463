' Groups by the calendar date of tanggalfaktur, so invoices made at different times on one day
' merge into one row. nota counts the joined rows and total sums them. The inner join drops
' invoices missing from trsiheader, and a salesman who is not found leaves namasales empty. The
' newest day comes first, and the list loads at Load.
Namespace TALDEDOR
''' <summary>The salesmen's visits: per day, salesman and customer, the invoices made and their total.</summary>
Public Class FLISTKUNJUNGAN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select date(h.tanggalfaktur) as tanggal, h.kodesales, s.namasales, v.kodepelanggan, v.namapelanggan, count(*) as nota, sum(v.total) as total from vwsiheader v join trsiheader h on h.kodesi = v.kodesi left join mssales s on s.kodesales = h.kodesales group by date(h.tanggalfaktur), h.kodesales, s.namasales, v.kodepelanggan, v.namapelanggan order by tanggal desc, s.namasales, v.namapelanggan")
    End Sub

    Private Sub FLISTKUNJUNGAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
