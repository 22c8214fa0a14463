' Tests the stock screens reached from the ribbon after an admin login: stock per warehouse, the
' stock card, HPP recalculation and editing, physical counts, month closing, FIFO repair and the
' stock lists. StockGudang opens the per-warehouse stock form and focuses an item's row in
' warehouse GDNG03 through Row. Stock sums the movement ledger for the same item and warehouse, so
' the grid can be checked against the data under it. The expected figures come from either direct
' SQL on the same tables or the seeded opening count of 100 for BRG0000002 and 50 at 4000 for
' BRG0000003. Data that a test changes is removed or restored in Finally blocks where the test
' does so.
Imports System.IO

Namespace TALDEDOR
''' <summary>Stock from login and the ribbon: stock per warehouse, stock card, HPP, physical count, lists.</summary>
<TestFixture>
Public Class StockTests

    ''' <summary>STOCK GUDANG opened from the ribbon, its row of the item focused.</summary>
    Friend Shared Function StockGudang(kodebarang As String) As FSTOCKGUDANG
        Login("ADMIN", "admin")
        Click(MainForm().BRSTOCKGUDANG)
        Dim s = Opened(Of FSTOCKGUDANG)()
        ' When the item has no row in GDNG03, Row returns -1 and that becomes the focused handle.
        s.GridView1.FocusedRowHandle = Row(s.GridView1, kodebarang)
        Return s
    End Function

    Private Shared Function Row(view As DevExpress.XtraGrid.Views.Grid.GridView, kodebarang As String) As Integer
        For i = 0 To view.RowCount - 1
            ' Only the row for warehouse GDNG03 matches, so rows for the same item in other
            ' warehouses are skipped.
            If CStr(view.GetRowCellValue(i, "KodeBarang")) = kodebarang AndAlso CStr(view.GetRowCellValue(i, "kodelokasi")) = "GDNG03" Then Return i
        Next
        Return -1
    End Function

    Private Shared Function Stock(kodebarang As String) As Decimal
        ' Stock is the sum of qty_in minus qty_out. For example, 100 in and 30 out gives 70. The
        ' item needs at least one movement in GDNG03, because the sum is otherwise NULL.
        Return CDec(Scalar("select sum(qty_in - qty_out) from trstock_movement where kodebarang=@p0 and kodelokasi='GDNG03'", kodebarang))
    End Function

    <Test>
    Public Sub StockShowsPerWarehouseNowAndAsOfADate()
        Dim s = StockGudang("BRG0000003")
        Dim i = s.GridView1.FocusedRowHandle
        Assert.That(CDec(s.GridView1.GetRowCellValue(i, "QtyK")), [Is].EqualTo(Stock("BRG0000003")))
        ' As of the opening count's day: the opening stock alone, at its cost.
        WhenDialog(Of FFILTERTGL)(Sub(f)
                                      f.DateTimePicker2.Value = New Date(2000, 1, 1)
                                      f.SimpleButton1.PerformClick()
                                  End Sub)
        s.TANGGALToolStripMenuItem.PerformClick()
        Pump()
        ' The grid is reloaded by the filter, so the row index is looked up again rather than
        ' reused.
        i = Row(s.GridView1, "BRG0000003")
        Assert.That({CDec(s.GridView1.GetRowCellValue(i, "QtyK")), CDec(s.GridView1.GetRowCellValue(i, "HPP"))}, [Is].EqualTo({50D, 4000D}))
        Assert.That(CDec(s.GridView1.GetRowCellValue(Row(s.GridView1, "BRG0000002"), "QtyK")), [Is].EqualTo(100D))
    End Sub

    <Test>
    Public Sub TheStockCardRunsFromTheOpeningCountToTheStockShown()
        Dim s = StockGudang("BRG0000002")
        Dim qty = CDec(s.GridView1.GetRowCellValue(s.GridView1.FocusedRowHandle, "QtyK"))
        s.KARTUSTOCKToolStripMenuItem.PerformClick()
        Pump()
        Dim card = Opened(Of FKARTUSTOCK)().GridView1
        ' The card starts at the opening count. Its last running balance must equal the QtyK shown
        ' on the stock screen.
        Assert.That(card.GetRowCellValue(0, "KodeTransaksi"), [Is].EqualTo("HF-STOKAWAL"))
        Assert.That(CDec(card.GetRowCellValue(0, "Masuk")), [Is].EqualTo(100D))
        Assert.That(CDec(card.GetRowCellValue(card.RowCount - 1, "Saldo")), [Is].EqualTo(qty))
    End Sub

    <Test>
    Public Sub AutoHppRecomputesTheCostAndSimpanSavesIt()
        ' Setting HPP to 1 first makes the recalculation to 4000 visible in the assertions below.
        Query("update msbarang set hpp = 1 where kodebarang = 'BRG0000003'")
        Dim s = StockGudang("BRG0000003")
        s.AUTOHPPToolStripMenuItem.PerformClick()
        Assert.That(Messages.Last(), Does.Contain("AUTO HPP selesai"))
        Assert.That(CDec(s.GridView1.GetRowCellValue(Row(s.GridView1, "BRG0000003"), "HPP")), [Is].EqualTo(4000D))
        ' This button saves the grid's HPP. Only after it does msbarang hold 4000.
        s.BarButtonItem6.PerformClick()
        Pump()
        Assert.That(CDec(Scalar("select hpp from msbarang where kodebarang = 'BRG0000003'")), [Is].EqualTo(4000D))
    End Sub

    <Test>
    Public Sub CekHppShowsTheItemsDocumentsAndSavesANumberOnly()
        Dim s = StockGudang("BRG0000002")
        s.CEKHPPToolStripMenuItem.PerformClick()
        Pump()
        Dim adj = Opened(Of FADJUSTHPP)()
        Try
            Assert.That(adj.TextEdit1.Text, [Is].EqualTo("BRG0000002"))
            Assert.That(adj.GridView1.RowCount, [Is].EqualTo(CInt(Scalar("select count(*) from vw_hitung_hpp where kodebarang = 'BRG0000002'"))))
            ' The label ends with the item's current HPP of 10000, written with comma grouping and
            ' two decimals.
            Assert.That(adj.LabelControl4.Text, Does.EndWith("10,000.00"))
            adj.TXTHPP.Text = "abc"
            adj.SimpleButton1.PerformClick()
            Assert.That(Messages.Last(), Does.Contain("HPP Harus Angka"))
            ' Text that is not a number is refused and leaves the stored HPP unchanged.
            Assert.That(CDec(Scalar("select hpp from msbarang where kodebarang = 'BRG0000002'")), [Is].EqualTo(10000D))
            adj.TXTHPP.Text = "10500"
            adj.SimpleButton1.PerformClick()
            Assert.That(CDec(Scalar("select hpp from msbarang where kodebarang = 'BRG0000002'")), [Is].EqualTo(10500D))
        Finally
            adj.Close()
            ' The seeded HPP of 10000 is restored so that other tests still see it.
            Query("update msbarang set hpp = 10000 where kodebarang = 'BRG0000002'")
        End Try
    End Sub

    <Test>
    Public Sub APhysicalCountPostsTheDifferenceAndPrintsItsProof()
        ' An invoice dated at midnight after today is not in the count as of today (Go!).
        Query("insert into trpiheader (kodepi, tanggalfaktur, kodesupplier, status) values ('PISTK-BESOK', curdate() + interval 1 day, 'SUP001', 'KREDIT')")
        Query("insert into trpidetail (kodepi, kodebarang, qty, satuan, hargasatuan, hargatotal, konversi, kodelokasi) values ('PISTK-BESOK', 'BRG0000003', 7, 'PCS', 1000, 7000, 1, 'GDNG03')")
        Login("ADMIN", "admin")
        Click(MainForm().BRHITUNGFISIK)
        Dim list = Opened(Of FLISTHITUNGFISIK)()
        list.brtambah.PerformClick()
        Pump()
        Dim ed = Global.My.MyProject.Forms.FHITUNGFISIKEDIT
        ' The code is kept to find the saved rows. The start time is kept to pick out only print
        ' files written by this run.
        Dim kodehf = ed.txtkodepo.Text, start = Date.Now
        ed.Button3.PerformClick()
        Pump()
        ' The expected quantity counts only documents before tomorrow. This leaves out the invoice
        ' dated tomorrow, which is deleted straight afterwards so it cannot affect other tests.
        Dim hariIni = CDec(Scalar("select sum(saldo) from vwstockhitungfisikpertanggal where kodebarang = 'BRG0000003' and kodelokasi = 'GDNG03' and tanggalfaktur < curdate() + interval 1 day"))
        Query("delete from trpidetail where kodepi = 'PISTK-BESOK'; delete from trpiheader where kodepi = 'PISTK-BESOK'")
        For i = 0 To ed.GridView1.RowCount - 1
            If CStr(ed.GridView1.GetRowCellValue(i, "kodebarang")) = "BRG0000003" AndAlso CStr(ed.GridView1.GetRowCellValue(i, "kodelokasi")) = "GDNG03" Then
                Assert.That(CDec(ed.GridView1.GetRowCellValue(i, "qty")), [Is].EqualTo(hariIni))
                ' The counted quantity is set to the system quantity plus 4. For example, 50
                ' becomes 54, so the difference saved must be 4.
                ed.GridView1.SetRowCellValue(i, "hitung", CDec(ed.GridView1.GetRowCellValue(i, "qty")) + 4)
            End If
        Next
        ' The handler closes the proof dialog as soon as saving opens it, so the test does not
        ' stop there.
        WhenDialog(Of FCETAKBUKTIHITUNGFISIK)(Sub(x) x.Close())
        ed.Button1.PerformClick()
        Pump()
        Assert.That(CDec(Scalar("select selisih from trhitungfisikdetail where kodehf=@p0 and kodebarang='BRG0000003'", kodehf)), [Is].EqualTo(4D))
        ' Only one detail row exists for the count, so only the row changed in the grid is stored.
        Assert.That(CInt(Scalar("select count(*) from trhitungfisikdetail where kodehf=@p0", kodehf)), [Is].EqualTo(1))
        Assert.That(CDec(Scalar("select sum(qty_in) from trstock_movement where transaksi_no=@p0", kodehf)), [Is].EqualTo(4D))
        Assert.That(CInt(Scalar("select count(*) from xyz where kodetransaksi=@p0", kodehf)), [Is].EqualTo(1))
        Dim dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "print")
        ' The proof must be exactly one text file written since the start that has both the title
        ' and this count's code. Single fails on none or on several.
        Dim proof = Directory.GetFiles(dir, "*.txt").Where(Function(f) File.GetLastWriteTime(f) >= start).Select(Function(f) File.ReadAllText(f)).
            Where(Function(t) t.Contains("BUKTI HITUNG FISIK") AndAlso t.Contains(kodehf)).Single()
        Assert.That(proof, Does.Contain("BARANG STOK B").And.Contain("4.00"))
        Assert.That(list.GridView1.GetDataRow(0)("kodehf"), [Is].EqualTo(kodehf))
    End Sub

    <Test>
    Public Sub ACountInAClosedMonthIsRefused()
        Login("ADMIN", "admin")
        ' The month is two digits and the year four, the same strings later used to delete the
        ' closing row.
        Dim bulan = Format(Now, "MM"), tahun = Format(Now, "yyyy")
        Query("insert into mstutupbuku (bulan, tahun) values (@p0, @p1)", bulan, tahun)
        Try
            Click(MainForm().BRHITUNGFISIK)
            Opened(Of FLISTHITUNGFISIK)().brtambah.PerformClick()
            Pump()
            Dim ed = Global.My.MyProject.Forms.FHITUNGFISIKEDIT
            ed.GridView1.SetRowCellValue(0, "hitung", CDec(ed.GridView1.GetRowCellValue(0, "qty")) + 1)
            ed.Button1.PerformClick()
            Pump()
            Assert.That(Messages.Last(), Does.Contain("Tutup Buku"))
            ' Nothing is written for a refused count: no header exists under its code.
            Assert.That(CInt(Scalar("select count(*) from trhitungfisikheader where kodehf=@p0", ed.txtkodepo.Text)), [Is].EqualTo(0))
            ed.Close()
        Finally
            ' The limit of 1 removes only the row this test added, even if the same month was
            ' already closed before.
            Query("delete from mstutupbuku where bulan=@p0 and tahun=@p1 limit 1", bulan, tahun)
        End Try
    End Sub

    ''' <summary>10 bought at 12,000, 3 of them sold, then the invoice edited to 12,500 as FEDITPEMBELIAN saves it
    ''' (its lines rewritten; the consumed layer stays): the repair prices the layers and the sale at 12,500.</summary>
    <Test>
    Public Sub RepairHppFifoFollowsAnEditedInvoice()
        Query("insert into msbarang (kodebarang, namabarang, satuan, hpp, aktif, jenis) values ('STKFIFO01', 'BARANG UJI FIFO', 'PCS', 12000, 'AKTIF', 'BARANG')")
        Query("insert into trpiheader (kodepi, tanggalfaktur, kodesupplier, status, netto) values ('PISTK-EDIT', now() - interval 1 day, 'SUP001', 'KREDIT', 120000)")
        Query("insert into trpidetail (kodepi, kodebarang, qty, satuan, hargasatuan, hargatotal, konversi, kodelokasi) values ('PISTK-EDIT', 'STKFIFO01', 10, 'PCS', 12000, 120000, 1, 'GDNG03')")
        Query("insert into trsiheader (kodesi, tanggalfaktur, status) values ('SISTK-EDIT', now(), 'TUNAI')")
        Query("insert into trsidetail (kodesi, kodebarang, qty, satuan, hargasatuan, hargatotal, konversi, hbkonversi, kodelokasi) values ('SISTK-EDIT', 'STKFIFO01', 3, 'PCS', 15000, 45000, 1, 12000, 'GDNG03')")
        Query("delete from trpidetail where kodepi = 'PISTK-EDIT'")
        Query("insert into trpidetail (kodepi, kodebarang, qty, satuan, hargasatuan, hargatotal, konversi, kodelokasi) values ('PISTK-EDIT', 'STKFIFO01', 10, 'PCS', 12500, 125000, 1, 'GDNG03')")
        Dim s = StockGudang("STKFIFO01")
        s.REPAIRHPPFIFOToolStripMenuItem.PerformClick()
        Pump()
        Assert.That(String.Join(" | ", Messages), Does.Contain("Repair HPP FIFO selesai"))
        ' After the repair, every layer from the edited invoice carries 12500. Distinct therefore
        ' returns exactly one value.
        Assert.That(Query("select distinct hpp_unit from trfifo_layer where source_no = 'PISTK-EDIT'").Rows.Cast(Of DataRow)().Select(Function(r) r(0)), [Is].EqualTo({12500D}))
        ' The 3 units sold are priced at the new cost, 3 × 12500 = 37500. The movement's outgoing
        ' value must match that.
        Assert.That(Query("select c.hpp_unit, c.nilai_hpp, m.nilai_out from trfifo_consumption c join trstock_movement m on m.transaksi_no = c.out_no where c.out_no = 'SISTK-EDIT'").Rows(0).ItemArray,
                    [Is].EqualTo(New Object() {12500D, 37500D, 37500D}))
        Assert.That(Scalar("select hpp from msbarang where kodebarang = 'STKFIFO01'"), [Is].EqualTo(12500D))
    End Sub

    <Test>
    Public Sub EachStockListShowsItsRows()
        ' Insert ignore lets the test run again when these codes already exist.
        Query("insert ignore into tropnameheader (kodeopname, tanggal, kodelokasi, keterangan) values ('OP-STOK-T', now(), 'GDNG03', 'TES')")
        Query("insert ignore into trrakitanheader (koderakitan, tanggal, kodebarang, qty) values ('RK-STOK-T', now(), 'BRG0000002', 1)")
        Query("insert ignore into trmanufakturheader (kodemanufaktur, tanggal, kodebarang, qty) values ('MF-STOK-T', now(), 'BRG0000002', 1)")
        Query("insert ignore into trtransferstockheader (kodetransfer, tanggal, darilokasi, kelokasi) values ('TS-STOK-T', now(), 'GDNG03', 'GDNG03')")
        Login("ADMIN", "admin")
        Dim f = MainForm()
        Click(f.BROPNAME)
        Click(f.BRRAKITAN)
        ' This ribbon item opens FMANUFAKTUR, which is checked in the assertion below.
        Click(f.BarButtonItem32)
        Click(f.BRTRANSFERSTOCK)
        Click(f.BRHITUNGFISIK)
        ' Every list except the physical count is compared with the rows where dlt = '0'. The
        ' physical count list is compared with all its headers. Scalar's results are converted to
        ' Integer so the two arrays compare element by element.
        Assert.That({Opened(Of FLISTOPNAME)().GridView1.RowCount, Opened(Of FLISTRAKITAN)().GridView1.RowCount, Opened(Of FMANUFAKTUR)().GridView1.RowCount,
                     Opened(Of FLISTTRANSFERSTOCK)().GridView1.RowCount, Opened(Of FLISTHITUNGFISIK)().GridView1.RowCount},
                    [Is].EqualTo({Scalar("select count(*) from tropnameheader where dlt = '0'"), Scalar("select count(*) from trrakitanheader where dlt = '0'"),
                                  Scalar("select count(*) from trmanufakturheader where dlt = '0'"), Scalar("select count(*) from trtransferstockheader where dlt = '0'"),
                                  Scalar("select count(*) from trhitungfisikheader")}.Select(Function(n) CInt(n)).ToArray()))
    End Sub
End Class
End Namespace
