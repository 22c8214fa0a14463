' Fills the two date pickers when the form opens; Button1 shows every vwlaporanpenjualan row dated
' between them in the grid, with total as the summed column, and Button2 closes the form.
Namespace TALDEDOR
''' <summary>Every sale of the period, of every division (invoices and cashier alike), with the total.</summary>
Public Class ALLPENJUALAN

    Private Sub ALLPENJUALAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiPeriode(DRTANGGAL, SAMPAITANGGAL)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' No division, customer or salesman clause is added, so every row in the range is listed,
        ' ordered by date and then by kodesi within a day.
        TampilLaporan(GridControl1, GridView1, "ALL PENJUALAN", DRTANGGAL.Value, SAMPAITANGGAL.Value,
                      "select kodesi, tanggalfaktur, kodedivisi, namapelanggan, namasales, status, total from vwlaporanpenjualan where tanggalfaktur between @dari and @sampai order by tanggalfaktur, kodesi", {"total"})
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
