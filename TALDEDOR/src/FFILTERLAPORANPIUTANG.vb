' Shows either outstanding receivables or receivable payments for the chosen period, optionally
' for one customer. The navigation links set laporan, the checkbox enables the customer lookup,
' and Button1 runs the matching query with its own summed columns.
Namespace TALDEDOR
Public Class FFILTERLAPORANPIUTANG
    ''' <summary>
    ''' This must match the string compared in Button1_Click. Any other value shows the outstanding
    ''' receivables.
    ''' </summary>
    Public laporan As String = "LAPORAN PIUTANG"

    Private Sub FFILTERLAPORANPIUTANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiLookup(LOOKUPPELANGGAN, "select kodepelanggan, namapelanggan from mspelanggan where dlt = '0' order by namapelanggan")
        IsiPeriode(DRTANGGAL, SAMPAITANGGAL)
    End Sub

    Private Sub NavBarItem1_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        laporan = "LAPORAN PIUTANG"
    End Sub

    Private Sub NavBarItem2_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        laporan = "LAPORAN PEMBAYARAN PIUTANG"
    End Sub

    Private Sub CHPELANGGAN_CheckedChanged(sender As Object, e As EventArgs) Handles CHPELANGGAN.CheckedChanged
        LOOKUPPELANGGAN.Enabled = CHPELANGGAN.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If laporan = "LAPORAN PEMBAYARAN PIUTANG" Then
            ' The customer filter goes through trsiheader and keeps payments whose invoice belongs
            ' to that customer. bayardetail is renamed bayar so that it matches the summed column
            ' name. Only rows with dlt = '0' are listed.
            TampilLaporan(GridControl1, GridView1, laporan, DRTANGGAL.Value, SAMPAITANGGAL.Value,
                          "select kodesh, tanggal, kodesi, namapelanggan, bayardetail as bayar from vwpembayaranpiutang where dlt = '0' and tanggal between @dari and @sampai" &
                          If(CHPELANGGAN.Checked, " and kodesi in (select kodesi from trsiheader where kodepelanggan = @kodepelanggan)", "") &
                          " order by tanggal, kodesh", {"bayar"}, "@kodepelanggan", If(LOOKUPPELANGGAN.EditValue, ""))
        Else
            ' Credit invoices of the period that are not paid off yet.
            TampilLaporan(GridControl1, GridView1, laporan, DRTANGGAL.Value, SAMPAITANGGAL.Value,
                          "select kodesi, tanggalfaktur, tanggaljatuhtempo, namapelanggan, total, bayar, sisa from vwlaporanpiutang where sisa <> 0 and tanggalfaktur between @dari and @sampai" &
                          If(CHPELANGGAN.Checked, " and kodepelanggan = @kodepelanggan", "") &
                          " order by tanggalfaktur, kodesi", {"total", "bayar", "sisa"}, "@kodepelanggan", If(LOOKUPPELANGGAN.EditValue, ""))
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
