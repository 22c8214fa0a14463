' Lists each item that open sales orders still call for, setting the base-unit quantity they take
' against the stock on hand, with a print preview of the grid and a close item.
Namespace TALDEDOR
''' <summary>Per item: what the open sales orders (status ORDER) still take, the stock (base units) and what is left.</summary>
Public Class FSTOCKDO

    Sub data_record()
        ' qtydo sums qty × konversi over the lines of headers with status ORDER and dlt '0', and
        ' stock is 0 when the view has no rows for the item. For example, 2×12 plus 5×1 gives 29,
        ' and a stock of 40 leaves sisa 11. Items with no open order line do not appear.
        IsiGrid(GridControl1, GridView1, "select x.*, x.stock - x.qtydo as sisa from (select d.kodebarang, b.namabarang, b.satuan, sum(d.qty * d.konversi) as qtydo, coalesce((select sum(s.Qtyk) from vwpersediaanbaranghargajual s where s.kodebarang = d.kodebarang), 0) as stock from trsoheader h join trsodetail d on d.kodeso = h.kodeso join msbarang b on b.kodebarang = d.kodebarang where h.status = 'ORDER' and h.dlt = '0' group by d.kodebarang, b.namabarang, b.satuan) x order by x.namabarang")
    End Sub

    Private Sub FSTOCKDO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
