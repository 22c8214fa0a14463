' Tests the cashier end to end: each test logs in, opens the modal cashier from the ribbon through
' AtTheTill, drives it with simulated key presses and clicks, then checks the saved rows and the
' printed receipt files. Values needed after the dialog closes, such as the invoice number, go
' into local variables the closures capture and are asserted once the dialog is closed. Dialogs
' the cashier shows modally are registered with WhenDialog before the click that opens them,
' because that click does not return until the dialog closes.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices

Namespace TALDEDOR
''' <summary>The cashier from the ribbon's KASIR: payment, receipt, park and resume (the VB forms).</summary>
<TestFixture>
Public Class CashierTests

    ''' <summary>
    ''' Logs in, opens the cashier from the ribbon (a modal dialog), works it and closes it. The work runs on a timer
    ''' of its own, so the harness's watcher stays free to answer the dialogs and messages the cashier shows.
    ''' </summary>
    Private Shared Sub AtTheTill(work As Action(Of FKASIR2))
        Login("ADMIN", "admin")
        Dim failure As ExceptionDispatchInfo = Nothing
        WhenDialog(Of FKASIR2)(Sub(k)
                                   Dim t As New Timer With {.Interval = 10}
                                   AddHandler t.Tick, Sub()
                                                          ' The timer is disposed before the work runs so it
                                                          ' fires once; the work calls Pump, whose DoEvents
                                                          ' would otherwise deliver more ticks and start the
                                                          ' work again inside itself.
                                                          t.Dispose()
                                                          Try
                                                              work(k)
                                                          Catch ex As Exception
                                                              ' Captured rather than left to escape the tick,
                                                              ' where it would only reach
                                                              ' Application.ThreadException; the capture keeps the
                                                              ' original stack trace for the rethrow.
                                                              failure = ExceptionDispatchInfo.Capture(ex)
                                                          End Try
                                                          ' Closing the cashier even after a failure ends its
                                                          ' modal loop, so the ribbon click below returns
                                                          ' instead of the test hanging.
                                                          k.Close()
                                                      End Sub
                                   t.Start()
                               End Sub)
        Click(MainForm().BRKASIR)
        ' Rethrown only once the cashier has closed; nothing is thrown when the work completed.
        failure?.Throw()
    End Sub

    Private Shared Sub Press(c As Control, key As Char)
        ' OnKeyPress is protected, so it is called by reflection; it raises KeyPress with the
        ' character, running the program's handlers without a keyboard. ChrW(13) is Enter.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(key)})
        Pump(50)
    End Sub

    ''' <summary>Scans a barcode into the cart (Enter in the code box).</summary>
    Private Shared Sub Scan(k As FKASIR2, barcode As String)
        k.txtkodebarang.Text = barcode
        Press(k.txtkodebarang, ChrW(13))
    End Sub

    ''' <summary>BAYAR: the payment form for the cart.</summary>
    Private Shared Function Bayar(k As FKASIR2) As FPENGEMBALIAN
        k.SimpleButton1.PerformClick()
        Pump()
        ' The My.Forms default instance is returned, so it is the form the program showed only if
        ' the program shows that default instance.
        Return Global.My.MyProject.Forms.FPENGEMBALIAN
    End Function

    ''' <summary>The receipts of an invoice printed since a time (the print folder's STRUK files naming it).</summary>
    Private Shared Function Receipts(kodesi As String, since As Date) As String()
        Dim dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "print")
        ' Without the folder an empty array is returned, which makes a later Single() fail.
        If Not Directory.Exists(dir) Then Return New String() {}
        ' Files written before the test started are ignored, so receipts from earlier runs naming
        ' the same invoice do not count.
        Return Directory.GetFiles(dir, "STRUK_*.txt").Where(Function(f) File.GetLastWriteTime(f) >= since).
            Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains(kodesi)).ToArray()
    End Function

    <Test>
    Public Sub TwoItemsPickedAndScannedArePaidInCashWithChangeAndAReceipt()
        Dim kodesi = "", start = Date.Now
        AtTheTill(Sub(k)
                      k.SimpleButton2.PerformClick()
                      Pump()
                      Dim picker = Opened(Of FLISTBARANGKASIR)()
                      For i = 0 To picker.GridView1.RowCount - 1
                          ' Every row is checked; if none matches, the focus stays where it was.
                          If picker.GridView1.GetDataRow(i)("KodeBarang").ToString() = "BRG0000002" Then picker.GridView1.FocusedRowHandle = i
                      Next
                      Press(picker.GridControl1, ChrW(13))
                      k.txtqty.Text = "2"
                      Press(k.txtqty, ChrW(13))
                      Scan(k, "8990000000031")
                      Assert.That(k.GridView1.RowCount, [Is].EqualTo(2))
                      Dim p = Bayar(k)
                      ' Two units of BRG0000002 at 15,000 each (the price the parked-sale test
                      ' checks) plus the scanned item at 6,000 give 36,000.
                      Assert.That(p.TXTSUBTOTAL.Text, [Is].EqualTo("36,000"))
                      p.TXTBAYAR.Text = "50000"
                      ' Change is 50,000 - 36,000 = 14,000, shown with a thousands separator.
                      Assert.That(p.TXTKEMBALIAN.Text, [Is].EqualTo("14,000"))
                      ' Read before paying, since the payment form closes afterwards.
                      kodesi = p.TextBox1.Text
                      p.Button2.PerformClick()
                      Pump()
                      ' The Or is False only when the payment form is hidden and the cart is
                      ' empty.
                      Assert.That(p.Visible Or k.GridView1.RowCount > 0, [Is].False)
                  End Sub)
        ' Each detail row becomes "code x qty"; ordering by code makes the comparison independent
        ' of insert order.
        Assert.That(Query("select kodebarang, qty from trsidetail where kodesi=@p0 order by kodebarang", kodesi).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "x" & CInt(r(1))),
                    [Is].EqualTo({"BRG0000002x2", "BRG0000003x1"}))
        ' StartWith allows any text after the total, such as decimal places.
        Assert.That(Scalar("select concat(status, ' ', kodeakuntotal, ' ', total) from vwsiheader where kodesi=@p0", kodesi), Does.StartWith("TUNAI 1101 36000"))
        Assert.That(CDec(Scalar("select sum(qty_out) from trstock_movement where transaksi_no=@p0", kodesi)), [Is].EqualTo(3))
        ' Single() also asserts that exactly one receipt names this invoice.
        Assert.That(Receipts(kodesi, start).Single(), Does.Contain("BARANG STOK A").And.Contain("BARANG STOK B").And.Contain("50,000").And.Contain("14,000"))
    End Sub

    <Test>
    Public Sub AParkedSaleIsResumedAndFinishedByItsPayment()
        Dim kodeso = "", kodesi = ""
        AtTheTill(Sub(k)
                      Scan(k, "8990000000024")
                      ' The action records the generated order number, sets customer C001 and
                      ' saves.
                      WhenDialog(Of FSIMPANPENDING)(Sub(f)
                                                        kodeso = f.TextBox1.Text
                                                        f.txtkdpelanggan.Text = "C001"
                                                        f.Button2.PerformClick()
                                                    End Sub)
                      k.SimpleButton4.PerformClick()
                      Pump()
                      Assert.That(k.GridView1.RowCount, [Is].EqualTo(0))
                      Assert.That(CDec(Scalar("select sum(hargatotal) from trsodetail where kodeso=@p0 and kodebarang='BRG0000002'", kodeso)), [Is].EqualTo(15000))
                      k.SimpleButton5.PerformClick()
                      Pump()
                      Dim pending = Opened(Of FLISTPENDING)()
                      For i = 0 To pending.GridView1.RowCount - 1
                          If pending.GridView1.GetDataRow(i)("kodeso").ToString() = kodeso Then pending.GridView1.FocusedRowHandle = i
                      Next
                      ' Enter goes to the first DataGridView inside the pending list's grid
                      ' control, resuming the focused order.
                      Press(pending.GridControl1.Controls.OfType(Of DataGridView)().First(), ChrW(13))
                      Assert.That(k.GridView1.RowCount, [Is].EqualTo(1))
                      Dim p = Bayar(k)
                      p.TXTBAYAR.Text = "15000"
                      kodesi = p.TextBox1.Text
                      p.Button2.PerformClick()
                      Pump()
                  End Sub)
        ' The resumed order is finished by its payment: status FINISH and the new invoice number.
        Assert.That(Scalar("select concat(status, ' ', kodesi) from trsoheader where kodeso=@p0", kodeso), [Is].EqualTo("FINISH " & kodesi))
        Assert.That(CDec(Scalar("select total from vwsiheader where kodesi=@p0", kodesi)), [Is].EqualTo(15000))
    End Sub

    <Test>
    Public Sub AVoucherPaysOnTheVoucherAccount()
        Dim kodesi = "", start = Date.Now
        AtTheTill(Sub(k)
                      Scan(k, "8990000000031")
                      Dim p = Bayar(k)
                      ' FindStringExact gives -1 when nothing matches, which clears the selection
                      ' instead of choosing VOUCHER.
                      p.ComboBox1.SelectedIndex = p.ComboBox1.FindStringExact("VOUCHER")
                      p.TXTBAYAR.Text = "6000"
                      kodesi = p.TextBox1.Text
                      p.Button2.PerformClick()
                      Pump()
                  End Sub)
        ' The voucher account 2103 differs from the cash account 1101 of the cash sale.
        Assert.That(Scalar("select concat(status, ' ', kodeakuntotal) from trsiheader where kodesi=@p0", kodesi), [Is].EqualTo("VOUCHER 2103"))
        Assert.That(Receipts(kodesi, start).Single(), Does.Contain("VOUCHER"))
    End Sub

    <Test>
    Public Sub ANumberAlreadyUsedIsRefusedAndNothingIsSaved()
        Const kodesi = "SI-KASIR-T"
        ' insert ignore keeps the setup working when the header remains from an earlier run.
        Query("insert ignore into trsiheader (kodesi, tanggalcreated, tanggalfaktur, status) values (@p0, now(), now(), 'TUNAI')", kodesi)
        Dim lines = CInt(Scalar("select count(*) from trsidetail"))
        AtTheTill(Sub(k)
                      Scan(k, "8990000000031")
                      Dim p = Bayar(k)
                      p.TextBox1.Text = kodesi
                      ' The next message box is answered No instead of the default Yes or OK.
                      Answers.Enqueue(DialogResult.No)
                      p.Button2.PerformClick()
                      Pump()
                      Assert.That(Messages.Last(), Does.Contain("Mohon Untuk Mengambil Nomor Baru"))
                      ' The payment form stays open with the one cart row, so it is closed here by
                      ' hand.
                      Assert.That(p.Visible AndAlso k.GridView1.RowCount = 1, [Is].True)
                      p.Close()
                  End Sub)
        ' Messages keeps every box answered in the run, so Any searches earlier tests' boxes too.
        Assert.That(Messages.Any(Function(m) m.Contains("Sudah Terdapat Nota")), [Is].True)
        ' An unchanged count shows that no detail line was saved under the refused number.
        Assert.That(CInt(Scalar("select count(*) from trsidetail")), [Is].EqualTo(lines))
    End Sub
End Class
End Namespace
