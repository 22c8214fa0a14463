' Drives the accounting screens end to end from the main ribbon. It logs in, clicks bar items,
' fills journal entry forms by sending window messages through the protected WinForms methods,
' then checks the database rows, the grid row counts and the voucher text files written to the
' print folder. Login, Click, Opened, Pump, Query, Scalar, WhenDialog and Messages supply the UI
' and SQL steps. Tests insert their own rows, and one removes its unbalanced journal in Finally.
Imports System.IO
Imports System.Reflection

Namespace TALDEDOR
''' <summary>Accounting: journals, cash vouchers, period closing, the journal check and the lists, from the ribbon.</summary>
<TestFixture>
Public Class AccountingTests

    Private Shared Function JournalList() As FLISTJURNAL
        Login("ADMIN", "admin")
        Click(MainForm().BRLISTJURNAL)
        Return Opened(Of FLISTJURNAL)()
    End Function

    Private Shared Sub Enter(box As Control)
        ' OnKeyPress is protected, so reflection invokes it with character 13. Pump(50) lets the
        ' work it queues run before the test reads the form.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyPressEventArgs(ChrW(13))})
        Pump(50)
    End Sub

    ''' <summary>A window message to a box, as Mono's message loop hands it on (WM_CHAR a typed key, WM_LBUTTONDOWN/UP a click).</summary>
    Private Shared Sub Send(box As Control, msg As Integer, wParam As Integer, Optional lParam As Integer = 0)
        ' WndProc is protected, so the message goes in by reflection. Reading Handle creates the
        ' window handle if it does not exist yet.
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {Message.Create(box.Handle, msg, New IntPtr(wParam), New IntPtr(lParam))})
    End Sub

    ''' <summary>Types the amount key by key where the caret is, in the focused box, and adds the line (Enter).</summary>
    Private Shared Sub TypeAmount(box As TextBox, amount As String)
        box.Focus()
        For Each c In amount
            ' Each character goes in as WM_CHAR (&H102) with its code in wParam, so a letter meets
            ' the same checks a typed one would.
            Send(box, &H102, AscW(c))
        Next
        Enter(box)
    End Sub

    ''' <summary>A new entry from the list's bar item: its debit lines, then its credit lines ("account:amount", accounts by
    ''' name), each amount typed right after the box's previous line was added.</summary>
    Private Shared Function NewEntry(item As DevExpress.XtraBars.BarItem, debit As String(), credit As String()) As FEDITJURNAL
        Click(item)
        Dim e = Opened(Of FEDITJURNAL)()
        ' The subject and description are set so the saved header can later be matched on "SUBJEK
        ' UJI".
        e.ComboBox1.Text = "SUBJEK UJI"
        e.txtketerangan.Text = "uji akuntansi"
        For Each d In debit
            ' Each entry splits on ":", so "Kas:1500000" gives the account name Kas and the amount
            ' 1500000. The assertions show that names resolve to codes, such as Kas to 1101.
            e.LookUpEdit1.EditValue = d.Split(":"c)(0)
            TypeAmount(e.txtdebet, d.Split(":"c)(1))
        Next
        For Each k In credit
            e.LookUpEdit2.EditValue = k.Split(":"c)(0)
            TypeAmount(e.txtkredit, k.Split(":"c)(1))
        Next
        Return e
    End Function

    ''' <summary>Shift held down or let go, as Mono's X11 keyboard state tells the boxes.</summary>
    Private Shared Sub Shift(down As Boolean)
        Dim driver = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetField("driver", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim keyboard = driver.GetType().GetField("Keyboard", BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).GetValue(driver)
        ' Index &H10 is the Shift virtual key. &H80 is the pressed bit, and 0 releases the key.
        DirectCast(keyboard.GetType().GetField("key_state_table", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(keyboard), Byte())(&H10) = If(down, &H80, 0)
    End Sub

    ''' <summary>A click at each point of the amount box, each followed by BackSpace, by Delete, and by Shift+Left then a
    ''' digit and BackSpace: the box is back at 0 every time. Then a double click there selects the amount, and a digit
    ''' typed takes its place. The clicks go high and low by turns, so that two in a row are not a double click.</summary>
    Private Shared Sub ClickThenKeys(box As TextBox)
        ' In the third sequence, Shift+Left (&H25) selects leftward from the caret, "5" replaces
        ' that selection and BackSpace removes it again.
        Dim keys As Action() = {
            Sub() Send(box, &H102, 8),
            Sub() Send(box, &H100, &H2E),
            Sub()
                Shift(True)
                ' Shift is released in Finally so that a failing send cannot leave it held for
                ' later keys and tests.
                Try
                    Send(box, &H100, &H25)
                Finally
                    Shift(False)
                End Try
                Send(box, &H102, AscW("5"c))
                Send(box, &H102, 8)
            End Sub}
        Dim clicks = 0
        For x = 0 To box.ClientSize.Width - 1
            For k = 0 To keys.Length - 1
                ' y is 3 pixels from the top or 4 from the bottom on alternate clicks. In a box 20
                ' high, that gives 3, 16, 3 and so on.
                Dim y = If(clicks Mod 2 = 0, 3, box.ClientSize.Height - 4)
                clicks += 1
                ' lParam packs the point with y in the high 16 bits and x in the low bits, so x 5
                ' and y 3 give &H30005. wParam 1 marks the left button as held.
                Send(box, &H201, 1, (y << 16) Or x)
                Send(box, &H202, 0, (y << 16) Or x)
                keys(k)()
                ' The message names x and the sequence index, so a failure points to the exact
                ' spot.
                Assert.That(box.Text, [Is].EqualTo("0"), "click at " & x & ", keys " & k)
            Next
            ' The double click uses the opposite height from the last single click, so it pairs
            ' only with its own presses.
            Dim at = (If(clicks Mod 2 = 0, 3, box.ClientSize.Height - 4) << 16) Or x
            clicks += 1
            ' Down, up, double-click (&H203), up is the order Windows sends for a double click,
            ' and only the ups carry wParam 0.
            For Each msg In {&H201, &H202, &H203, &H202}
                Send(box, msg, If(msg = &H202, 0, 1), at)
            Next
            ' The text is "0" after every sequence, so a double click that selects the whole word
            ' selects exactly "0".
            Assert.That(box.SelectedText, [Is].EqualTo("0"), "double click at " & x)
            Send(box, &H102, AscW("7"c))
            Assert.That(box.Text, [Is].EqualTo("7"), "typed over at " & x)
            ' BackSpace removes the 7 before the next x, whose sequences again expect the text to
            ' end at "0".
            Send(box, &H102, 8)
        Next
    End Sub

    ''' <summary>SIMPAN; the voucher the save shows is closed once it has printed.</summary>
    Private Shared Function Save(e As FEDITJURNAL) As String
        ' The handler is registered before SIMPAN because the save shows the dialog. BeginInvoke
        ' defers the Close to the message loop, so the dialog finishes showing first.
        WhenDialog(Of FCETAKBUKTIKAS)(Sub(f) f.BeginInvoke(New Action(AddressOf f.Close)))
        ' The code is read before saving so the tests can look up the stored header, or show that
        ' none was stored.
        Dim kode = e.txtkodejurnal.Text
        e.Button1.PerformClick()
        ' Pump runs the queued work, including the deferred Close of the voucher dialog.
        Pump()
        Return kode
    End Function

    Private Shared Function Vouchers() As String()
        Dim dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "print")
        ' Files are sorted by last write time, so the newest ones are the vouchers just printed,
        ' in save order. A missing folder gives an empty array, so the count starts at 0.
        Return If(Directory.Exists(dir), Directory.GetFiles(dir, "BUKTIKAS_*.txt").OrderBy(Function(f) File.GetLastWriteTime(f)).ToArray(), New String() {})
    End Function

    <Test>
    Public Sub JournalsAreListedAndOneIsOpenedWithItsLinesAndSavedAgain()
        ' The balanced journal (D and K both 75000) is inserted directly, so opening it tests
        ' loading rather than entry.
        Query("insert into trjurnalheader (kodejurnal, tanggal, keterangan, D, K, subjek, jurnal, tipe) values ('JU-ACCT-B', now(), 'lihat', 75000, 75000, 'X', 'JURNAL UMUM', 'UMUM')")
        Query("insert into trjurnaldetail (kodejurnal, kodeakun, D, K, kodedivisi) values ('JU-ACCT-B', '6101', 75000, 0, 'PUSAT'), ('JU-ACCT-B', '1101', 0, 75000, 'PUSAT')")
        Dim list = JournalList()
        ' The list must show every header row, counted without any condition.
        Assert.That(list.GridView1.RowCount, [Is].EqualTo(CInt(Scalar("select count(*) from trjurnalheader"))))
        For i = 0 To list.GridView1.RowCount - 1
            ' The row is found by its code, because its position depends on the other rows and the
            ' list's ordering.
            If list.GridView1.GetDataRow(i)("kodejurnal").ToString() = "JU-ACCT-B" Then list.GridView1.FocusedRowHandle = i
        Next
        Click(list.bredit)
        Dim e = Opened(Of FEDITJURNAL)()
        Try
            Assert.That(e.txtkodejurnal.Text & " " & e.ComboBox2.Text & " " & e.txtketerangan.Text, [Is].EqualTo("JU-ACCT-B JURNAL UMUM lihat"))
            Assert.That(e.ListView1.Items(0).Text & " " & e.ListView2.Items(0).Text, [Is].EqualTo("6101 1101"))
            ' Totals show thousands separators, so 75000 appears as "75,000".
            Assert.That(e.txtjumlahdebet.Text & " " & e.txtjumlahkredit.Text, [Is].EqualTo("75,000 75,000"))
            ' Saved again, the journal keeps its code and its lines are replaced, not added.
            e.txtketerangan.Text = "diubah"
            Save(e)
        Finally
            ' A successful save closes the form, so the form is closed here only if an assertion
            ' failed first.
            If e.Visible Then e.Close()
        End Try
        Assert.That(Scalar("select keterangan from trjurnalheader where kodejurnal = 'JU-ACCT-B'"), [Is].EqualTo("diubah"))
        ' D and K come back with two decimals, so 75000 reads 75000.00, and kodedivisi PUSAT is
        ' kept on both lines.
        Assert.That(Query("select concat(kodeakun, ':', D, ':', K, ':', kodedivisi) from trjurnaldetail where kodejurnal = 'JU-ACCT-B' order by ID").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()),
                    [Is].EqualTo({"6101:75000.00:0.00:PUSAT", "1101:0.00:75000.00:PUSAT"}))
    End Sub

    <Test>
    Public Sub AGeneralJournalEntryIsSavedWithItsLines()
        Dim list = JournalList()
        ' Two debit and two credit lines, each amount typed after the previous line was added: stored as typed.
        Dim e = NewEntry(list.brtambah, {"Biaya Angkut:150000", "Kas:1500000"}, {"Bank:150000", "Pendapatan Lain-lain:1500000"})
        ' A click anywhere in either amount box, then BackSpace, Delete or Shift+Left and a digit, and a double click there
        ' then a digit, leave the journal open.
        ClickThenKeys(e.txtdebet)
        ClickThenKeys(e.txtkredit)
        ' A letter typed into either amount and Enter add no line.
        TypeAmount(e.txtdebet, "x")
        TypeAmount(e.txtkredit, "x")
        Dim kode = Save(e)
        ' General journal codes start with JU followed by the current yyMM.
        Assert.That(kode, Does.StartWith("JU" & Format(Now, "yyMM")))
        ' Each side's total is its lines summed: 150000 + 1500000 = 1650000 for both D and K.
        ' kodepengguna is the logged-in ADMIN.
        Assert.That(Scalar("select concat(jurnal, ' ', tipe, ' ', D, ' ', K, ' ', subjek, ' ', kodepengguna) from trjurnalheader where kodejurnal = @p0", kode),
                    [Is].EqualTo("JURNAL UMUM UMUM 1650000.00 1650000.00 SUBJEK UJI ADMIN"))
        ' Lines keep typing order: Biaya Angkut is 6101, Kas 1101, Bank 1102 and Pendapatan
        ' Lain-lain 4201. The probes and the letter "x" added no lines.
        Assert.That(Query("select concat(kodeakun, ':', D, ':', K) from trjurnaldetail where kodejurnal = @p0 order by ID", kode).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()),
                    [Is].EqualTo({"6101:150000.00:0.00", "1101:1500000.00:0.00", "1102:0.00:150000.00", "4201:0.00:1500000.00"}))
        ' The list also counts the new header, so it was reloaded after the save.
        Assert.That(list.GridView1.RowCount, [Is].EqualTo(CInt(Scalar("select count(*) from trjurnalheader"))))
        ' A successful save closes the entry form, so no open one remains.
        Assert.That(Opened(Of FEDITJURNAL)(), [Is].Null)
    End Sub

    <Test>
    Public Sub CashInAndCashOutAreRecordedAndTheirVouchersPrinted()
        Dim list = JournalList()
        ' Counting first lets the test pass when the folder already holds vouchers.
        Dim before = Vouchers().Length
        Dim km = Save(NewEntry(list.brkasmasuk, {"Kas:50000"}, {"Pendapatan Lain-lain:50000"}))
        Dim kk = Save(NewEntry(list.brkaskeluar, {"Biaya Angkut:20000"}, {"Kas:20000"}))
        ' Cash-in codes start with KM and cash-out codes with KK, each followed by yyMM, for six
        ' characters in all.
        Assert.That({km.Substring(0, 6), kk.Substring(0, 6)}, [Is].EqualTo({"KM" & Format(Now, "yyMM"), "KK" & Format(Now, "yyMM")}))
        ' Sorted by code, KK comes before KM, so the cash-out row is first.
        Assert.That(Query("select concat(kodejurnal, ' ', jurnal) from trjurnalheader where kodejurnal in (@p0, @p1) order by kodejurnal", km, kk).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()),
                    [Is].EqualTo({kk & " KAS KELUAR", km & " KAS MASUK"}))
        Dim printed = Vouchers()
        Assert.That(printed.Length, [Is].EqualTo(before + 2))
        ' The second-newest file is the cash-in voucher, saved first. It starts with the first
        ' line of Perusahaan.ini and shows 50000 as "50,000".
        Assert.That(File.ReadAllText(printed(printed.Length - 2)), Does.StartWith(File.ReadAllLines(myPath & "Perusahaan.ini")(0)).And.Contain("BUKTI KAS MASUK").And.Contain(km).And.Contain("Pendapatan Lain-lain").And.Contain("50,000"))
        Assert.That(File.ReadAllText(printed.Last()), Does.Contain("BUKTI KAS KELUAR").And.Contain(kk).And.Contain("Biaya Angkut").And.Contain("20,000"))
    End Sub

    <Test>
    Public Sub AClosedMonthRefusesAJournalDatedInItUntilItIsOpenedAgain()
        Login("ADMIN", "admin")
        Click(MainForm().BRTUTUPJURNAL)
        Dim t = Opened(Of FLISTTUTUPJURNAL)()
        t.CBOBULAN.EditValue = "01"
        t.TXTTAHUN.EditValue = "2001"
        Click(t.brtambah)
        ' One active row for month 01 of 2001 marks that month closed.
        Assert.That(CInt(Scalar("select count(*) from mstutupbuku where bulan = '01' and tahun = '2001' and dlt = '0'")), [Is].EqualTo(1))
        Click(t.brtambah)
        Assert.That(Messages.Last(), Does.Contain("Sudah Tutup Buku"))
        ' The refused second close adds no row at all, which the count without dlt confirms.
        Assert.That(CInt(Scalar("select count(*) from mstutupbuku where bulan = '01' and tahun = '2001'")), [Is].EqualTo(1))

        Click(MainForm().BRLISTJURNAL)
        Dim e = NewEntry(Opened(Of FLISTJURNAL)().brtambah, {"Biaya Angkut:10000"}, {"Kas:10000"})
        ' The date is moved into the closed month after the lines are added, so only the period
        ' check stands in the way of the save.
        e.DateTimePicker1.Value = New Date(2001, 1, 15)
        Dim kode = Save(e)
        Assert.That(Messages.Last(), Does.Contain("Sudah Terdapat Tutup Buku"))
        ' The code read before saving is absent from the table: nothing was stored.
        Assert.That(Scalar("select count(*) from trjurnalheader where kodejurnal = @p0", kode), [Is].EqualTo(0))
        ' A refused save leaves the form open, so the test closes it.
        e.Close()

        Click(MainForm().BRTUTUPJURNAL)
        t = Opened(Of FLISTTUTUPJURNAL)()
        For i = 0 To t.GridView1.RowCount - 1
            If t.GridView1.GetDataRow(i)("tahun").ToString() = "2001" Then t.GridView1.FocusedRowHandle = i
        Next
        ' Deleting the focused 2001 row must leave no active closing for that year, which the
        ' count with dlt '0' checks.
        Click(t.brhapus)
        Assert.That(CInt(Scalar("select count(*) from mstutupbuku where tahun = '2001' and dlt = '0'")), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub AnUnbalancedEntryIsNotSavedAndTheOneAnImportLeftIsWarnedOfAndListedByTheCheck()
        ' An unbalanced journal as an older import would leave it.
        Query("insert into trjurnalheader (kodejurnal, tanggal, D, K, jurnal) values ('JU-ACCT-U', now(), 40000, 0, 'JURNAL UMUM')")
        ' A single 40000 debit line with no credit leaves the header 40000 out of balance.
        Query("insert into trjurnaldetail (kodejurnal, kodeakun, D, K) values ('JU-ACCT-U', '6101', 40000, 0)")
        Try
            Dim e = NewEntry(JournalList().brtambah, {"Biaya Angkut:100000"}, {"Kas:60000"})
            ' Some message shown while the new entry was opened or filled must name the unbalanced
            ' JU-ACCT-U.
            Assert.That(Messages, Has.Some.Contain("tidak balance").And.Contain("JU-ACCT-U"))
            ' 100000 debit against 60000 credit is unbalanced, so no header is stored and the form
            ' stays open.
            Dim kode = Save(e)
            Assert.That(Scalar("select count(*) from trjurnalheader where kodejurnal = @p0", kode), [Is].EqualTo(0))
            Assert.That(e.Visible, [Is].True)
            e.Close()

            Click(MainForm().BarButtonItem5)
            Dim check = Opened(Of FJURNALTRANSAKSI)()
            Dim rows = Enumerable.Range(0, check.GridView1.RowCount).Select(Function(i) check.GridView1.GetDataRow(i)).ToList()
            Dim row = rows.Single(Function(r) r("kodeph").ToString() = "JU-ACCT-U")
            ' selisih is the gap between the two sides: 40000 against 0 gives 40000.
            Assert.That({CDec(row("debet")), CDec(row("kredit")), CDec(row("selisih"))}, [Is].EqualTo({40000D, 0D, 40000D}))
            ' Balanced journals with selisih 0 are listed as well, so the check shows every
            ' journal, not only the unbalanced ones.
            Assert.That(rows.Where(Function(r) CDec(r("selisih")) = 0).Count(), [Is].GreaterThan(0))
        Finally
            ' The rows are removed in Finally so the unbalanced journal cannot trigger the warning
            ' or the check in later tests.
            Query("delete from trjurnaldetail where kodejurnal = 'JU-ACCT-U'")
            Query("delete from trjurnalheader where kodejurnal = 'JU-ACCT-U'")
        End Try
    End Sub

    <Test>
    Public Sub EachAccountingListShowsItsRows()
        ' Each list gets at least one row of its own, so every expected count below is above zero.
        Query("insert into msgrupakun (kodegrupakun, namagrupakun) values ('GA-ACCT', 'GRUP UJI')")
        Query("insert into msasset (kodeasset, namaasset, hargabeli) values ('AS-ACCT', 'ASET UJI', 1000)")
        Query("insert into trhutanginternal (kodehutang, nama, jumlah) values ('HI-ACCT', 'UJI', 1000)")
        Query("insert into trpiutanginternal (kodepiutang, nama, jumlah) values ('PI-ACCT', 'UJI', 1000)")
        Query("insert into trpembayarangaji (kodegaji, namakaryawan, jumlah) values ('GJ-ACCT', 'UJI', 1000)")
        Login("ADMIN", "admin")
        Dim f = MainForm()
        ' Each tuple pairs a ribbon item with the form it must open and the count its grid must
        ' match. The title and subtitle lists count distinct values in msakun, not accounts.
        Dim lists = New List(Of Tuple(Of DevExpress.XtraBars.BarItem, Type, String)) From {
            Tuple.Create(CType(f.BRJUDULAKUN, DevExpress.XtraBars.BarItem), GetType(FLISTJUDULAKUN), "select count(distinct judul) from msakun where dlt = '0'"),
            Tuple.Create(CType(f.BRSUBJUDULAKUN, DevExpress.XtraBars.BarItem), GetType(FLISTSUBJUDULAKUN), "select count(distinct judul, subjudul) from msakun where dlt = '0'"),
            Tuple.Create(CType(f.BRNAMAAKUN, DevExpress.XtraBars.BarItem), GetType(FLISTAKUN), "select count(*) from msakun where dlt = '0'"),
            Tuple.Create(CType(f.BRGRUPAKUN, DevExpress.XtraBars.BarItem), GetType(FLISTGRUPAKUN), "select count(*) from msgrupakun where dlt = '0'"),
            Tuple.Create(CType(f.BRMATAUANG, DevExpress.XtraBars.BarItem), GetType(FLISTMATAUANG), "select count(*) from msmatauang where dlt = '0'"),
            Tuple.Create(CType(f.BRASSET, DevExpress.XtraBars.BarItem), GetType(FLISTASSET), "select count(*) from msasset where dlt = '0'"),
            Tuple.Create(CType(f.BRTIPEJURNAL, DevExpress.XtraBars.BarItem), GetType(FlistTipeJurnal), "select count(*) from vwakunjurnal"),
            Tuple.Create(CType(f.BarButtonItem27, DevExpress.XtraBars.BarItem), GetType(LISTHUTANG), "select count(*) from trhutanginternal where dlt = '0'"),
            Tuple.Create(CType(f.BarButtonItem28, DevExpress.XtraBars.BarItem), GetType(LISTPIUTANG), "select count(*) from trpiutanginternal where dlt = '0'"),
            Tuple.Create(CType(f.BarButtonItem29, DevExpress.XtraBars.BarItem), GetType(FListPembayaranGaji), "select count(*) from trpembayarangaji where dlt = '0'")}
        For Each l In lists
            Click(l.Item1)
            ' The clicked item's form must become the active MDI child.
            Dim screen = f.ActiveMdiChild
            Assert.That(screen.GetType(), [Is].EqualTo(l.Item2))
            Dim expected = CInt(Scalar(l.Item3))
            Assert.That(expected, [Is].GreaterThan(0), l.Item2.Name)
            ' WithEvents designer fields are non-public properties in VB, so GridView1 is looked
            ' up on each form's own type with NonPublic and Instance.
            Dim grid = CType(l.Item2.GetProperty("GridView1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(screen), DevExpress.XtraGrid.Views.Grid.GridView)
            Assert.That(grid.RowCount, [Is].EqualTo(expected), l.Item2.Name)
        Next
    End Sub
End Class
End Namespace
