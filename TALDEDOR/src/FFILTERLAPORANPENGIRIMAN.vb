' Lists item lines of sales invoices in the chosen period with the customer's address, optionally
' for one customer, one salesman or both. The checkboxes enable their lookups and add their
' clauses, and Button1 runs the query with qty as the summed column.
Namespace TALDEDOR
''' <summary>
''' What was to be delivered in the period: the item lines of the sales invoices (what their delivery
''' note, SuratJalan, prints) with the customer's address, per customer or salesman.
''' </summary>
Public Class FFILTERLAPORANPENGIRIMAN

    Private Sub FFILTERLAPORANPENGIRIMAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiLookup(LOOKUPPELANGGAN, "select kodepelanggan, namapelanggan from mspelanggan where dlt = '0' order by namapelanggan")
        IsiLookup(LOOKUPSALES, "select kodesales, namasales from mssales order by namasales")
        IsiPeriode(DRTANGGAL, SAMPAITANGGAL)
    End Sub

    Private Sub CHPELANGGAN_CheckedChanged(sender As Object, e As EventArgs) Handles CHPELANGGAN.CheckedChanged
        LOOKUPPELANGGAN.Enabled = CHPELANGGAN.Checked
    End Sub

    Private Sub CHSALES_CheckedChanged(sender As Object, e As EventArgs) Handles CHSALES.CheckedChanged
        LOOKUPSALES.Enabled = CHSALES.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' kodebarang <> '' drops rows of vwinvoices that have no item code, leaving only item
        ' lines. date() compares only the day of tanggalfaktur.
        Dim sql As String = "select kodesi, date(tanggalfaktur) as tanggalfaktur, namapelanggan, alamat, namasales, kodebarang, namabarang, qty, satuan from vwinvoices where kodebarang <> '' and date(tanggalfaktur) between @dari and @sampai"
        If CHPELANGGAN.Checked Then sql &= " and kodepelanggan = @kodepelanggan"
        If CHSALES.Checked Then sql &= " and kodesales = @kodesales"
        ' Both filters can apply together. Their values are always passed, and an unchosen lookup
        ' gives "", which matches no code.
        TampilLaporan(GridControl1, GridView1, "LAPORAN PENGIRIMAN", DRTANGGAL.Value, SAMPAITANGGAL.Value, sql & " order by tanggalfaktur, kodesi", {"qty"},
                      "@kodepelanggan", If(LOOKUPPELANGGAN.EditValue, ""), "@kodesales", If(LOOKUPSALES.EditValue, ""))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
