' The inner join gives one row per detail line and drops headers that have no lines. The left
' joins keep lines whose item or customer is not found, with empty names. Only headers with dlt
' '0' appear, newest kodeso first and lines by item name. The list loads at Load, and brexport
' opens a print preview.
Namespace TALDEDOR
''' <summary>The delivery orders: the lines of the sales orders (trsoheader/trsodetail) with their state.</summary>
Public Class FLISTDO

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select h.kodeso, h.tanggalcreated as tanggal, p.namapelanggan, d.kodebarang, b.namabarang, d.qty, d.satuan, d.kodelokasi, h.status, h.kodesi from trsoheader h join trsodetail d on d.kodeso = h.kodeso left join msbarang b on b.kodebarang = d.kodebarang left join mspelanggan p on p.kodepelanggan = h.kodepelanggan where h.dlt = '0' order by h.kodeso desc, b.namabarang")
    End Sub

    Private Sub FLISTDO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
