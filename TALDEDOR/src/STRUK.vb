' Builds the receipt layout in code on a custom page 300 wide. The header holds the shop, invoice
' number, date, cashier and customer. The detail gives two lines per invoice row. The footer holds
' the total, the payment and the change. Isi places every label.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Parameters

Namespace TALDEDOR
''' <summary>
''' The cashier's receipt: the lines of one invoice (vwinvoices3) under the shop's name, with the
''' cashier and the payment that FPENGEMBALIAN passes as parameters.
''' </summary>
Public Class STRUK
    Inherits XtraReport

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.ReportHeader = New ReportHeaderBand()
        Me.Detail = New DetailBand()
        Me.ReportFooter = New ReportFooterBand()
        Me.namaperusahaan = New Parameter()
        Me.alamat = New Parameter()
        Me.kasir = New Parameter()
        Me.status = New Parameter()
        Me.BAYAR = New Parameter()
        Me.KEMBALIAN = New Parameter()
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New XRControl() {
            Isi("[Parameters].[namaperusahaan]", 0, 0, 280), Isi("[Parameters].[alamat]", 0, 18, 280),
            Isi("No", 0, 36, 56), Isi("[kodesi]", 56, 36, 224),
            Isi("Tanggal", 0, 54, 56), Isi("[tanggalfaktur]", 56, 54, 224, "{0:dd-MM-yyyy HH:mm}"),
            Isi("Kasir", 0, 72, 56), Isi("[Parameters].[kasir]", 56, 72, 224),
            Isi("Pelanggan", 0, 90, 56), Isi("[namapelanggan]", 70, 90, 210),
            New XRLine() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 108), .SizeF = New SizeF(280, 18)}})
        Me.ReportHeader.HeightF = 126
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New XRControl() {
            Isi("[namabarang]", 0, 0, 280),
            Isi("[qty]", 0, 18, 49, "{0:n0}"), Isi("[satuan]", 56, 18, 42), Isi("[hargasatuan]", 105, 18, 70, "{0:n0}"),
            Isi("[hargatotal]", 182, 18, 98, "{0:n0}")})
        Me.Detail.HeightF = 36
        Me.Detail.Name = "Detail"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New XRControl() {
            New XRLine() With {.LocationFloat = New DevExpress.Utils.PointFloat(0, 0), .SizeF = New SizeF(280, 18)},
            Isi("TOTAL", 0, 18, 98), Isi("[total]", 105, 18, 175, "{0:n0}"),
            Isi("[Parameters].[status]", 0, 36, 98), Isi("[Parameters].[BAYAR]", 105, 36, 175, "{0:n0}"),
            Isi("KEMBALI", 0, 54, 98), Isi("[Parameters].[KEMBALIAN]", 105, 54, 175, "{0:n0}"),
            Isi("TERIMA KASIH", 0, 90, 280)})
        Me.ReportFooter.HeightF = 108
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Parameters
        '
        Me.namaperusahaan.Name = "namaperusahaan"
        Me.alamat.Name = "alamat"
        Me.kasir.Name = "kasir"
        Me.status.Name = "status"
        Me.BAYAR.Name = "BAYAR"
        Me.BAYAR.Type = GetType(Decimal)
        Me.KEMBALIAN.Name = "KEMBALIAN"
        Me.KEMBALIAN.Type = GetType(Decimal)
        '
        'STRUK
        '
        Me.Bands.AddRange(New Band() {Me.ReportHeader, Me.Detail, Me.ReportFooter})
        Me.DataMember = "vwinvoices3"
        Me.Margins = New DevExpress.Drawing.DXMargins(10, 10, 10, 10)
        Me.PageWidth = 300
        Me.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Custom
        Me.Parameters.AddRange(New Parameter() {Me.namaperusahaan, Me.alamat, Me.kasir, Me.status, Me.BAYAR, Me.KEMBALIAN})
    End Sub

    ''' <summary>A label at (x, y) of width w showing text, a [field] or a [Parameters].[name].</summary>
    Private Shared Function Isi(teks As String, x As Single, y As Single, w As Single, Optional format As String = "") As XRLabel
        ' Every label is 18 high, and the format applies to the bound value, for example "{0:n0}"
        ' on qty.
        Dim label As New XRLabel() With {.LocationFloat = New DevExpress.Utils.PointFloat(x, y), .SizeF = New SizeF(w, 18), .TextFormatString = format}
        ' A leading "[" makes the text an expression evaluated per row at BeforePrint. Any other
        ' text is a fixed caption, so a caption must not start with "[".
        If teks.StartsWith("[") Then
            label.ExpressionBindings.Add(New ExpressionBinding("BeforePrint", "Text", teks))
        Else
            label.Text = teks
        End If
        Return label
    End Function

    Friend WithEvents ReportHeader As ReportHeaderBand
    Friend WithEvents Detail As DetailBand
    Friend WithEvents ReportFooter As ReportFooterBand
    Friend namaperusahaan As Parameter
    Friend alamat As Parameter
    Friend kasir As Parameter
    Friend status As Parameter
    Friend BAYAR As Parameter
    Friend KEMBALIAN As Parameter
End Class
End Namespace
