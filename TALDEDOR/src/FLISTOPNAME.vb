' Lists the stock-count headers, newest first, with each location's name looked up from mslokasi.
Namespace TALDEDOR
Public Class FLISTOPNAME

    Sub data_record()
        ' The left join keeps a count whose location code has no match, and coalesce shows its
        ' name as an empty string instead of null. Counts on the same date are ordered by code,
        ' newest first.
        IsiGrid(GridControl1, GridView1, "select o.kodeopname, o.tanggal, o.kodelokasi, coalesce(l.lokasi,'') as lokasi, o.keterangan, o.total from tropnameheader o left join mslokasi l on l.kodelokasi = o.kodelokasi where o.dlt = '0' order by o.tanggal desc, o.kodeopname desc")
    End Sub

    Private Sub FLISTOPNAME_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
