' Shows stock movements for the period or stock balances up to the end date, optionally filtered
' by item and by location. The navigation links set laporan and enable or disable the start date.
' The checkboxes enable their lookups, and Button1 runs the query for the current choice with both
' parameters.
Namespace TALDEDOR
Public Class FFILTERLAPORANSTOCK
    ''' <summary>
    ''' This must match the string compared in Button1_Click. Any other value runs the movement
    ''' report.
    ''' </summary>
    Public laporan As String = "LAPORAN MUTASI STOCK"

    Private Sub FFILTERLAPORANSTOCK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiLookup(LOOKUPBARANG, "select kodebarang, namabarang from msbarang where dlt = '0' order by namabarang")
        IsiLookup(LOOKUPLOKASI, "select kodelokasi, lokasi from mslokasi where dlt = '0' order by lokasi")
        IsiPeriode(DRTANGGAL, SAMPAITANGGAL)
    End Sub

    Private Sub NavBarItem1_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        laporan = "LAPORAN MUTASI STOCK"
        ' The movement report needs both dates, so the start picker is enabled again here.
        DRTANGGAL.Enabled = True
    End Sub

    ' The balance counts every movement up to SAMPAI TANGGAL.
    Private Sub NavBarItem2_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        laporan = "LAPORAN SALDO STOCK"
        DRTANGGAL.Enabled = False
    End Sub

    Private Sub CHBARANG_CheckedChanged(sender As Object, e As EventArgs) Handles CHBARANG.CheckedChanged
        LOOKUPBARANG.Enabled = CHBARANG.Checked
    End Sub

    Private Sub CHLOKASI_CheckedChanged(sender As Object, e As EventArgs) Handles CHLOKASI.CheckedChanged
        LOOKUPLOKASI.Enabled = CHLOKASI.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim filter As String = ""
        ' The filter clauses go into the WHERE part of both queries, before any grouping.
        If CHBARANG.Checked Then filter &= " and kodebarang = @kodebarang"
        If CHLOKASI.Checked Then filter &= " and kodelokasi = @kodelokasi"
        If laporan = "LAPORAN SALDO STOCK" Then
            ' @dari is not used here, which matches the disabled start picker. Each group includes
            ' hb, so an item at one location with two different hb values gives two rows. nilai is
            ' sum(saldo) times hb, for example 10 × 1,500 = 15,000.
            TampilLaporan(GridControl1, GridView1, laporan, DRTANGGAL.Value, SAMPAITANGGAL.Value,
                          "select kodebarang, namabarang, kodelokasi, satuan, sum(saldo) as saldo, hb, sum(saldo) * hb as nilai from vwstockhitungfisikpertanggal where date(tanggalfaktur) <= @sampai" & filter &
                          " group by kodebarang, namabarang, kodelokasi, satuan, hb order by namabarang, kodelokasi", {"saldo", "nilai"},
                          "@kodebarang", If(LOOKUPBARANG.EditValue, ""), "@kodelokasi", If(LOOKUPLOKASI.EditValue, ""))
        Else
            ' date() drops the time of day, so a movement late on SAMPAI TANGGAL still falls
            ' inside the range. Qty and total are summed.
            TampilLaporan(GridControl1, GridView1, laporan, DRTANGGAL.Value, SAMPAITANGGAL.Value,
                          "select tanggalfaktur, KodeTransaksi, Keterangan, kodebarang, namabarang, kodelokasi, Qty, hargasatuan, total from vwlaporanmutasistock where date(tanggalfaktur) between @dari and @sampai" & filter &
                          " order by tanggalfaktur, KodeTransaksi", {"Qty", "total"},
                          "@kodebarang", If(LOOKUPBARANG.EditValue, ""), "@kodelokasi", If(LOOKUPLOKASI.EditValue, ""))
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
