' UI tests for the sales screens: orders, invoices, batch items, returns, customer payments,
' opening receivables, deletion with a passkey, collection plans and the ribbon lists.
' OneTimeSetUp seeds one customer pair and two PCS items; most tests add the rows they need with
' Query, deleting the same keys first so a repeated run starts alike. The shared helpers below
' simulate a user: Enter raises a KeyPress, PilihBarang opens a picker and chooses a grid row, and
' Baris and Kontrol locate rows and controls. The pesan counter and TearDown fail any test that
' leaves a message box it did not expect, so tests that expect one move pesan past it. Cetakan
' reads the newest print file to check what was printed.
Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraGrid

Namespace TALDEDOR
''' <summary>Sales: orders, invoices, returns, customer payments, opening receivables, RTP and the lists.</summary>
<TestFixture>
Public Class SalesTests
    ''' <summary>
    ''' Friend, so the shared helpers and other fixtures use the same keys; Siapkan prices Barang at
    ''' 12000 (cost 10000) and Barang2 at 5000 (cost 4000), both by PCS.
    ''' </summary>
    Friend Const Pelanggan = "CSLS01", Barang = "BRGSLS0001", Barang2 = "BRGSLS0002"
    ''' <summary>
    ''' The Messages count at the start of a test; a test that expects a message sets it to the
    ''' current count so TearDown looks only at later messages.
    ''' </summary>
    Private pesan As Integer

    <OneTimeSetUp>
    Public Sub Awalan()
        Siapkan()
    End Sub

    ''' <summary>A message box a job shows unasked (a swallowed error) fails the job.</summary>
    <SetUp>
    Public Sub Awal()
        pesan = Messages.Count
    End Sub

    <TearDown>
    Public Sub Akhir()
        ' Fails the test when any message was added after pesan.
        Assert.That(Messages.Skip(pesan), [Is].Empty)
    End Sub

    <Test>
    Public Sub SalesOrderIsSavedWithThePickedItem()
        Login("ADMIN", "admin")
        Click(MainForm().BRORDERPENJUALAN)
        Dim list = Opened(Of FLISTORDERPENJUALAN)()
        Click(list.brtambah)
        Dim so = Opened(Of FEDITORDERPENJUALAN)()
        so.lookupsupplier.Text = "PELANGGAN UJI JUAL"
        so.txtnmbarang.Text = "UJI JUAL"
        PilihBarang(Of FLISTBARANGJUAL)(so.txtnmbarang, "KodeBarang")
        ' 12000 is the PCS hjkonversi Siapkan gives Barang under tier T00001.
        Assert.That(so.cbosatuan.Text & " " & so.txtharga.Text, [Is].EqualTo("PCS 12000"))
        so.txtqty.Text = "3"
        ' Enter in the discount box finishes the line before the next item is picked; both passes
        ' appear as the two detail rows asserted below.
        Enter(so.txtpotongan)
        ' A second item whose unit is named as the first's takes its own price and cost.
        so.txtnmbarang.Text = "UJI KEDUA"
        PilihBarang(Of FLISTBARANGJUAL)(so.txtnmbarang, "KodeBarang", Barang2)
        Assert.That(so.cbosatuan.Text & " " & so.txtharga.Text, [Is].EqualTo("PCS 5000"))
        so.txtqty.Text = "1"
        Enter(so.txtpotongan)
        ' The code shown in the editor before saving is the key the header and lines are queried
        ' by.
        Dim kodeso = so.txtkodepo.Text
        so.Button1.PerformClick()
        Pump()
        Dim h = Query("select kodepelanggan, status, total from trsoheader where kodeso = @p0", kodeso).Rows(0)
        ' Total 41000 = 3 × 12000 + 1 × 5000, and the customer name typed maps to Pelanggan
        ' through Siapkan's row.
        Assert.That({h("kodepelanggan"), h("status"), CDec(h("total"))}, [Is].EqualTo({Pelanggan, "ORDER", 41000D}))
        Dim d = Query("select kodebarang, qty, hargasatuan, hargatotal, hbkonversi, kodelokasi from trsodetail where kodeso = @p0 order by kodebarang", kodeso)
        ' Rows come back in kodebarang order (BRGSLS0001 first), and the numbers go through CDec
        ' so they compare as Decimal with the D literals; hbkonversi is each item's PCS cost,
        ' 10000 and 4000.
        Assert.That(d.Rows.Cast(Of DataRow)().Select(Function(r) {r(0), CDec(r(1)), CDec(r(2)), CDec(r(3)), CDec(r(4)), r(5)}),
                    [Is].EqualTo({New Object() {Barang, 3D, 12000D, 36000D, 10000D, "GDNG03"}, New Object() {Barang2, 1D, 5000D, 5000D, 4000D, "GDNG03"}}))
        Assert.That(Baris(list.GridControl1, "kodeso", kodeso), [Is].GreaterThanOrEqualTo(0))
    End Sub

    <Test>
    Public Sub OrderIsInvoicedClosedAndTheInvoicePrinted()
        ' Removes any order left from a previous run before it is inserted again.
        Query("delete from trsodetail where kodeso = 'SOSLS-T02'")
        Query("delete from trsoheader where kodeso = 'SOSLS-T02'")
        Query("insert into trsoheader (kodeso, tanggalcreated, kodepelanggan, status, subtotal, total) values ('SOSLS-T02', now(), @p0, 'ORDER', 24000, 24000)", Pelanggan)
        Query("insert into trsodetail (kodeso, kodebarang, qty, satuan, hargasatuan, hargatotal, PPN, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodelokasi) " &
              "values ('SOSLS-T02', @p0, 2, 'PCS', 12000, 24000, 'N', '4101', '5101', '1301', 1, 10000, 'GDNG03')", Barang)
        ' A second line in a unit the conversion table no longer holds keeps its own conversion and cost.
        Query("insert into trsodetail (kodeso, kodebarang, qty, satuan, hargasatuan, hargatotal, PPN, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodelokasi) " &
              "values ('SOSLS-T02', @p0, 1, 'LUSIN', 60000, 60000, 'N', '4101', '5101', '1301', 12, 48000, 'GDNG03')", Barang2)
        Login("ADMIN", "admin")
        Click(MainForm().BRORDERPENJUALAN)
        Dim list = Opened(Of FLISTORDERPENJUALAN)()
        list.GridView1.FocusedRowHandle = Baris(list.GridControl1, "kodeso", "SOSLS-T02")
        Click(list.brpenjualan)
        Dim si = Opened(Of FEDITPENJUALAN)()
        ' Two entries are expected in the invoice's customer box for this order.
        Assert.That(si.kodepelanggan.Items.Count, [Is].EqualTo(2))
        si.CheckBox1.Checked = True
        Dim kodesi = si.txtkodepo.Text
        si.Button1.PerformClick()
        Pump()
        Dim h = Query("select kodepelanggan, status, kodesales from trsiheader where kodesi = @p0", kodesi).Rows(0)
        Assert.That({h(0), h(1), h(2)}, [Is].EqualTo({Pelanggan, "KREDIT", "SLS001"}))
        ' Row 0 is Barang, since rows are ordered by kodebarang; its 24000 is 2 × 12000.
        Dim d = Query("select kodebarang, qty, hargatotal, kodelokasi, hbkonversi from trsidetail where kodesi = @p0 order by kodebarang", kodesi).Rows(0)
        Assert.That({d(0), CDec(d(1)), CDec(d(2)), d(3), CDec(d(4))}, [Is].EqualTo({Barang, 2D, 24000D, "GDNG03", 10000D}))
        Assert.That(Query("select konversi, hbkonversi from trsidetail where kodesi = @p0 and kodebarang = @p1", kodesi, Barang2).Rows(0).ItemArray, [Is].EqualTo({12D, 48000D}))
        ' Invoicing marks the order FINISH and stores the new invoice code on it.
        Assert.That(Query("select status, kodesi from trsoheader where kodeso = 'SOSLS-T02'").Rows(0).ItemArray, [Is].EqualTo({"FINISH", kodesi}))
        ' The open list shows the order invoiced: HAPUS refuses it.
        list.GridView1.FocusedRowHandle = Baris(list.GridControl1, "kodeso", "SOSLS-T02")
        Assert.That(list.GridView1.GetFocusedDataRow()("status"), [Is].EqualTo("FINISH"))
        Click(list.brhapus)
        ' The refusal is a message the test expects, so pesan moves past it on the next line.
        Assert.That(Messages.Last(), Does.Contain("tidak dapat dihapus"))
        pesan = Messages.Count
        ' dlt stays "0", so the refused HAPUS left the order undeleted.
        Assert.That(Scalar("select dlt from trsoheader where kodeso = 'SOSLS-T02'"), [Is].EqualTo("0"))
        Assert.That(Cetakan("INVOICE"), Does.Contain(kodesi).And.Contain("PELANGGAN UJI JUAL"))
    End Sub

    ''' <summary>An item kept by batch number takes its batches on the invoice (FEDITBATCHNUMBERJUAL) under the invoice's number.</summary>
    <Test>
    Public Sub BatchItemIsInvoicedWithItsBatchNumbers()
        ' Clears the batch items, their units and batches, so the inserts below do not repeat
        ' rows.
        Query("delete from msbarang where kodebarang in ('BRGSLSB001', 'BRGSLSB002'); delete from msbarangkonversi where kodebarang = 'BRGSLSB001'; delete from msbarangbatchnumber where kodebarang = 'BRGSLSB001'")
        ' BRGSLSB002 is a batch item with no unit.
        Query("insert into msbarang (kodebarang, namabarang, satuan, hj, ppn, aktif, batchnumber) values ('BRGSLSB001', 'OBAT UJI BATCH', 'PCS', 5000, 'N', 'AKTIF', 'Y'), ('BRGSLSB002', 'OBAT UJI TANPA SATUAN', 'PCS', 5000, 'N', 'AKTIF', 'Y'); " &
              "insert into msbarangkonversi (kodebarang, satuan, konversi, hbkonversi, hjkonversi, kodetingkat) values ('BRGSLSB001', 'PCS', 1, 4000, 5000, 'T00001'); " &
              "insert into msbarangbatchnumber (kodetransaksi, kodebarang, batchnumber, tanggalproduksi, tanggalexpired, qty, satuan) values ('PISLS-B', 'BRGSLSB001', 'BATCH-UJI-1', '2026-01-02', '2028-03-04', 10, 'PCS')")
        Login("ADMIN", "admin")
        Click(MainForm().BRPENJUALAN)
        Click(Opened(Of FLISTPENJUALAN)().brtambah)
        Dim si = Opened(Of FEDITPENJUALAN)()
        si.lookupsupplier.Text = "PELANGGAN UJI JUAL"
        si.txtnmbarang.Text = "UJI BATCH"
        PilihBarang(Of FLISTBARANGJUAL)(si.txtnmbarang, "KodeBarang", "BRGSLSB001")
        Dim tanpaSatuan As Exception = Nothing
        WhenDialog(Of FEDITBATCHNUMBERJUAL)(Sub(b)
                                                 ' An item with no unit chosen first leaves the unit empty.
                                                 Try
                                                     b.lpbarang.EditValue = "BRGSLSB002"
                                                 Catch ex As Exception
                                                     tanpaSatuan = ex
                                                 End Try
                                                 b.lpbarang.EditValue = "BRGSLSB001"
                                                 b.txtqty.Text = "4"
                                                 Enter(b.txtqty)
                                                 Click(b.BarButtonItem1)
                                             End Sub)
        ' Leaving the quantity box is raised by hand, as a user's focus change would, so the
        ' editor reads the quantity the batch dialog put there.
        Raise(si.txtqty, "Leave", EventArgs.Empty)
        Pump(500)
        Assert.That(tanpaSatuan, [Is].Null)
        Assert.That(si.txtqty.Text, [Is].EqualTo("4"))
        Enter(si.txtpotongan)
        Dim kodesi = si.txtkodepo.Text
        si.Button1.PerformClick()
        Pump()
        Assert.That(CDec(Scalar("select qty from trsidetail where kodesi = @p0", kodesi)), [Is].EqualTo(4D))
        Dim r = Query("select batchnumber, qty, tanggalexpired from msbarangbatchnumber where kodetransaksi = @p0", kodesi).Rows(0)
        ' The batch row under the invoice's code records 4 taken out as −4 and keeps the expiry
        ' date of BATCH-UJI-1.
        Assert.That({r(0), CDec(r(1)), CDate(r(2))}, [Is].EqualTo(New Object() {"BATCH-UJI-1", -4D, #3/4/2028#}))
    End Sub

    <Test>
    Public Sub SalesReturnAgainstAnInvoiceIsSavedAndPrinted()
        Faktur("SISLS-T04", 5)
        ' The stock figure before the return; each HAPUS below must bring STOCK GUDANG back to it.
        Dim stok = StokGudang()
        Click(MainForm().BRRETURPENJUALAN)
        Click(Opened(Of FLISTRETURPENJUALAN)().brtambah)
        Dim sr = Opened(Of FEDITRETURPENJUALAN)()
        sr.lookupsupplier.Text = "PELANGGAN UJI JUAL"
        sr.CheckBox1.Checked = True
        sr.LookUpEdit1.Text = "SISLS-T04"
        PilihBarang(Of FLISTBARANGRETURJUAL)(sr.txtnmbarang, "KodeSI", "SISLS-T04")
        sr.txtqty.Text = "2"
        Enter(sr.txtpotongan)
        sr.LookUpEdit2.Text = "Piutang Dagang"
        Dim kodesr = sr.txtkodepo.Text
        ' With no sales person chosen the header is refused, and no line is stored without it.
        Dim sales = sr.lookupsales.EditValue
        sr.lookupsales.EditValue = Nothing
        sr.Button1.PerformClick()
        Pump()
        ' Moves past the refusal message so TearDown does not count it.
        pesan = Messages.Count
        Assert.That(Scalar("select count(*) from trsrdetail where kodesr = @p0", kodesr), [Is].EqualTo(0))
        sr.lookupsales.EditValue = sales
        sr.Button1.PerformClick()
        Pump()
        Dim h = Query("select kodepelanggan, kodesi, total, kodeakunretur, kodesales, kodeakuntotal from trsrheader where kodesr = @p0", kodesr).Rows(0)
        ' Total 24000 = 2 units × 12000, the invoice's price.
        Assert.That({h(0), h(1), CDec(h(2)), h(3), h(4), h(5)}, [Is].EqualTo({Pelanggan, "SISLS-T04", 24000D, "4103", "SLS001", "1201"}))
        Dim d = Query("select kodebarang, qty, hargasatuan, kodelokasi from trsrdetail where kodesr = @p0", kodesr).Rows(0)
        Assert.That({d(0), CDec(d(1)), CDec(d(2)), d(3)}, [Is].EqualTo({Barang, 2D, 12000D, "GDNG03"}))
        ' Back into the stock screen's FIFO at the item's HPP.
        Assert.That(Query("select source_type, kodelokasi, qty_sisa, hpp_unit from trfifo_layer where source_no = @p0", kodesr).Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {"RETUR_JUAL", "GDNG03", 2D, 10000D}))
        ' Its postings put that value back on the stock account, off the cost of sales.
        Assert.That(Scalar("select concat(sum(if(kodeakun = '1301', SALDOD - SALDOK, 0)), ' ', sum(if(kodeakun = '5101', SALDOD - SALDOK, 0)), ' ', sum(SALDOD - SALDOK)) from vwakunjurnalbfexport where kodeph = @p0", kodesr),
                    [Is].EqualTo("20000.00 -20000.00 0.00"))
        Assert.That(Cetakan("CETAKRETURPENJUALAN"), Does.Contain(kodesr).And.Contain("SISLS-T04"))
        ' EDIT from the list and SIMPAN again keep the account; HAPUS takes the units back out of STOCK GUDANG.
        Dim list = Opened(Of FLISTRETURPENJUALAN)()
        list.GridView1.FocusedRowHandle = Baris(list.GridControl1, "kodesr", kodesr)
        Click(list.bredit)
        ' Opens the return through EDIT and saves it unchanged, to show a second save keeps
        ' kodeakuntotal at 1201.
        Opened(Of FEDITRETURPENJUALAN)().Button1.PerformClick()
        Pump()
        Assert.That(Scalar("select kodeakuntotal from trsrheader where kodesr = @p0", kodesr), [Is].EqualTo("1201"))
        list.GridView1.FocusedRowHandle = Baris(list.GridControl1, "kodesr", kodesr)
        Click(list.brhapus)
        pesan = Messages.Count
        Assert.That(StokGudang(), [Is].EqualTo(stok))
        ' With the box left unticked the return is tied to no invoice, so no invoice's total holds it back.
        Click(MainForm().BRRETURPENJUALAN)
        list = Opened(Of FLISTRETURPENJUALAN)()
        Click(list.brtambah)
        sr = Opened(Of FEDITRETURPENJUALAN)()
        sr.lookupsupplier.Text = "PELANGGAN UJI JUAL"
        PilihBarang(Of FLISTBARANGRETURJUAL)(sr.txtnmbarang, "KodeSI", "SISLS-T04")
        ' 500 × 12000 = 6000000, a total no invoice of 5 units would allow when tied to it.
        sr.txtqty.Text = "500"
        Enter(sr.txtpotongan)
        sr.LookUpEdit2.Text = "Piutang Dagang"
        kodesr = sr.txtkodepo.Text
        sr.Button1.PerformClick()
        Pump()
        ' kodesi is empty, so concat yields "|" followed by the total 6000000.00.
        Assert.That(Scalar("select concat(kodesi, '|', total) from trsrheader where kodesr = @p0", kodesr), [Is].EqualTo("|6000000.00"))
        list.GridView1.FocusedRowHandle = Baris(list.GridControl1, "kodesr", kodesr)
        Click(list.brhapus)
        pesan = Messages.Count
        Assert.That(StokGudang(), [Is].EqualTo(stok))
    End Sub

    <Test>
    Public Sub CustomerPaymentSettlesTheInvoiceAndPrintsTheReceipt()
        Faktur("SISLS-T05", 4)
        Login("ADMIN", "admin")
        ' Pembayaran picks the invoice from the open receivables, and the amount is prefilled from
        ' it: 4 × 12000 = 48000.
        Dim sh = Pembayaran("SISLS-T05")
        Dim list = Opened(Of FLISTPEMBAYARANPIUTANG)()
        Assert.That(sh.txtnominalbayar.Text, [Is].EqualTo("48000"))
        Enter(sh.txtnominalbayar)
        Dim kodesh = sh.txtkodeph.Text
        sh.Button1.PerformClick()
        Pump()
        Dim h = Query("select bayar, kodeakun from trshheader where kodesh = @p0", kodesh).Rows(0)
        Assert.That({CDec(h(0)), h(1)}, [Is].EqualTo({48000D, "1101"}))
        Dim d = Query("select kodesi, bayar, status from trshdetail where kodesh = @p0", kodesh).Rows(0)
        ' Full payment marks both the payment line and the invoice TUNAI.
        Assert.That({d(0), CDec(d(1)), d(2)}, [Is].EqualTo({"SISLS-T05", 48000D, "TUNAI"}))
        Assert.That(Scalar("select status from trsiheader where kodesi = 'SISLS-T05'"), [Is].EqualTo("TUNAI"))
        Assert.That(Baris(list.GridControl1, "kodesh", kodesh), [Is].GreaterThanOrEqualTo(0))
        Assert.That(Cetakan("CETAKPEMBAYARAN"), Does.Contain(kodesh).And.Contain("SISLS-T05"))
    End Sub

    <Test>
    Public Sub OpeningReceivableIsSavedAsACreditInvoice()
        Query("delete from trsidetail where kodesi = 'SI0000SLS01'; delete from trsiheader where kodesi = 'SI0000SLS01'")
        Login("ADMIN", "admin")
        ' FINPUTPIUTANGAWAL is worked through InDialog; the save is pumped inside the work so it
        ' completes before the dialog closes.
        SettingsTests.InDialog(Of FINPUTPIUTANGAWAL)(MainForm().BRPIUTANGAWAL,
            Sub(f)
                f.txtkodesi.Text = "SI0000SLS01"
                f.LookUppelanggan.Text = "PELANGGAN UJI JUAL"
                f.TextBox1.Text = "1500000"
                Enter(f.TextBox1)
                f.Button1.PerformClick()
                Pump()
            End Sub)
        ' Read through vwsiheader, so the opening balance is checked as a credit invoice row of
        ' the test customer.
        Dim h = Query("select kodepelanggan, status, kodeakuntotal, total from vwsiheader where kodesi = 'SI0000SLS01'").Rows(0)
        Assert.That({h(0), h(1), h(2), CDec(h(3))}, [Is].EqualTo({Pelanggan, "KREDIT", "1201", 1500000D}))
    End Sub

    <Test>
    Public Sub ASaleIsDeletedWithThePasskeyAndNotWithAWrongOne()
        ' The item has stock (bought at its HPP), so the sale takes its unit from a FIFO layer.
        Query("insert into trpiheader (kodepi, tanggalfaktur) values ('PISLS-T09', now()); insert into trpidetail (kodepi, kodebarang, qty, satuan, hargatotal, kodelokasi) values ('PISLS-T09', @p0, 5, 'PCS', 50000, 'GDNG03')", Barang)
        Try
            Dim stok = StokGudang()
            Faktur("SISLS-T09", 1)
            Click(MainForm().BRPENJUALAN)
            Dim list = Opened(Of FLISTPENJUALAN)()
            ' The wrong key comes first, so the row is still in the grid for the right key; DLT
            ' stays "0" after "salah" and turns "1" after "hapus123".
            For Each kunci In {"salah", "hapus123"}
                list.GridView1.FocusedRowHandle = Baris(list.GridControl1, "kodesi", "SISLS-T09")
                Passkey(kunci)
                Click(list.brhapus)
                Assert.That(CStr(Scalar("select DLT from trsiheader where kodesi = 'SISLS-T09'")), [Is].EqualTo(If(kunci = "salah", "0", "1")))
            Next
            ' Exactly one "Passkey salah!" message since pesan, from the wrong key only; pesan
            ' then moves past it.
            Assert.That(Messages.Skip(pesan).Count(Function(m) m.Contains("Passkey salah!")), [Is].EqualTo(1))
            ' The deleted invoice is gone from the list's grid.
            Assert.That(Baris(list.GridControl1, "kodesi", "SISLS-T09"), [Is].EqualTo(-1))
            pesan = Messages.Count
            ' The deleted sale's unit is back in STOCK GUDANG.
            Assert.That(StokGudang(), [Is].EqualTo(stok))
        Finally
            Query("delete from trpidetail where kodepi = 'PISLS-T09'; delete from trpiheader where kodepi = 'PISLS-T09'")
        End Try
    End Sub

    <Test>
    Public Sub CollectionPlanIsMadeOfOpenInvoicesAndPrinted()
        Faktur("SISLS-T06", 3)
        Login("ADMIN", "admin")
        Click(MainForm().BRRTP)
        Dim list = Opened(Of LISTRTP)()
        Click(list.BRTAMBAH)
        Dim rtp = Opened(Of RTP)()
        ' First throws if the invoice is not listed among the collection plan's items.
        rtp.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "SISLS-T06").Checked = True
        Dim kodertp = rtp.txtkodertp.Text
        rtp.Button1.PerformClick()
        Pump()
        ' status '0' and total 36000 = 3 × 12000, the invoice's whole amount.
        Assert.That(CDec(Scalar("select total from trrtpheader where kodertp = @p0 and status = '0'", kodertp)), [Is].EqualTo(36000D))
        ' The third column is computed as bayar − returan − totalbayar in SQL; with no payment or
        ' return it equals the 36000 invoice total.
        Dim d = Query("select kodesi, totalfaktur, bayar - returan - totalbayar from trrtpdetail where kodertp = @p0", kodertp).Rows(0)
        Assert.That({d(0), CDec(d(1)), CDec(d(2))}, [Is].EqualTo({"SISLS-T06", 36000D, 36000D}))
        list.GridView1.FocusedRowHandle = Baris(list.GridControl1, "kodertp", kodertp)
        list.CETAKULANGSALESINVOICESToolStripMenuItem.PerformClick()
        Pump()
        Assert.That(Cetakan("CETAKRTP"), Does.Contain(kodertp).And.Contain("SISLS-T06"))
    End Sub

    ''' <summary>Each sales list opened from the ribbon shows the documents of its kind.</summary>
    <Test>
    Public Sub EachListShowsItsRows()
        Faktur("SISLS-T07", 1)
        ' Removes the documents of each kind a previous run left, so the inserts that follow run
        ' without repeating them.
        Query("delete from trsodetail where kodeso = 'SOSLS-T07'; delete from trsoheader where kodeso = 'SOSLS-T07'; " &
              "delete from trsrheader where kodesr = 'SRSLS-T07'; delete from trshdetail where kodesh = 'SHSLS-T07'; delete from trshheader where kodesh = 'SHSLS-T07'; " &
              "delete from trbgmasuk where kodebg = 'BGSLS-T07'; delete from trrtpheader where kodertp = 'RTSLS-T07'")
        ' Inserts one document of each kind tied to SISLS-T07 and the test customer; @p0 is
        ' Pelanggan and @p1 Barang.
        Query("insert into trsoheader (kodeso, tanggalcreated, kodepelanggan, status, total) values ('SOSLS-T07', now(), @p0, 'ORDER', 12000); " &
              "insert into trsodetail (kodeso, kodebarang, qty, satuan, hargasatuan, hargatotal, konversi, kodelokasi) values ('SOSLS-T07', @p1, 1, 'PCS', 12000, 12000, 1, 'GDNG03'); " &
              "insert into trsrheader (kodesr, tanggalfaktur, kodepelanggan, kodesi, kodesales, total) values ('SRSLS-T07', now(), @p0, 'SISLS-T07', 'SLS001', 12000); " &
              "insert into trshheader (kodesh, tanggal, bayar, kodeakun) values ('SHSLS-T07', now(), 12000, '1101'); " &
              "insert into trshdetail (kodesh, kodesi, namapelanggan, bayar, status) values ('SHSLS-T07', 'SISLS-T07', 'PELANGGAN UJI JUAL', 12000, 'TUNAI'); " &
              "insert into trbgmasuk (kodebg, tanggalcreated, tanggaljatuhtempo, nominal, kodesh, status) values ('BGSLS-T07', now(), curdate() - interval 1 day, 12000, 'SHSLS-T07', 'KREDIT'); " &
              "insert into trrtpheader (kodertp, tanggal, total, status) values ('RTSLS-T07', now(), 12000, '0')", Pelanggan, Barang)
        Dim f = MainForm()
        ' Each tuple is a ribbon item, the grid column to search, and the value that must appear
        ' in it.
        Dim daftar = {(f.BRORDERPENJUALAN, "kodeso", "SOSLS-T07"), (f.BarButtonItem40, "kodeso", "SOSLS-T07"), (f.BarButtonItem26, "kodeso", "SOSLS-T07"),
                      (f.BarButtonItem25, "kodebarang", Barang), (f.BRPENJUALAN, "kodesi", "SISLS-T07"), (f.BRPENGIRIMAN, "kodesi", "SISLS-T07"),
                      (f.BarButtonItem39, "kodesi", "SISLS-T07"), (f.BarButtonItem41, "kodepelanggan", Pelanggan), (f.BarButtonItem36, "kodepelanggan", Pelanggan),
                      (f.BarButtonItem38, "kodepelanggan", Pelanggan), (f.BRRETURPENJUALAN, "kodesr", "SRSLS-T07"), (f.BRPEMBAYARANPENJUALAN, "kodesh", "SHSLS-T07"),
                      (f.BRLISTBGMASUK, "kodebg", "BGSLS-T07"), (f.BRPENCAIRANBGMASUK, "kodebg", "BGSLS-T07"), (f.BRRTP, "kodertp", "RTSLS-T07"),
                      (f.BarButtonItem1, "kodesi", "SISLS-T07")}
        For Each x In daftar
            ' Logs in again on every pass before clicking the next ribbon item.
            Login("ADMIN", "admin")
            Click(x.Item1)
            ' The screen just opened is read as the active MDI child.
            Dim layar = f.ActiveMdiChild
            ' ALLPENJUALAN has its Button1 clicked before its grid is searched.
            If TypeOf layar Is ALLPENJUALAN Then DirectCast(layar, ALLPENJUALAN).Button1.PerformClick()
            Dim grid = Kontrol(Of GridControl)(layar)
            ' The screen's name is the failure message, naming the list that lacks the row.
            Assert.That(Baris(grid, x.Item2, x.Item3), [Is].GreaterThanOrEqualTo(0), layar.Name)
        Next
    End Sub

    ' ---- the data the sales tests share, and what a user does (SalesEditorTests uses them too) ----

    ''' <summary>The test customers (CSLS02 is the one the credit check stops) and the test items (both sold by the PCS).</summary>
    Friend Shared Sub Siapkan()
        ' Calls MainForm before any query runs.
        MainForm()
        ' Deletes both customers first, so the insert can run on every fixture start.
        Query("delete from mspelanggan where kodepelanggan in ('CSLS01','CSLS02')")
        Query("insert into mspelanggan (kodepelanggan, namapelanggan, alamat, jalursales, kodetingkat, limithari) values " &
              "('CSLS01','PELANGGAN UJI JUAL','JL. UJI 1','J001','T00001',30), ('CSLS02','PELANGGAN MENUNGGAK','','J001','T00001',30)")
        Query("delete from msbarang where kodebarang in (@p0, @p1); delete from msbarangkonversi where kodebarang in (@p0, @p1)", Barang, Barang2)
        ' kodeakunpenjualan 4101, kodeakunhpp 5101 and kodeakunpersediaan 1301 are the accounts
        ' the invoice and order rows in these tests use too.
        Query("insert into msbarang (kodebarang, namabarang, satuan, satuandefault, hj, hpp, ppn, aktif, jenis, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan) " &
              "values (@p0, 'BARANG UJI JUAL', 'PCS', 'PCS', 12000, 10000, 'N', 'AKTIF', 'BARANG', '4101', '5101', '1301'), " &
              "(@p1, 'BARANG UJI KEDUA', 'PCS', 'PCS', 5000, 4000, 'N', 'AKTIF', 'BARANG', '4101', '5101', '1301'); " &
              "insert into msbarangkonversi (kodebarang, satuan, konversi, hbkonversi, hjkonversi, kodetingkat, ID) values (@p0, 'PCS', 1, 10000, 12000, 'T00001', @p0), " &
              "(@p1, 'PCS', 1, 4000, 5000, 'T00001', @p1)", Barang, Barang2)
    End Sub

    ''' <summary>A credit invoice of the test customer: qty of the item at 12,000.</summary>
    Friend Shared Sub Faktur(kodesi As String, qty As Integer)
        ' Removes any earlier invoice with this code, lines first, then the header.
        Query("delete from trsidetail where kodesi = @p0; delete from trsiheader where kodesi = @p0", kodesi)
        Query("insert into trsiheader (kodesi, tanggalcreated, kodepelanggan, kodesales, status, tanggalfaktur, tanggaljatuhtempo, kodeakuntotal, kodedivisi) " &
              "values (@p0, now(), @p1, 'SLS001', 'KREDIT', now(), curdate(), '1201', 'PUSAT')", kodesi, Pelanggan)
        ' hargatotal is computed in SQL as @p2 × 12000, so qty 4 gives 48000.
        Query("insert into trsidetail (kodesi, kodebarang, qty, satuan, hargasatuan, hargatotal, PPN, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi, kodelokasi) " &
              "values (@p0, @p1, @p2, 'PCS', 12000, @p2 * 12000, 'N', '4101', '5101', '1301', 1, 10000, 'GDNG03')", kodesi, Barang, qty)
    End Sub

    ''' <summary>PEMBAYARAN PENJUALAN › TAMBAH, the invoice picked from the open receivables (FLISTPIUTANG).</summary>
    Friend Shared Function Pembayaran(kodesi As String) As FEDITPEMBAYARANPIUTANG
        Click(MainForm().BRPEMBAYARANPENJUALAN)
        Click(Opened(Of FLISTPEMBAYARANPIUTANG)().brtambah)
        Dim sh = Opened(Of FEDITPEMBAYARANPIUTANG)()
        ' The invoice code is typed into the box before Enter opens FLISTPIUTANG, where the row is
        ' picked by its kodesi column.
        sh.txtkodepi.Text = kodesi
        PilihBarang(Of FLISTPIUTANG)(sh.txtkodepi, "kodesi", kodesi)
        Return sh
    End Function

    ''' <summary>The test item's quantity in STOCK GUDANG (opened from the ribbon).</summary>
    Private Shared Function StokGudang() As Decimal
        Dim s = StockTests.StockGudang(Barang)
        ' QtyK of the focused row is read; a null cell counts as 0.
        Return CDec(If(s.GridView1.GetRowCellValue(s.GridView1.FocusedRowHandle, "QtyK"), 0D))
    End Function

    ''' <summary>Raises a control's event handler (OnKeyPress, OnDoubleClick, ...) as a user's key or mouse would.</summary>
    Friend Shared Sub Raise(c As Control, nama As String, e As EventArgs)
        ' Finds the non-public instance method On plus the event name that takes exactly e's type,
        ' calls it, then pumps the message queue so handlers' work completes; a control type with
        ' no such method fails here.
        c.GetType().GetMethod("On" & nama, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Pump()
    End Sub

    ''' <summary>Enter in a box, or on a grid's focused row.</summary>
    Friend Shared Sub Enter(c As Control)
        ' ChrW(13) is the Enter character; for a grid the key goes to its first child control.
        Raise(If(TypeOf c Is GridControl, c.Controls(0), c), "KeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>The row handle of the grid row whose column holds the value; -1 when none.</summary>
    Friend Shared Function Baris(grid As GridControl, kolom As String, nilai As String) As Integer
        Dim v = DirectCast(grid.MainView, Views.Grid.GridView)
        ' Rows 0 to RowCount − 1 are scanned in view order and compared as strings; the first
        ' match wins, and an empty grid returns −1.
        For h = 0 To v.RowCount - 1
            If CStr(v.GetDataRow(h)(kolom)) = nilai Then Return h
        Next
        Return -1
    End Function

    ''' <summary>The first control of type T on the form.</summary>
    Friend Shared Function Kontrol(Of T As Control)(c As Control) As T
        ' Depth-first: the control's direct children of type T come first, then each child is
        ' searched recursively; the lazy Concat stops at the first non-Nothing result and gives
        ' Nothing when none is found.
        Return c.Controls.OfType(Of T)().Concat(c.Controls.Cast(Of Control)().Select(Function(x) Kontrol(Of T)(x))).FirstOrDefault(Function(x) x IsNot Nothing)
    End Function

    ''' <summary>Enter in the editor's item box opens the picker T; Enter on the item's row there picks it.</summary>
    Friend Shared Sub PilihBarang(Of T As Form)(kotak As TextBox, kolom As String, Optional kode As String = Barang)
        Enter(kotak)
        Dim picker = Opened(Of T)()
        Dim grid = Kontrol(Of GridControl)(picker)
        ' The picker's row is chosen by the value in column kolom, which defaults to Barang.
        DirectCast(grid.MainView, Views.Grid.GridView).FocusedRowHandle = Baris(grid, kolom, kode)
        Enter(grid)
    End Sub

    ''' <summary>The newest document the report class printed into the print folder.</summary>
    Private Shared Function Cetakan(laporan As String) As String
        Dim folder = New DirectoryInfo(Path.Combine(TestContext.CurrentContext.TestDirectory, "print"))
        ' Only files named laporan_*.txt written in the last minute count, and the newest by UTC
        ' write time is taken; with no folder or no such file the result is empty text, which
        ' fails the Contain checks.
        Dim f = If(folder.Exists, folder.GetFiles(laporan & "_*.txt").Where(Function(x) x.LastWriteTime > Date.Now.AddMinutes(-1)).OrderBy(Function(x) x.LastWriteTimeUtc).LastOrDefault(), Nothing)
        Return If(f Is Nothing, "", File.ReadAllText(f.FullName))
    End Function
End Class
End Namespace
