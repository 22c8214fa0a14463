' Builds a LAPORANHUTANGPERIODE report from vwhutangdasar2 rows whose date falls in the chosen
' period, optionally for one supplier. It fills the report's company name and period parameters,
' then either previews or prints it. Each button click builds a new report, so the two actions
' never share a report instance.
Namespace TALDEDOR
''' <summary>LAPORANHUTANGPERIODE of the unpaid purchases that came in within the period (one supplier or all).</summary>
Public Class FFILTERLAPORANHUTANG

    Private Sub FFILTERLAPORANHUTANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiLookup(LOOKUPSUPPLIER, "select kodesupplier, namasupplier from mssupplier where dlt = '0' order by namasupplier")
        IsiPeriode(DRTANGGAL, SAMPAITANGGAL)
    End Sub

    Private Sub CHSUPPLIER_CheckedChanged(sender As Object, e As EventArgs) Handles CHSUPPLIER.CheckedChanged
        LOOKUPSUPPLIER.Enabled = CHSUPPLIER.Checked
    End Sub

    Function BuatLaporan() As LAPORANHUTANGPERIODE
        ' date() drops the time of day from tanggalmasuk, so it can be compared with the .Date
        ' values passed below.
        Dim sql As String = "select kodepi, tanggalmasuk, kodesupplier, netto, namasupplier, alamat from vwhutangdasar2 where date(tanggalmasuk) between @dari and @sampai"
        If CHSUPPLIER.Checked Then sql &= " and kodesupplier = @kodesupplier"
        Dim lap As New LAPORANHUTANGPERIODE()
        ' The parameters are passed as name/value pairs. @kodesupplier is sent even when the
        ' clause above was not added; a checked box with no supplier chosen sends "", which
        ' matches no supplier code.
        lap.DataSource = AmbilData("vwhutangdasar2", sql & " order by kodesupplier, tanggalmasuk", "@dari", DRTANGGAL.Value.Date, "@sampai", SAMPAITANGGAL.Value.Date,
                                   "@kodesupplier", If(LOOKUPSUPPLIER.EditValue, ""))
        ' The names namaperusahaan, daritanggal and sampaitanggal must exist as parameters of
        ' LAPORANHUTANGPERIODE.
        lap.Parameters("namaperusahaan").Value = NamaPerusahaan()
        lap.Parameters("daritanggal").Value = DRTANGGAL.Value.Date
        lap.Parameters("sampaitanggal").Value = SAMPAITANGGAL.Value.Date
        ' The document is generated before the report is returned, so both preview and print work
        ' on pages already built.
        lap.CreateDocument()
        Return lap
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        BuatLaporan().ShowPreview()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        BuatLaporan().Print()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
