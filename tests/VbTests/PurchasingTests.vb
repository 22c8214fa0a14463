' NUnit tests drive the purchasing screens from the main form's ribbon as a user would, then check
' the database rows that each save leaves behind. Each test logs in, opens a list or editor and
' fills its boxes. It raises key, mouse and leave events through the private helpers at the end,
' which call Control's protected On methods by reflection and pump the message loop after each
' one. A one-time setup seeds four PBL items with their unit conversions. Several tests also write
' header and detail rows straight into the tables before driving a screen, and the teardown closes
' stray windows so the next test starts from the main form.
Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Grid

Namespace TALDEDOR
''' <summary>Purchasing: orders, invoices, returns, batch numbers, opening debts and the lists, from the ribbon.</summary>
<TestFixture>
Public Class PurchasingTests

    <OneTimeSetUp>
    Public Sub Items()
        ' Rows from an earlier run are removed first, conversions before their items, so the fixed
        ' PBL codes can be inserted again.
        Query("delete from msbarangkonversi where kodebarang like 'PBL%'")
        Query("delete from msbarang where kodebarang like 'PBL%'")
        ' Four items share one supplier and the same accounts; only PBL0000004 is flagged 'Y' for
        ' batch numbers, and it is the item the batch test picks.
        Query("insert into msbarang (kodebarang, barcode, namabarang, satuan, hpp, ppn, aktif, jenis, kodesupplier, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, batchnumber) values " &
              "('PBL0000001','PBL1','BELI UJI SATU','PCS',5000,'N','AKTIF','BARANG','SUP001','4101','5101','1301','N')," &
              "('PBL0000002','PBL2','BELI UJI DUA','PCS',5000,'N','AKTIF','BARANG','SUP001','4101','5101','1301','N')," &
              "('PBL0000003','PBL3','BELI UJI TIGA','PCS',5000,'N','AKTIF','BARANG','SUP001','4101','5101','1301','N')," &
              "('PBL0000004','PBL4','BELI UJI BATCH','PCS',7000,'N','AKTIF','BARANG','SUP001','4101','5101','1301','Y')")
        ' A BOX is 10 PCS and costs 48000 to buy, below 10 × 5000, so an order total of 86400
        ' shows the BOX price was used; items 3 and 4 have only PCS.
        Query("insert into msbarangkonversi (kodebarang, satuan, konversi, hbkonversi, hjkonversi, kodetingkat) values " &
              "('PBL0000001','PCS',1,5000,6000,'T00001'),('PBL0000001','BOX',10,48000,60000,'T00001')," &
              "('PBL0000002','PCS',1,5000,6000,'T00001'),('PBL0000002','BOX',10,48000,60000,'T00001')," &
              "('PBL0000003','PCS',1,5000,6000,'T00001'),('PBL0000004','PCS',1,7000,9000,'T00001')")
    End Sub

    ''' <summary>A failed test leaves no editor or picker open.</summary>
    <TearDown>
    Public Sub CloseWhatIsLeftOpen()
        ' ToList takes a snapshot, because closing a form removes it from OpenForms while the loop
        ' runs; MDI children and the main Form1 are left open.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.MdiParent Is Nothing AndAlso TypeOf x IsNot Form1).ToList()
            f.Close()
        Next
        ' Lets the close events finish before the next test begins.
        Pump()
    End Sub

    <Test>
    Public Sub PurchaseOrderIsSavedFromItsList()
        Login("ADMIN", "admin")
        Click(MainForm().BRORDERPEMBELIAN)
        Dim list = Opened(Of FLISTORDERPEMBELIAN)()
        Click(list.brtambah)
        Dim po = Opened(Of FEDITORDERPEMBELIAN)()
        Dim kodepo = po.txtkodepo.Text
        ' The supplier is chosen by its display name; the header check below expects it stored as
        ' the code SUP001.
        po.lookupsupplier.EditValue = "SUPPLIER UMUM"
        po.LookUpEdit1.EditValue = "GDNG03"
        po.txtnmbarang.Text = "uji satu"
        ' Enter in the name box opens the FLISTBARANGBELI picker, where the PBL0000001 row is
        ' double-clicked to fill the line boxes.
        Enter(po.txtnmbarang)
        DoubleClickRow(Opened(Of FLISTBARANGBELI)().GridView1, "KodeBarang", "PBL0000001")
        po.txtqty.Text = "2"
        po.cbosatuan.Text = "BOX"
        po.txtdiskon1.Text = "10"
        ' Enter on txtpotongan adds the line: 2 BOX × 48000 = 96000, less 10% = 86400.
        Enter(po.txtpotongan)
        po.txtbiaya.Text = "1000"
        po.Button1.PerformClick()
        Pump()

        ' Expected header: subtotal 86400 from the one line plus biaya 1000 gives total 87400; the
        ' shown messages are attached to the first assertion to explain a failed save.
        Dim h = Query("select kodesupplier, status, subtotal, biaya, total, kodedivisi from trpoheader where kodepo = @p0", kodepo)
        Assert.That(h.Rows.Count, [Is].EqualTo(1), String.Join(" | ", Messages))
        Assert.That(h.Rows(0).ItemArray, [Is].EqualTo(New Object() {"SUP001", "ORDER", 86400D, 1000D, 87400D, "PUSAT"}))
        Dim d = Query("select kodebarang, qty, satuan, hargasatuan, diskon1, hargatotal, konversi, kodelokasi from trpodetail where kodepo = @p0", kodepo)
        Assert.That(d.Rows.Count, [Is].EqualTo(1))
        ' konversi 10 comes from the BOX conversion row, and kodelokasi comes from the warehouse
        ' chosen in LookUpEdit1.
        Assert.That(d.Rows(0).ItemArray, [Is].EqualTo(New Object() {"PBL0000001", 2D, "BOX", 48000D, 10D, 86400D, 10D, "GDNG03"}))
        ' A successful save closes the editor, and the refreshed list shows the new code.
        Assert.That(po.IsDisposed, [Is].True)
        Assert.That(Codes(list.GridView1, "kodepo"), Has.Member(kodepo))
    End Sub

    ''' <summary>10 PCS in stock at 5000; the order's 2 BOX (20 PCS) for 86400 make the average (50000 + 86400) / 30, and an edit of the invoice its own.</summary>
    <Test>
    Public Sub OrderBecomesAnInvoiceWithStockFifoAndHpp()
        ' A KREDIT invoice from the day before gives PBL0000002 10 PCS at 5000 in GDNG03, the
        ' earlier stock the new invoice is averaged against.
        Query("insert into trpiheader (kodepi, kodeasli, tanggalcreated, tanggalfaktur, kodesupplier, status, netto, kodedivisi) values ('PIBL-AWAL','F-AWAL',now() - interval 1 day,now() - interval 1 day,'SUP001','KREDIT',50000,'PUSAT')")
        Query("insert into trpidetail (kodepi, kodebarang, qty, satuan, hargasatuan, hargatotal, PPN, konversi, kodelokasi) values ('PIBL-AWAL','PBL0000002',10,'PCS',5000,50000,'N',1,'GDNG03')")
        ' An open order for 2 BOX at 48000 less 10%, inserted without a kodepi, so the list may
        ' still turn it into an invoice.
        Query("insert into trpoheader (kodepo, tanggalcreated, kodesupplier, status, biaya, subtotal, pajak, total, kodedivisi) values ('POBL-UJI2',now(),'SUP001','ORDER',0,86400,0,86400,'PUSAT')")
        Query("insert into trpodetail (kodepo, kodebarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal, PPN, pajakdetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, kodelokasi) " &
              "values ('POBL-UJI2','PBL0000002',2,'BOX',48000,10,0,0,0,86400,'N',0,'4101','5101','1301',10,'GDNG03')")
        Login("ADMIN", "admin")
        Click(MainForm().BRORDERPEMBELIAN)
        Dim list = Opened(Of FLISTORDERPEMBELIAN)()
        ' Focus asserts the order row was found before brpembelian acts on it.
        Focus(list.GridView1, "kodepo", "POBL-UJI2")
        Click(list.brpembelian)
        Dim pi = Opened(Of FEDITPEMBELIAN)()
        Dim kodepi = pi.txtkodepo.Text
        Assert.That(kodepi, Does.StartWith("PI"))
        ' The order's single line is carried into the new invoice.
        Assert.That(pi.ListView1.Items.Count, [Is].EqualTo(1))
        pi.txtnoasli.Text = "F-BL-002"
        pi.Button1.PerformClick()
        Pump()

        ' The KREDIT invoice is expected to keep the order's 86400 as netto and to post its total
        ' to account 2101.
        Assert.That(Query("select kodeasli, kodesupplier, status, netto, kodeakuntotal from trpiheader where kodepi = @p0", kodepi).Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {"F-BL-002", "SUP001", "KREDIT", 86400D, "2101"}), String.Join(" | ", Messages))
        ' sisastock 10 and hbterakhir 5000 are the stock and last buy price before this invoice;
        ' hpp = (10 × 5000 + 86400) / 30 = 136400 / 30 = 4546.67.
        Assert.That(Query("select qty, satuan, hargatotal, konversi, sisastock, hbterakhir, hpp from trpidetail where kodepi = @p0", kodepi).Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {2D, "BOX", 86400D, 10D, 10D, 5000D, 4546.67D}))
        ' The new FIFO layer holds the 20 PCS at their own cost, 86400 / 20 = 4320 a unit, not at
        ' the average.
        Assert.That(Query("select kodelokasi, qty_awal, qty_sisa, hpp_unit from trfifo_layer where source_type = 'PEMBELIAN' and source_no = @p0", kodepi).Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {"GDNG03", 20D, 20D, 4320D}))
        Assert.That(Query("select qty_in, nilai_in from trstock_movement where transaksi_type = 'PEMBELIAN' and transaksi_no = @p0", kodepi).Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {20D, 86400D}))
        ' 10 PCS from PIBL-AWAL plus the 20 PCS of this invoice.
        Assert.That(Scalar("select sum(Qtyk) from vwpersediaanbaranghargajual where kodebarang = 'PBL0000002'"), [Is].EqualTo(30D))
        Assert.That(Scalar("select hpp from msbarang where kodebarang = 'PBL0000002'"), [Is].EqualTo(4546.67D))
        ' The order now records its invoice, and the second attempt below is refused with a
        ' message naming that same code.
        Assert.That(Scalar("select kodepi from trpoheader where kodepo = 'POBL-UJI2'"), [Is].EqualTo(kodepi))

        ' The order, now invoiced, is not turned into a second invoice.
        Focus(list.GridView1, "kodepo", "POBL-UJI2")
        Click(list.brpembelian)
        Assert.That(Messages.Last(), Does.Contain("sudah menjadi pembelian " & kodepi))
        Assert.That(Opened(Of FEDITPEMBELIAN)(), [Is].Null)

        ' Edited to 50000 a BOX (90000 the line): the average starts again from the 10 PCS at 5000, (50000 + 90000) / 30.
        Click(MainForm().BRPEMBELIAN)
        Dim pil = Opened(Of FLISTPEMBELIAN)()
        Focus(pil.GridView1, "kodepi", kodepi)
        Click(pil.bredit)
        pi = Opened(Of FEDITPEMBELIAN)()
        ' Selecting the line and double-clicking it loads the line back into the boxes for
        ' editing.
        pi.ListView1.Items(0).Selected = True
        Raise(pi.ListView1, "OnDoubleClick", EventArgs.Empty)
        ' 2 BOX × 50000 = 100000, less the order's 10% = 90000.
        pi.txtharga.Text = "50000"
        Enter(pi.txtpotongan)
        pi.Button1.PerformClick()
        Pump()
        ' sisastock stays 10, so the edited invoice does not count its own 20 PCS as earlier
        ' stock.
        Assert.That(Query("select hargatotal, sisastock from trpidetail where kodepi = @p0", kodepi).Rows(0).ItemArray, [Is].EqualTo(New Object() {90000D, 10D}))
        Assert.That(Scalar("select hpp from msbarang where kodebarang = 'PBL0000002'"), [Is].EqualTo(4666.67D))
    End Sub

    <Test>
    Public Sub PurchaseReturnTakesTheItemBackOutOfStock()
        ' An invoice of 5 PCS at 5000 (25000) for PBL0000003, which the return will cut.
        Query("insert into trpiheader (kodepi, kodeasli, tanggalcreated, tanggalfaktur, kodesupplier, status, netto, kodedivisi) values ('PIBL-RET','F-RET',now(),now(),'SUP001','KREDIT',25000,'PUSAT')")
        Query("insert into trpidetail (kodepi, kodebarang, qty, satuan, hargasatuan, hargatotal, PPN, konversi, kodelokasi) values ('PIBL-RET','PBL0000003',5,'PCS',5000,25000,'N',1,'GDNG03')")
        Login("ADMIN", "admin")
        Click(MainForm().BRRETURPEMBELIAN)
        Dim list = Opened(Of FLISTRETURPEMBELIAN)()
        Click(list.brtambah)
        Dim pr = Opened(Of FEDITRETURPEMBELIAN)()
        Dim kodepr = pr.txtkodepo.Text
        pr.lookupsupplier.EditValue = "SUP001"
        ' With CheckBox1 ticked, the return is tied to the invoice picked in LookUpEdit1.
        pr.CheckBox1.Checked = True
        pr.LookUpEdit1.EditValue = "PIBL-RET"
        pr.txtnmbarang.Text = "uji tiga"
        Enter(pr.txtnmbarang)
        ' The return picker lists the item per invoice; the detail row expected below carries
        ' PIBL-RET's price of 5000 and its GDNG03.
        DoubleClickRow(Opened(Of FLISTBARANGRETURBELI)().GridView1, "KodePI", "PIBL-RET")
        pr.txtqty.Text = "2"
        Enter(pr.txtpotongan)
        pr.Button1.PerformClick()
        Pump()

        ' 2 PCS × 5000 = 10000, posted to account 2101.
        Assert.That(Query("select kodesupplier, subtotal, total, kodeakunretur from trprheader where kodepr = @p0", kodepr).Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {"SUP001", 10000D, 10000D, "2101"}), String.Join(" | ", Messages))
        Assert.That(Query("select kodebarang, qty, satuan, hargasatuan, hargatotal, konversi, kodelokasi from trprdetail where kodepr = @p0", kodepr).Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {"PBL0000003", 2D, "PCS", 5000D, 10000D, 1D, "GDNG03"}))
        ' 5 PCS bought less 2 returned leaves 3.
        Assert.That(Scalar("select sum(Qtyk) from vwpersediaanbaranghargajual where kodebarang = 'PBL0000003'"), [Is].EqualTo(3D))
        ' The stock screen's FIFO layers agree with the stock card, and the cut invoice owes the rest.
        Assert.That(Scalar("select sum(qty_sisa) from trfifo_layer where kodebarang = 'PBL0000003'"), [Is].EqualTo(3D))
        ' 25000 less the 10000 return = 15000.
        Assert.That(Scalar("select netto from vwhutangdasar2 where kodepi = 'PIBL-RET'"), [Is].EqualTo(15000D))
        Assert.That(Codes(list.GridView1, "kodepr"), Has.Member(kodepr))
        ' A supplier with no credit invoice: the cut-invoice box ticked, the return is saved without one.
        Query("delete from mssupplier where kodesupplier = 'SUPRET2'; insert into mssupplier (kodesupplier, namasupplier) values ('SUPRET2', 'SUPPLIER TANPA FAKTUR')")
        Click(list.brtambah)
        pr = Opened(Of FEDITRETURPEMBELIAN)()
        kodepr = pr.txtkodepo.Text
        pr.lookupsupplier.EditValue = "SUPRET2"
        pr.CheckBox1.Checked = True
        ' Saved with no invoice picked and no line entered.
        pr.Button1.PerformClick()
        Pump()
        ' kodepi is stored as an empty string, not left null.
        Assert.That(Query("select kodesupplier, kodepi from trprheader where kodepr = @p0", kodepr).Rows(0).ItemArray, [Is].EqualTo({"SUPRET2", ""}))
    End Sub

    <Test>
    Public Sub BatchNumbersOfABatchItemAreKeptWithTheInvoice()
        Login("ADMIN", "admin")
        Click(MainForm().BRPEMBELIAN)
        Click(Opened(Of FLISTPEMBELIAN)().brtambah)
        Dim pi = Opened(Of FEDITPEMBELIAN)()
        Dim kodepi = pi.txtkodepo.Text
        pi.lookupsupplier.EditValue = "SUP001"
        pi.LookUpEdit1.EditValue = "GDNG03"
        pi.txtnoasli.Text = "F-BL-BATCH"
        pi.txtnmbarang.Text = "uji batch"
        Enter(pi.txtnmbarang)
        DoubleClickRow(Opened(Of FLISTBARANGBELI)().GridView1, "KodeBarang", "PBL0000004")
        ' In PCS, konversi is 1 and the line is 5 × 7000 = 35000.
        pi.cbosatuan.Text = "PCS"
        pi.txtqty.Text = "5"
        ' For this item, adding the line first opens the batch number form with the item already
        ' chosen.
        Enter(pi.txtpotongan)
        Dim batch = Opened(Of FEDITBATCHNUMBERBELI)()
        Assert.That(batch, [Is].Not.Null, "no batch number form")
        Assert.That(batch.lpbarang.EditValue, [Is].EqualTo("PBL0000004"))
        ' A line without its batch number is refused.
        batch.txtqty.Text = "3"
        Enter(batch.txtqty)
        Assert.That(Messages.Last(), Does.Contain("Batch Number Kosong!"))
        ' The batch quantities 3 + 2 add up to the line's 5 PCS; each entry is 'batch:qty', split
        ' on the colon.
        For Each b In {"BL-001:3", "BL-002:2"}
            batch.txtbatchnumber.Text = b.Split(":"c)(0)
            batch.txtqty.Text = b.Split(":"c)(1)
            Enter(batch.txtqty)
        Next
        ' After BarButtonItem1, the invoice holds the single line again.
        Click(batch.BarButtonItem1)
        Assert.That(pi.ListView1.Items.Count, [Is].EqualTo(1))
        pi.Button1.PerformClick()
        Pump()

        ' Ordered by id, so the batches are expected in the order they were entered.
        Dim rows = Query("select batchnumber, qty, satuan, konversi from msbarangbatchnumber where kodetransaksi = @p0 and kodebarang = 'PBL0000004' order by id", kodepi)
        Assert.That(rows.Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray),
                    [Is].EqualTo({New Object() {"BL-001", 3D, "PCS", 1D}, New Object() {"BL-002", 2D, "PCS", 1D}}), String.Join(" | ", Messages))
        Assert.That(Query("select qty, hargatotal from trpidetail where kodepi = @p0", kodepi).Rows(0).ItemArray, [Is].EqualTo(New Object() {5D, 35000D}))
        ' The invoice's FIFO layer starts at the full 5 PCS.
        Assert.That(Scalar("select qty_awal from trfifo_layer where source_no = @p0", kodepi), [Is].EqualTo(5D))
    End Sub

    <Test>
    Public Sub OpeningDebtIsSavedAndCanBeCorrectedBeforeSaving()
        ' An accounting user: the item has no rights key, so the AKUNTANSI page is all it takes.
        Query("delete from mspengguna where kodepengguna = 'AKUN1'; delete from modul_akses where kodepengguna = 'AKUN1'")
        ' The user and its access row are recreated on each run; LIHAT 1 on AKUNTANSI is the only
        ' right granted.
        Query("insert into mspengguna (kodepengguna, namapengguna, password, hakakses, kodedivisi) values ('AKUN1', 'AKUN1', 'rahasia', 'AKUNTANSI', 'PUSAT'); " &
              "insert into modul_akses (kodepengguna, MODUL, LIHAT) values ('AKUN1', 'AKUNTANSI', 1)")
        Login("AKUN1", "rahasia")
        Dim f As FINPUTHUTANGAWAL = Nothing
        ' InDialog opens FINPUTHUTANGAWAL from BRHUTANGAWAL and runs the steps inside it; f is
        ' kept so the test can later check that the save closed it.
        SettingsTests.InDialog(Of FINPUTHUTANGAWAL)(MainForm().BRHUTANGAWAL,
            Sub(dlg)
                f = dlg
                f.LookUppelanggan.EditValue = "SUPPLIER UMUM"
                f.LookUpAkunPiutang.EditValue = "Hutang Dagang"
                f.txtkodepi.Text = "HABL-0001"
                f.TextBox1.Text = "250000"
                ' Enter on the amount box adds the row HABL-0001 with 250000 to LW.
                Enter(f.TextBox1)
                ' A double-click takes the row back into the boxes; Enter puts it back with the new amount.
                Dim row = f.LW.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "HABL-0001")
                row.Selected = True
                Raise(f.LW, "OnDoubleClick", EventArgs.Empty)
                Assert.That(f.txtkodepi.Text, [Is].EqualTo("HABL-0001"))
                Assert.That(f.LW.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = "HABL-0001"), [Is].False)
                f.TextBox1.Text = "300000"
                Enter(f.TextBox1)
                ' LW then holds only the corrected row, and that row is what gets saved.
                f.Button1.PerformClick()
                Pump()
            End Sub)

        ' Supplier and account are stored by code, SUP001 and 2101; no original invoice number is
        ' written.
        Assert.That(Query("select kodesupplier, status, kodeakuntotal, kodeasli from trpiheader where kodepi = 'HABL-0001'").Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {"SUP001", "KREDIT", "2101", DBNull.Value}), String.Join(" | ", Messages))
        ' The total is 300000, not 250000 or their sum, because the first row was taken out before
        ' the second went in.
        Assert.That(Scalar("select total from vwpiheader where kodepi = 'HABL-0001'"), [Is].EqualTo(300000D))
        ' An opening debt adds no FIFO layer.
        Assert.That(Scalar("select count(*) from trfifo_layer where source_no = 'HABL-0001'"), [Is].EqualTo(0L))
        Assert.That(f.IsDisposed, [Is].True)

        ' Saved again with no debt account picked, the header insert fails: the invoice is rolled back, not lost.
        SettingsTests.InDialog(Of FINPUTHUTANGAWAL)(MainForm().BRHUTANGAWAL,
            Sub(dlg)
                dlg.LookUpAkunPiutang.EditValue = Nothing
                dlg.Button1.PerformClick()
                Pump()
            End Sub)
        ' concat returns the account and the total with two decimals, '2101 300000.00', unchanged
        ' by the failed save.
        Assert.That(Scalar("select concat(kodeakuntotal, ' ', total) from vwpiheader where kodepi = 'HABL-0001'"), [Is].EqualTo("2101 300000.00"))
    End Sub

    ''' <summary>A date in a closed month (mstutupbuku) is put back to today in the invoice and the return.</summary>
    <Test>
    Public Sub ClosedMonthRefusesTheInvoiceAndReturnDate()
        ' Marks January 2001 as closed; the Finally removes the mark so that it does not outlive
        ' the test.
        Query("insert into mstutupbuku (bulan, tahun) values ('01', '2001')")
        Try
            Login("ADMIN", "admin")
            Click(MainForm().BRPEMBELIAN)
            Click(Opened(Of FLISTPEMBELIAN)().brtambah)
            Dim pi = Opened(Of FEDITPEMBELIAN)()
            ' Counting the messages first limits the check to those raised by this date change.
            Dim n = Messages.Count
            pi.dttanggal.Value = #1/15/2001#
            ' The closed-month check runs when the date picker is left, so the Leave event is
            ' raised here.
            Raise(pi.dttanggal, "OnLeave", EventArgs.Empty)
            Assert.That(Messages.Skip(n), Has.Some.Contain("Sudah Terdapat Tutup Buku"))
            Assert.That(pi.dttanggal.Value.Date, [Is].EqualTo(Today))
            ' The invoice editor is closed before the return editor is checked in the same way.
            pi.Close()
            Click(MainForm().BRRETURPEMBELIAN)
            Click(Opened(Of FLISTRETURPEMBELIAN)().brtambah)
            Dim pr = Opened(Of FEDITRETURPEMBELIAN)()
            n = Messages.Count
            pr.dttanggal.Value = #1/15/2001#
            Raise(pr.dttanggal, "OnLeave", EventArgs.Empty)
            Assert.That(Messages.Skip(n), Has.Some.Contain("Sudah Terdapat Tutup Buku"))
            Assert.That(pr.dttanggal.Value.Date, [Is].EqualTo(Today))
        Finally
            Query("delete from mstutupbuku where bulan = '01' and tahun = '2001'")
        End Try
    End Sub

    <Test>
    Public Sub EachListShowsItsRows()
        ' One row is seeded for each list, each with a BL code that list must show.
        Query("insert into trpembayaranhutang (kodeph, tanggal, kodesupplier, kodepi, bayar) values ('PHBL-01', now(), 'SUP001', 'PIBL-X', 1000)")
        Query("insert into trkonsinyasimasuk (kodekonsinyasi, tanggal, kodepenitip, kodebarang, qty, satuan, harga, total) values ('KMBL-01', now(), 'PN001', 'PBL0000001', 1, 'PCS', 1000, 1000)")
        Query("insert into trpembayarankonsinyasi (kodepk, tanggal, kodepenitip, bayar) values ('PKBL-01', now(), 'PN001', 1000)")
        ' The BG is LUNAS, so it must also appear in the list of cashed BGs.
        Query("insert into trbgkeluar (kodebg, tanggalcreated, tanggaljatuhtempo, kepada, nominal, status, tanggalcair) values ('BGBL-01', now(), curdate(), 'SUP001', 1000, 'LUNAS', curdate())")
        Query("insert into trpoheader (kodepo, tanggalcreated, kodesupplier, status) values ('POBL-LIST', now(), 'SUP001', 'ORDER')")
        Query("insert into trpiheader (kodepi, kodeasli, tanggalcreated, tanggalfaktur, kodesupplier, status) values ('PIBL-LIST', 'F-LIST', now(), now(), 'SUP001', 'KREDIT')")
        Query("insert into trprheader (kodepr, tanggalcreated, tanggalfaktur, kodesupplier) values ('PRBL-LIST', now(), now(), 'SUP001')")
        Login("ADMIN", "admin")
        Dim m = MainForm()
        ' Each list must show as many rows as its table has with dlt '0', including the seeded
        ' code; the invoice list is counted from vwpiheader instead.
        Shows(Of FLISTORDERPEMBELIAN)(m.BRORDERPEMBELIAN, Function(l) l.GridView1, "select count(*) from trpoheader where dlt = '0'", "kodepo", "POBL-LIST")
        Shows(Of FLISTPEMBELIAN)(m.BRPEMBELIAN, Function(l) l.GridView1, "select count(*) from vwpiheader", "kodepi", "PIBL-LIST")
        Shows(Of FLISTRETURPEMBELIAN)(m.BRRETURPEMBELIAN, Function(l) l.GridView1, "select count(*) from trprheader", "kodepr", "PRBL-LIST")
        Shows(Of FLISTPEMBAYARANHUTANG)(m.BRPEMBAYARANHUTANG, Function(l) l.GridView1, "select count(*) from trpembayaranhutang where dlt = '0'", "kodeph", "PHBL-01")
        Shows(Of FLISTKONSINYASIMASUK)(m.BRKONSINYASI, Function(l) l.GridView1, "select count(*) from trkonsinyasimasuk where dlt = '0'", "kodekonsinyasi", "KMBL-01")
        Shows(Of FLISTPEMBAYARANKONSINYASI)(m.BRPEMBAYARANKONSINYASI, Function(l) l.GridView1, "select count(*) from trpembayarankonsinyasi where dlt = '0'", "kodepk", "PKBL-01")
        Shows(Of FLISTBGKELUAR)(m.BRLISTBGKELUAR, Function(l) l.GridView1, "select count(*) from trbgkeluar where dlt = '0'", "kodebg", "BGBL-01")
        Shows(Of FLISTPENCAIRANBGKELUAR)(m.BRLISTPENCAIRANBGKELUAR, Function(l) l.GridView1, "select count(*) from trbgkeluar where status = 'LUNAS' and dlt = '0'", "kodebg", "BGBL-01")
    End Sub

    ''' <summary>
    ''' Opens a list from its ribbon item and checks the list's grid against an SQL count and one
    ''' expected code; the view selector reaches each form's own GridView1, and the type name labels
    ''' every failure.
    ''' </summary>
    Private Shared Sub Shows(Of T As Form)(item As DevExpress.XtraBars.BarItem, view As Func(Of T, GridView), count As String, column As String, code As String)
        Click(item)
        Dim f = Opened(Of T)()
        Assert.That(f, [Is].Not.Null, GetType(T).Name & " not opened")
        Assert.That(view(f).RowCount, [Is].EqualTo(CInt(Scalar(count))), GetType(T).Name)
        Assert.That(Codes(view(f), column), Has.Member(code), GetType(T).Name)
    End Sub

    ''' <summary>
    ''' Reads the column's value for row handles 0 to RowCount − 1 in grid order, so an index in
    ''' this list is a row handle that Focus can use.
    ''' </summary>
    Private Shared Function Codes(view As GridView, column As String) As List(Of String)
        Return Enumerable.Range(0, view.RowCount).Select(Function(i) CStr(view.GetRowCellValue(i, column))).ToList()
    End Function

    Private Shared Sub Focus(view As GridView, column As String, value As String)
        ' A missing value makes IndexOf return −1; the assertion below then reports the miss
        ' instead of acting on a wrong row.
        view.FocusedRowHandle = Codes(view, column).IndexOf(value)
        Assert.That(CStr(view.GetFocusedDataRow()?(column)), [Is].EqualTo(value))
    End Sub

    ''' <summary>Focuses the row whose column holds the value and double-clicks it.</summary>
    Private Shared Sub DoubleClickRow(view As GridView, column As String, value As String)
        Focus(view, column, value)
        ' The double-click is raised on the grid control's first child control, not on the view
        ' itself.
        Raise(view.GridControl.Controls(0), "OnDoubleClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Enter(box As Control)
        ' Sends the Enter key (character 13) as a key press, which is how these screens add a line
        ' or open a picker.
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>Raises a control's event as the user's key or mouse does.</summary>
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' GetMethod finds the protected On method declared on Control, and Invoke dispatches
        ' virtually, so an override in the control's own class runs and raises the event to the
        ' form's handlers. Pump lets the work those handlers start finish before the test reads
        ' any result.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
        Pump()
    End Sub
End Class
End Namespace
