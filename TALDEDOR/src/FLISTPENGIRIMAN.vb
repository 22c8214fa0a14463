Namespace TALDEDOR
''' <summary>
''' The deliveries: the sales invoices with the customer's address and the salesman. CETAK SURAT JALAN prints the
''' focused invoice's delivery note (FEDITPENJUALAN.cetakSJ).
''' </summary>
Public Class FLISTPENGIRIMAN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select h.kodesi, h.tanggalfaktur, p.namapelanggan, p.alamat, p.telp, s.namasales, h.status from trsiheader h left join mspelanggan p on p.kodepelanggan = h.kodepelanggan left join mssales s on s.kodesales = h.kodesales where h.DLT = '0' order by h.kodesi desc")
    End Sub

    Private Sub FLISTPENGIRIMAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    Private Sub brsuratjalan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brsuratjalan.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        ' A form of its own, so an invoice open in the editor is left as it is.
        Using f As New FEDITPENJUALAN
            f.txtkodepo.Text = row("kodesi").ToString()
            f.cetakSJ()
        End Using
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
