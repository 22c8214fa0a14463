' NUnit tests open each report screen of the main form for May 2031 and check that it picks only
' that month's documents and totals them correctly. A one-time setup seeds RPT-coded suppliers,
' customers, an item and documents dated 30 April, late on 31 May and 1 June, then logs in once as
' ADMIN; the one-time teardown deletes every RPT row again. GridReports feeds one grid report per
' case to a single parameterised test. The payable report and the owner's daily closing are
' instead read from the file each one prints into the print folder.
Imports System.IO
Imports DevExpress.XtraBars

Namespace TALDEDOR
''' <summary>
''' The report screens and the owner's daily closing: for May 2031 each report shows the
''' documents of May (one dated on the 31st in the afternoon) and not those of 30 April or June, with their totals.
''' </summary>
<TestFixture>
Public Class ReportTests
    ''' <summary>
    ''' The period set on every report: 1 to 31 May 2031.
    ''' </summary>
    Private Shared ReadOnly Dari As New Date(2031, 5, 1), Sampai As New Date(2031, 5, 31)

    <OneTimeSetUp>
    Public Sub Dokumen()
        Query("insert into mssupplier (kodesupplier, namasupplier) values ('RPTSUP','RPT SUPPLIER')")
        Query("insert into mspelanggan (kodepelanggan, namapelanggan, alamat) values ('RPTPEL','RPT PELANGGAN','JL RPT'), ('RPTPEL2','RPT PELANGGAN DUA','')")
        Query("insert into mssales (kodesales, namasales) values ('RPTSLS','RPT SALES')")
        Query("insert into msbarang (kodebarang, namabarang, satuan) values ('RPTBRG','RPT BARANG','PCS')")
        ' RPTPI1, at 15:00 on 31 May, is inside the period only if its last day counts whole;
        ' RPTPI0 and RPTPI2 fall just outside, and RPTPI3 is LUNAS on account 1101.
        Query("insert into trpiheader (kodepi, kodeasli, tanggalfaktur, tanggalmasuk, kodesupplier, status, netto, kodeakuntotal) values " &
              "('RPTPI0','F0','2031-04-30 20:00','2031-04-30 20:00','RPTSUP','KREDIT',4000,'2101'), ('RPTPI1','F1','2031-05-31 15:00','2031-05-31 15:00','RPTSUP','KREDIT',1000,'2101'), " &
              "('RPTPI2','F2','2031-06-01 08:00','2031-06-01 08:00','RPTSUP','KREDIT',2000,'2101'), ('RPTPI3','F3','2031-05-31 15:00','2031-05-31 15:00','RPTSUP','LUNAS',500,'1101')")
        ' RPTPI0's 40 PCS come in before the period, so they count in the stock balance but not in
        ' May's purchases.
        Query("insert into trpidetail (kodepi, kodebarang, qty, satuan, hargasatuan, hargatotal, kodelokasi, kodeakunpersediaan) values " &
              "('RPTPI0','RPTBRG',40,'PCS',100,4000,'GDNG03','1301'), ('RPTPI1','RPTBRG',10,'PCS',100,1000,'GDNG03','1301'), ('RPTPI2','RPTBRG',20,'PCS',100,2000,'GDNG03','1301')")
        ' An opening payable and an opening receivable (as FINPUTHUTANGAWAL / FINPUTPIUTANGAWAL save them) are debts, not purchases or sales.
        Query("insert into trpiheader (kodepi, tanggalfaktur, kodesupplier, status, kodeakuntotal) values ('RPTPA1','2031-05-31','RPTSUP','KREDIT','2101')")
        ' The opening entries carry an empty kodebarang.
        Query("insert into trpidetail (kodepi, kodebarang, qty, hargasatuan, hargatotal) values ('RPTPA1','',1,300,300)")
        Query("insert into trsiheader (kodesi, tanggalfaktur, kodepelanggan, kodesales, status, kodeakuntotal) values ('RPTPA2','2031-05-31','RPTPEL','RPTSLS','KREDIT','1201')")
        Query("insert into trsidetail (kodesi, kodebarang, qty, hargasatuan, hargatotal) values ('RPTPA2','',1,400,400)")
        ' RPTPR1 cuts RPTPI1 by 100 inside the period; RPTPR2 falls in June.
        Query("insert into trprheader (kodepr, tanggalfaktur, kodesupplier, kodepi, total) values ('RPTPR1','2031-05-31 15:00','RPTSUP','RPTPI1',100), ('RPTPR2','2031-06-01','RPTSUP','RPTPI2',200)")
        Query("insert into trsiheader (kodesi, tanggalfaktur, kodepelanggan, kodesales, status, kodeakuntotal, kodedivisi) values " &
              "('RPTSI1','2031-05-31 15:00','RPTPEL','RPTSLS','KREDIT','1201','PUSAT'), ('RPTSI3','2031-05-31 16:00','RPTPEL','RPTSLS','TUNAI','1101','PUSAT'), " &
              "('RPTSI2','2031-06-01 08:00','RPTPEL2','RPTSLS','KREDIT','1201','PUSAT')")
        ' In May RPTBRG goes out 5 on credit and 2 for cash; RPTSI2's 7 go out in June.
        Query("insert into trsidetail (kodesi, kodebarang, qty, satuan, hargasatuan, hargatotal, hbkonversi, kodelokasi) values " &
              "('RPTSI1','RPTBRG',5,'PCS',100,500,100,'GDNG03'), ('RPTSI3','RPTBRG',2,'PCS',100,200,100,'GDNG03'), ('RPTSI2','RPTBRG',7,'PCS',100,700,100,'GDNG03')")
        Query("insert into trsrheader (kodesr, tanggalfaktur, kodepelanggan, kodesi, kodesales, total) values ('RPTSR1','2031-05-31 15:00','RPTPEL','RPTSI1','RPTSLS',50), ('RPTSR2','2031-06-01','RPTPEL2','RPTSI2','RPTSLS',70)")
        ' RPTSH1 pays 300 of RPTSI1 into account 1102 on 31 May.
        Query("insert into trshheader (kodesh, tanggal, bayar, kodeakun) values ('RPTSH1','2031-05-31 17:00',300,'1102'), ('RPTSH2','2031-06-01',100,'1102')")
        Query("insert into trshdetail (kodesh, kodesi, namapelanggan, bayar, kodeakun) values ('RPTSH1','RPTSI1','RPT PELANGGAN',300,'1201'), ('RPTSH2','RPTSI2','RPT PELANGGAN DUA',100,'1201')")
        Query("insert into trjurnalheader (kodejurnal, tanggal, keterangan, subjek) values ('RPTJU1','2031-05-31 15:00','RPT','RPT'), ('RPTJU2','2031-06-01','RPT','RPT')")
        ' Each journal is balanced, with 6101 debited and 1101 credited.
        Query("insert into trjurnaldetail (kodejurnal, kodeakun, D, K) values ('RPTJU1','6101',700,0), ('RPTJU1','1101',0,700), ('RPTJU2','6101',900,0), ('RPTJU2','1101',0,900)")
        Login("ADMIN", "admin")
    End Sub

    <OneTimeTearDown>
    Public Sub Bersih()
        For Each t In {"mssupplier kodesupplier", "mspelanggan kodepelanggan", "mssales kodesales", "msbarang kodebarang", "trpiheader kodepi",
                       "trpidetail kodepi", "trprheader kodepr", "trsiheader kodesi", "trsidetail kodesi", "trsrheader kodesr", "trshheader kodesh",
                       "trshdetail kodesh", "trjurnalheader kodejurnal", "trjurnaldetail kodejurnal"}
            ' Each entry is 'table column', split on the space, and every row whose code starts
            ' with RPT is deleted.
            Query("delete from " & t.Split(" "c)(0) & " where " & t.Split(" "c)(1) & " like 'RPT%'")
        Next
    End Sub

    ''' <summary>
    ''' Each case gives the ribbon item, the filter screen's type, a navbar item index, an optional
    ''' 'CHECKBOX:value' filter, the key column with the codes expected in it, and the summed column
    ''' with its total. Worked totals: purchases 1000 + 500 = 1500; stock balance 40 + 10 − 5 − 2 =
    ''' 43; receivables 500 − 50 − 300 = 150, plus the opening 400 = 550.
    ''' </summary>
    Public Shared Function GridReports() As IEnumerable(Of TestCaseData)
        ' c gives each case a name so it appears by that name in the test list.
        Dim c = Function(nama As String, item As Func(Of Form1, BarItem), layar As Type, tab As Integer, pilih As String, kunci As String, ada As String, jumlah As String, nilai As Decimal) _
                    New TestCaseData(item, layar, tab, pilih, kunci, ada, jumlah, nilai).SetName(nama)
        Return {
            c("Pembelian", Function(f) f.BRLPRPEMBELIAN, GetType(FFILTERLAPORANPEMBELIAN), 0, "", "kodepi", "RPTPI1 RPTPI3", "total", 1500),
            c("PembelianPerBarang", Function(f) f.BRLPRPEMBELIAN, GetType(FFILTERLAPORANPEMBELIAN), 1, "CHBARANG:RPTBRG", "kodepi", "RPTPI1", "hargatotal", 1000),
            c("ReturPembelian", Function(f) f.BRLPRPEMBELIAN, GetType(FFILTERLAPORANPEMBELIAN), 2, "", "kodepr", "RPTPR1", "total", 100),
            c("Penjualan", Function(f) f.BRLPRPENJUALAN, GetType(FFILTERLAPORANPENJUALAN), 0, "", "kodesi", "RPTSI1 RPTSI3", "total", 700),
            c("PenjualanPerBarang", Function(f) f.BRLPRPENJUALAN, GetType(FFILTERLAPORANPENJUALAN), 1, "CHBARANG:RPTBRG", "kodesi", "RPTSI1 RPTSI3", "qty", 7),
            c("ReturPenjualan", Function(f) f.BRLPRPENJUALAN, GetType(FFILTERLAPORANPENJUALAN), 2, "", "kodesr", "RPTSR1", "total", 50),
            c("AllPenjualan", Function(f) f.BarButtonItem1, GetType(ALLPENJUALAN), 0, "", "kodesi", "RPTSI1 RPTSI3", "total", 700),
            c("MutasiStock", Function(f) f.BRLPRSTOCK, GetType(FFILTERLAPORANSTOCK), 0, "CHBARANG:RPTBRG", "KodeTransaksi", "RPTPI1 RPTSI1 RPTSI3", "total", 300),
            c("SaldoStock", Function(f) f.BRLPRSTOCK, GetType(FFILTERLAPORANSTOCK), 1, "CHBARANG:RPTBRG", "kodebarang", "RPTBRG", "saldo", 43),
            c("Jurnal", Function(f) f.BRLPRAKUNTANSI, GetType(FFILTERLAPORANAKUNTANSI), 0, "CHAKUN:6101", "kodeph", "RPTJU1", "debet", 700),
            c("RekapPerAkun", Function(f) f.BRLPRAKUNTANSI, GetType(FFILTERLAPORANAKUNTANSI), 1, "CHAKUN:6101", "kodeakun", "6101", "debet", 700),
            c("Piutang", Function(f) f.BRLPRPIUTANG, GetType(FFILTERLAPORANPIUTANG), 0, "", "kodesi", "RPTSI1 RPTPA2", "sisa", 550),
            c("PembayaranPiutang", Function(f) f.BRLPRPIUTANG, GetType(FFILTERLAPORANPIUTANG), 1, "CHPELANGGAN:RPTPEL", "kodesh", "RPTSH1", "bayar", 300),
            c("Pengiriman", Function(f) f.BRLPRPENGIRIMAN, GetType(FFILTERLAPORANPENGIRIMAN), 0, "", "kodesi", "RPTSI1 RPTSI3", "qty", 7)}
    End Function

    ''' <summary>The grid reports: period (and report, filter) chosen, PREVIEW shows the period's rows and their total.</summary>
    <TestCaseSource(NameOf(GridReports))>
    Public Sub GridReportShowsThePeriodWithItsTotal(item As Func(Of Form1, BarItem), layar As Type, tab As Integer, pilih As String, kunci As String, ada As String, jumlah As String, nilai As Decimal)
        Click(item(MainForm()))
        ' Single requires exactly one visible screen of the case's type.
        Dim f = Application.OpenForms.Cast(Of Form)().Single(Function(x) x.Visible AndAlso x.GetType() Is layar)
        Kontrol(Of DateTimePicker)(f, "DRTANGGAL").Value = Dari
        Kontrol(Of DateTimePicker)(f, "SAMPAITANGGAL").Value = Sampai
        ' A nonzero tab clicks that item of the first navbar group; 0 leaves the report the screen
        ' opens with.
        If tab > 0 Then Kontrol(Of DevExpress.XtraNavBar.NavBarControl)(f, "NavBarControl1").Groups(0).ItemLinks(tab).PerformClick()
        If pilih <> "" Then
            ' The check box enables the filter, and its lookup has the same name with CH replaced
            ' by LOOKUP, for example CHBARANG and LOOKUPBARANG.
            Kontrol(Of CheckBox)(f, pilih.Split(":"c)(0)).Checked = True
            Kontrol(Of DevExpress.XtraEditors.LookUpEdit)(f, pilih.Split(":"c)(0).Replace("CH", "LOOKUP")).EditValue = pilih.Split(":"c)(1)
        End If
        ' A preview is recognised by a title ending in the period as dd-MM-yyyy; the list taken
        ' before Button1 ensures only a newly opened preview counts.
        Dim preview = Function() Application.OpenForms.Cast(Of Form)().Where(Function(p) p.Text.StartsWith("Print Preview") AndAlso p.Text.EndsWith("01-05-2031 S/D 31-05-2031")).ToList()
        Dim sebelum = preview()
        Kontrol(Of Button)(f, "Button1").PerformClick()
        Pump()
        Dim view = CType(Kontrol(Of DevExpress.XtraGrid.GridControl)(f, "GridControl1").MainView, DevExpress.XtraGrid.Views.Grid.GridView)
        ' The distinct codes are compared as a set, so several rows from one document and the row
        ' order do not matter.
        Dim kode = Enumerable.Range(0, view.RowCount).Select(Function(i) CStr(view.GetRowCellValue(i, kunci))).Distinct()
        Assert.That(kode, [Is].EquivalentTo(ada.Split(" "c)))
        ' The column's first summary is the total shown under the grid.
        Assert.That(CDec(view.Columns(jumlah).Summary(0).SummaryValue), [Is].EqualTo(nilai))
        Dim baru = preview().Except(sebelum).ToList()
        Assert.That(baru, Has.Count.EqualTo(1), "no print preview")
        baru(0).Close()
        Kontrol(Of Button)(f, "Button2").PerformClick()
    End Sub

    ''' <summary>RPTSI1 (500) cut by the return RPTSR1 (50) and paid 300: the invoice editor's Piutang label and the
    ''' payment screen count the return as LAPORAN PIUTANG does (150 due, 550 with the opening receivable).</summary>
    <Test>
    Public Sub AReceivableCutByAReturnIsTheSameOnTheInvoiceEditorAndThePaymentScreen()
        Click(MainForm().BRPENJUALAN)
        Click(Opened(Of FLISTPENJUALAN)().brtambah)
        Dim si = Opened(Of FEDITPENJUALAN)()
        si.lookupsupplier.Text = "RPT PELANGGAN"
        Pump()
        ' 550 is RPTSI1's 500 less the 50 return and the 300 paid, plus the opening 400 of RPTPA2;
        ' RPTSI3 is TUNAI and adds nothing.
        Assert.That(si.lblpiutang.Text, [Is].EqualTo("550"))
        si.Close()
        Dim sh = SalesTests.Pembayaran("RPTSI1")
        ' The payment screen proposes the 150 still due on RPTSI1.
        Assert.That(sh.txtnominalbayar.Text, [Is].EqualTo("150"))
        sh.Close()
    End Sub

    <Test>
    Public Sub HutangReportPrintsThePeriodsUnpaidPurchasesAndOpeningPayables()
        Click(MainForm().BRLPRHUTANG)
        Dim f = Opened(Of FFILTERLAPORANHUTANG)()
        f.DRTANGGAL.Value = Dari
        f.SAMPAITANGGAL.Value = Sampai
        ' Button3 prints the period's payable report to a file, which Dicetak returns as text.
        Dim teks = Dicetak("LAPORANHUTANGPERIODE", Sub() f.Button3.PerformClick())
        ' RPTPI3 is paid, and RPTPI0 and RPTPI2 fall outside May.
        Assert.That(teks, Does.Contain("RPTPI1").And.Contain("RPTPA1").And.Not.Contain("RPTPI0").And.Not.Contain("RPTPI2").And.Not.Contain("RPTPI3"))
        ' RPTPI1's 1,000 less the return RPTPR1 that cuts it, and the opening 300.
        Assert.That(teks, Does.Match("TOTAL +1,200\s"))
        f.Button2.PerformClick()
    End Sub

    ''' <summary>BarButtonItem48 shows the daily closing to the OWNER, then closes Form1 (kept open here by a FIFO finding).</summary>
    <Test>
    Public Sub OwnersDailyClosingPrintsTheDay()
        ' Seeded only for the closing's FIFO check; the Finally removes it whatever the outcome.
        Query("insert into trsiheader (kodesi, tanggalfaktur) values ('RPTFIFO', '2030-01-01')")
        Query("insert into trsidetail (kodesi, kodebarang, qty, hbkonversi, tutuphpp) values ('RPTFIFO','RPTBRG',1,1000,1)")
        Dim teks As String
        Try
            ' WhenDialog handles the TUTUPBUKUHARIAN dialog when it appears: the day is set to 31
            ' May before Button3 and then Button2 are pressed.
            WhenDialog(Of TUTUPBUKUHARIAN)(Sub(t)
                                              t.DTTANGGAL.Value = Sampai
                                              t.Button3.PerformClick()
                                              t.Button2.PerformClick()
                                          End Sub)
            teks = Dicetak("LAPORANHARIANOWNER", Sub() Click(MainForm().BarButtonItem48))
        Finally
            Query("delete from trsidetail where kodesi='RPTFIFO'")
            Query("delete from trsiheader where kodesi='RPTFIFO'")
        End Try
        Assert.That(MainForm().IsDisposed, [Is].False)
        Assert.That(Messages.Last(), Does.Contain("Validasi FIFO"))
        ' Only RPT PELANGGAN traded on 31 May; RPT PELANGGAN DUA's documents are in June.
        Assert.That(teks, Does.Contain("31-May-2031").And.Contain("RPT PELANGGAN").And.Not.Contain("RPT PELANGGAN DUA"))
        ' Sales 500 + 200, return 50, payment 300 (into Bank; the cash sale's 200 into Kas) of RPT SALES that day.
        Assert.That(teks, Does.Match("RPT SALES +700 +50 +300\s").And.Match("Bank +300\s").And.Match("Kas +200\s").And.Match("TOTAL NAMA AKUN +500\s"))
    End Sub

    Private Shared Function Kontrol(Of T As Control)(f As Form, nama As String) As T
        ' Controls.Find also searches nested containers; Single fails unless exactly one control
        ' has the name.
        Return CType(f.Controls.Find(nama, True).Single(), T)
    End Function

    ''' <summary>The text of the file the action prints into the print folder for that report.</summary>
    Private Shared Function Dicetak(laporan As String, cetak As Action) As String
        ' Printed files are looked for under the test run's base folder; CreateDirectory does
        ' nothing if the folder already exists.
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "print")
        Directory.CreateDirectory(folder)
        ' Files already present are recorded first, so only the file this action writes counts;
        ' the pattern is the report name followed by an underscore.
        Dim sebelum = Directory.GetFiles(folder, laporan & "_*")
        cetak()
        Dim baru = Directory.GetFiles(folder, laporan & "_*").Except(sebelum).ToList()
        Assert.That(baru, Has.Count.EqualTo(1), laporan & " not printed")
        Return File.ReadAllText(baru(0))
    End Function
End Class
End Namespace
