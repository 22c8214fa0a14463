' Lists sales, sales lines per item, or sales returns for the chosen period, with optional
' customer, salesman and item filters. The item filter applies only to the per-item report. The
' navigation links set laporan and enable the item checkbox, which in turn gates the item lookup.
' Button1 builds the SQL for the current choice and hands it over with the columns to sum and all
' three parameters.
Namespace TALDEDOR
Public Class FFILTERLAPORANPENJUALAN
    ''' <summary>
    ''' The value must match the strings compared in Button1_Click exactly. Any other value runs the
    ''' plain sales list.
    ''' </summary>
    Public laporan As String = "LAPORAN PENJUALAN"

    Private Sub FFILTERLAPORANPENJUALAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiLookup(LOOKUPPELANGGAN, "select kodepelanggan, namapelanggan from mspelanggan where dlt = '0' order by namapelanggan")
        IsiLookup(LOOKUPSALES, "select kodesales, namasales from mssales order by namasales")
        IsiLookup(LOOKUPBARANG, "select kodebarang, namabarang from msbarang where dlt = '0' order by namabarang")
        IsiPeriode(DRTANGGAL, SAMPAITANGGAL)
    End Sub

    Private Sub NavBarItem1_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        laporan = "LAPORAN PENJUALAN"
        CHBARANG.Enabled = False
    End Sub

    Private Sub NavBarItem2_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        laporan = "LAPORAN PENJUALAN PER BARANG"
        CHBARANG.Enabled = True
    End Sub

    Private Sub NavBarItem3_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem3.LinkClicked
        laporan = "LAPORAN RETUR PENJUALAN"
        CHBARANG.Enabled = False
    End Sub

    Private Sub CHPELANGGAN_CheckedChanged(sender As Object, e As EventArgs) Handles CHPELANGGAN.CheckedChanged
        LOOKUPPELANGGAN.Enabled = CHPELANGGAN.Checked
    End Sub

    Private Sub CHSALES_CheckedChanged(sender As Object, e As EventArgs) Handles CHSALES.CheckedChanged
        LOOKUPSALES.Enabled = CHSALES.Checked
    End Sub

    ''' <summary>
    ''' The handler also runs on EnabledChanged, so picking a report without items disables the
    ''' lookup even when the box is still checked.
    ''' </summary>
    Private Sub CHBARANG_CheckedChanged(sender As Object, e As EventArgs) Handles CHBARANG.CheckedChanged, CHBARANG.EnabledChanged
        LOOKUPBARANG.Enabled = CHBARANG.Enabled AndAlso CHBARANG.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sql As String
        Dim jumlah() As String = {"total"}
        If laporan = "LAPORAN PENJUALAN PER BARANG" Then
            ' kodebarang <> '' keeps only the item lines of vwinvoices.
            sql = "select kodesi, date(tanggalfaktur) as tanggalfaktur, namapelanggan, namasales, kodebarang, namabarang, qty, satuan, hargasatuan, hargatotal from vwinvoices where kodebarang <> '' and date(tanggalfaktur) between @dari and @sampai"
            ' LOOKUPBARANG.Enabled equals CHBARANG being both enabled and checked, so the item
            ' clause is added only for this report with the box ticked.
            If LOOKUPBARANG.Enabled Then sql &= " and kodebarang = @kodebarang"
            jumlah = {"qty", "hargatotal"}
        ElseIf laporan = "LAPORAN RETUR PENJUALAN" Then
            sql = "select kodesr, tanggalfaktur, kodesi, namapelanggan, namasales, total from vwlaporanreturpenjualan where tanggalfaktur between @dari and @sampai"
        Else
            sql = "select kodesi, tanggalfaktur, namapelanggan, namasales, status, total from vwlaporanpenjualan where tanggalfaktur between @dari and @sampai"
        End If
        ' The customer and salesman clauses apply to all three views, so each view needs
        ' kodepelanggan and kodesales columns.
        If CHPELANGGAN.Checked Then sql &= " and kodepelanggan = @kodepelanggan"
        If CHSALES.Checked Then sql &= " and kodesales = @kodesales"
        ' All three parameter pairs are always passed. Only those named in the built SQL are used,
        ' and an unchosen lookup gives "".
        TampilLaporan(GridControl1, GridView1, laporan, DRTANGGAL.Value, SAMPAITANGGAL.Value, sql & " order by tanggalfaktur", jumlah,
                      "@kodepelanggan", If(LOOKUPPELANGGAN.EditValue, ""), "@kodesales", If(LOOKUPSALES.EditValue, ""), "@kodebarang", If(LOOKUPBARANG.EditValue, ""))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
