' Lists purchases, purchase lines per item, or purchase returns for the chosen period in the grid,
' optionally filtered by supplier and, for the per-item report only, by item. The navigation links
' set laporan and enable or disable the item checkbox. That checkbox in turn enables the item
' lookup. Button1 builds the SQL for the current choice and hands it over with the columns to sum
' and every parameter.
Namespace TALDEDOR
Public Class FFILTERLAPORANPEMBELIAN
    ''' <summary>
    ''' The value must match the strings compared in Button1_Click exactly. Any other value runs the
    ''' plain purchase list.
    ''' </summary>
    Public laporan As String = "LAPORAN PEMBELIAN"

    Private Sub FFILTERLAPORANPEMBELIAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiLookup(LOOKUPSUPPLIER, "select kodesupplier, namasupplier from mssupplier where dlt = '0' order by namasupplier")
        IsiLookup(LOOKUPBARANG, "select kodebarang, namabarang from msbarang where dlt = '0' order by namabarang")
        IsiPeriode(DRTANGGAL, SAMPAITANGGAL)
    End Sub

    Private Sub NavBarItem1_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        laporan = "LAPORAN PEMBELIAN"
        CHBARANG.Enabled = False
    End Sub

    Private Sub NavBarItem2_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        laporan = "LAPORAN PEMBELIAN PER BARANG"
        CHBARANG.Enabled = True
    End Sub

    Private Sub NavBarItem3_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem3.LinkClicked
        laporan = "LAPORAN RETUR PEMBELIAN"
        CHBARANG.Enabled = False
    End Sub

    Private Sub CHSUPPLIER_CheckedChanged(sender As Object, e As EventArgs) Handles CHSUPPLIER.CheckedChanged
        LOOKUPSUPPLIER.Enabled = CHSUPPLIER.Checked
    End Sub

    ''' <summary>
    ''' The handler also runs on EnabledChanged. When a link disables the checkbox, the lookup is
    ''' disabled even though the box stays checked.
    ''' </summary>
    Private Sub CHBARANG_CheckedChanged(sender As Object, e As EventArgs) Handles CHBARANG.CheckedChanged, CHBARANG.EnabledChanged
        LOOKUPBARANG.Enabled = CHBARANG.Enabled AndAlso CHBARANG.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sql As String
        Dim jumlah() As String = {"total"}
        If laporan = "LAPORAN PEMBELIAN PER BARANG" Then
            sql = "select kodepi, tanggalfaktur, namasupplier, kodebarang, namabarang, qty, satuan, hargasatuan, hargatotal from vwlaporanpembeliandetail where tanggalfaktur between @dari and @sampai"
            ' LOOKUPBARANG.Enabled is true only when CHBARANG is both enabled and checked, so this
            ' is the item filter of the per-item report.
            If LOOKUPBARANG.Enabled Then sql &= " and kodebarang = @kodebarang"
            ' The per-item report sums quantity and line total. The other two reports sum total.
            jumlah = {"qty", "hargatotal"}
        ElseIf laporan = "LAPORAN RETUR PEMBELIAN" Then
            sql = "select kodepr, tanggalfaktur, kodepi, namasupplier, total from vwlaporanreturpembelian where tanggalfaktur between @dari and @sampai"
        Else
            ' Opening payables (no kodeasli) are not purchases.
            sql = "select kodepi, kodeasli, tanggalfaktur, namasupplier, status, total from vwpiheader where kodeasli is not null and tanggalfaktur between @dari and @sampai"
        End If
        ' The supplier clause is added to whichever view was chosen, so each of the three views
        ' must have a kodesupplier column.
        If CHSUPPLIER.Checked Then sql &= " and kodesupplier = @kodesupplier"
        ' The ordering is appended after all filters. Both parameter pairs are always passed, but
        ' only those named in the SQL text are used.
        TampilLaporan(GridControl1, GridView1, laporan, DRTANGGAL.Value, SAMPAITANGGAL.Value, sql & " order by tanggalfaktur", jumlah,
                      "@kodesupplier", If(LOOKUPSUPPLIER.EditValue, ""), "@kodebarang", If(LOOKUPBARANG.EditValue, ""))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
