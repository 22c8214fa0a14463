Namespace TALDEDOR
''' <summary>
''' The owner's daily closing: LAPORANHARIANOWNER of one day (today unless chosen), previewed and
''' printed. Its tables come from vwlaporanharian: per salesman (Main), the money taken in per
''' account (ByAkun) and the sales per salesman and customer (BySalesPelanggan).
''' </summary>
Public Class TUTUPBUKUHARIAN

    Private Sub TUTUPBUKUHARIAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTTANGGAL.Value = Today
    End Sub

    Function BuatLaporan() As LAPORANHARIANOWNER
        Dim tanggal As Date = DTTANGGAL.Value.Date
        Dim ds As New DataSet
        ds.Tables.Add(AmbilData("Main", "select row_number() over (order by namasales) as No, namasales, sum(penjualan) as penjualan, sum(returpenjualan) as returpenjualan, sum(penagihan) as penagihan from vwlaporanharian where tanggal = @tanggal group by namasales", "@tanggal", tanggal))
        ds.Tables.Add(AmbilData("ByAkun", "select row_number() over (order by namaakun) as No, namaakun, sum(masuk) as total from vwlaporanharian where tanggal = @tanggal and masuk <> 0 group by namaakun", "@tanggal", tanggal))
        ds.Tables.Add(AmbilData("BySalesPelanggan", "select row_number() over (order by namasales, namapelanggan) as No, namasales, namapelanggan, sum(penjualan) as total from vwlaporanharian where tanggal = @tanggal and penjualan <> 0 group by namasales, namapelanggan", "@tanggal", tanggal))
        Dim lap As New LAPORANHARIANOWNER(ds, tanggal, NamaPerusahaan())
        lap.CreateDocument()
        Return lap
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        BuatLaporan().ShowPreviewDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        BuatLaporan().Print()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
