' Loads the lines of the physical count whose code is in kodeprint into the grid and builds a
' report in code from the same table. The report is then previewed and printed. kodeprint has to
' be set before the form opens, because the query reads it only on Load. The report has a header
' band with the title and column headings, one detail row per line, and a footer total. Every
' label comes from Isi.
Imports DevExpress.XtraReports.UI

Namespace TALDEDOR
''' <summary>
''' The proof of the physical count in Koneksi.kodeprint: its lines in the grid, and as a report that
''' is previewed and printed to the print folder.
''' </summary>
Public Class FCETAKBUKTIHITUNGFISIK

    Private Sub FCETAKBUKTIHITUNGFISIK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The left join with coalesce keeps lines whose item is missing from msbarang and gives
        ' them an empty name. Lines with dlt other than '0' are left out.
        Dim dt As DataTable = IsiGrid(GridControl1, GridView1,
                "select h.kodehf, h.tanggal, h.keterangan, d.kodebarang, coalesce(b.namabarang,'') as namabarang, d.kodelokasi, " &
                "d.qtyawal, d.qtyfisik, d.selisih, d.satuan, d.harga, d.totalharga " &
                "from trhitungfisikheader h join trhitungfisikdetail d on d.kodehf = h.kodehf " &
                "left join msbarang b on b.kodebarang = d.kodebarang where h.kodehf = @kodehf and d.dlt = '0' order by d.kodebarang",
                "@kodehf", kodeprint)

        Dim rpt As New XtraReport With {.DataSource = dt, .DisplayName = Me.Text}
        Dim judul As New ReportHeaderBand With {.HeightF = 90}
        ' The header rows sit 18 units apart (0, 18, 36, 54, 72), one label height each, inside
        ' the 90-high band. The column headings at y = 72 use the same x and width as the detail
        ' labels below them. [tanggal] and [keterangan] are read from the current row; every row
        ' shares one kodehf, so any row gives the same values.
        judul.Controls.AddRange(New XRControl() {Isi("BUKTI HITUNG FISIK", 0, 0, 300), Isi("No : " & kodeprint, 0, 18, 300),
            Isi("[tanggal]", 0, 36, 300, "Tanggal : {0:dd-MM-yyyy}"), Isi("[keterangan]", 0, 54, 600),
            Isi("Kode", 0, 72, 84), Isi("Nama Barang", 91, 72, 210), Isi("Lokasi", 308, 72, 56), Isi("Sistem", 371, 72, 63),
            Isi("Fisik", 441, 72, 63), Isi("Selisih", 511, 72, 63), Isi("Nilai", 581, 72, 98)})
        Dim baris As New DetailBand With {.HeightF = 18}
        baris.Controls.AddRange(New XRControl() {Isi("[kodebarang]", 0, 0, 84), Isi("[namabarang]", 91, 0, 210), Isi("[kodelokasi]", 308, 0, 56),
            Isi("[qtyawal]", 371, 0, 63, "{0:n2}"), Isi("[qtyfisik]", 441, 0, 63, "{0:n2}"), Isi("[selisih]", 511, 0, 63, "{0:n2}"),
            Isi("[totalharga]", 581, 0, 98, "{0:n0}")})
        Dim jumlah As New ReportFooterBand With {.HeightF = 18}
        ' sumSum over the whole report adds totalharga across all detail rows.
        jumlah.Controls.AddRange(New XRControl() {Isi("TOTAL", 441, 0, 133), Isi("sumSum([totalharga])", 581, 0, 98, "{0:n0}")})
        rpt.Bands.AddRange(New Band() {judul, baris, jumlah})
        rpt.CreateDocument(True)
        ' ShowPreview does not wait for the preview window to close, so the print starts while the
        ' preview is still open.
        rpt.ShowPreview()
        rpt.Print("")
    End Sub

    ''' <summary>
    ''' Any text containing "[" becomes an expression evaluated against the data row, including
    ''' "sumSum([totalharga])". Other text is printed literally, so a literal containing a bracket
    ''' would not print as typed. Every label is 18 high.
    ''' </summary>
    Private Shared Function Isi(teks As String, x As Single, y As Single, w As Single, Optional format As String = "") As XRLabel
        Dim label As New XRLabel With {.LocationFloat = New DevExpress.Utils.PointFloat(x, y), .SizeF = New SizeF(w, 18), .TextFormatString = format}
        If teks.Contains("[") Then
            label.ExpressionBindings.Add(New ExpressionBinding("BeforePrint", "Text", teks))
        Else
            label.Text = teks
        End If
        Return label
    End Function
End Class
End Namespace
