' UI tests for the settings screens, each saving a setting and checking it in the files, tables or
' screens that read it back. InDialog is the shared entry for screens the ribbon shows with
' ShowDialog: its work runs queued on the dialog, exceptions are captured and rethrown after the
' click returns, and the dialog is closed if still open. Tests that change stored settings keep
' the earlier contents and restore them in Finally blocks, so later tests see the defaults. Scan
' simulates a barcode entry at the till by raising Enter on its code box.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices

Namespace TALDEDOR
''' <summary>The settings screens: each setting saved is read back by its screen and by the code that uses it.</summary>
<TestFixture>
Public Class SettingsTests

    ''' <summary>Clicks a ribbon item that shows T with ShowDialog and works it there; a failure inside is thrown here.</summary>
    Friend Shared Sub InDialog(Of T As Form)(item As DevExpress.XtraBars.BarItem, work As Action(Of T))
        ' Holds an exception from the work, including NUnit assertion failures, so it surfaces in
        ' the test and not inside the dialog's message loop.
        Dim failure As ExceptionDispatchInfo = Nothing
        ' The work runs after the watcher's tick, so the message boxes it raises are answered too.
        WhenDialog(Of T)(Sub(f) f.BeginInvoke(New Action(Sub()
                                                              Try
                                                                  work(f)
                                                              Catch ex As Exception
                                                                  failure = ExceptionDispatchInfo.Capture(ex)
                                                              End Try
                                                              If f.Visible Then f.Close()
                                                          End Sub)))
        Click(item)
        ' Rethrows with the original stack trace only when the work failed.
        failure?.Throw()
    End Sub

    ''' <summary>Scans a barcode at the till (Enter in the code box).</summary>
    Private Shared Sub Scan(k As FKASIR2, barcode As String)
        k.txtkodebarang.Text = barcode
        ' The method is taken from Control and invoked on the box, so an override in the box's own
        ' type is the one that runs.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(k.txtkodebarang, {New KeyPressEventArgs(ChrW(13))})
        Pump(50)
    End Sub

    <Test>
    Public Sub CompanyDataIsWrittenToTheIniFilesAndReadBack()
        Login("ADMIN", "admin")
        Dim ini = myPath & "Perusahaan.ini", foot = myPath & "footnote.ini"
        ' Keeps both files' contents, or Nothing for a missing footnote file, so Finally can put
        ' them back as they were.
        Dim before = File.ReadAllText(ini), footBefore = If(File.Exists(foot), File.ReadAllText(foot), Nothing)
        Try
            InDialog(Of FSETUPPERUSAHAAN)(MainForm().BRSETUPPERUSAHAAN,
                Sub(f)
                    f.txtnama.Text = "TOKO UJI" : f.txtalamat.Text = "Jl. Uji 7" : f.txttelp.Text = "021-777" : f.txtemail.Text = "uji@toko.test"
                    f.txtfootnote.Text = "Terima kasih"
                    f.Button1.PerformClick()
                End Sub)
            ' Perusahaan.ini must hold exactly four lines in this order: name, address, phone,
            ' email.
            Assert.That(File.ReadAllLines(ini), [Is].EqualTo({"TOKO UJI", "Jl. Uji 7", "021-777", "uji@toko.test"}))
            Assert.That(File.ReadAllLines(foot).Last(), [Is].EqualTo("Terima kasih"))
            ' Reopening the dialog checks that the screen reads the saved values back.
            InDialog(Of FSETUPPERUSAHAAN)(MainForm().BRSETUPPERUSAHAAN,
                Sub(f) Assert.That({f.txtnama.Text, f.txtemail.Text, f.txtfootnote.Text}, [Is].EqualTo({"TOKO UJI", "uji@toko.test", "Terima kasih"})))
        Finally
            File.WriteAllText(ini, before)
            ' The footnote file is deleted if it did not exist before the test.
            If footBefore Is Nothing Then File.Delete(foot) Else File.WriteAllText(foot, footBefore)
        End Try
    End Sub

    <Test>
    Public Sub AChosenSkinIsSavedAndAppliedAtTheNextStart()
        Login("ADMIN", "admin")
        Dim f = MainForm()
        Dim skin = DevExpress.LookAndFeel.UserLookAndFeel.Default
        f.ribbonControl.SelectedPage = f.helpRibbonPage
        ' Single requires exactly one drop-down button whose Tag is a link to rgbiSkins among the
        ' ribbon's tool strips.
        Dim galeri = f.ribbonControl.Controls.OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.OfType(Of ToolStripDropDownButton)()).
            Single(Function(b) DirectCast(b.Tag, DevExpress.XtraBars.BarItemLink).Item Is f.rgbiSkins)
        Assert.That(galeri.Available, [Is].True)
        Try
            galeri.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "The Bezier").PerformClick()
            Click(f.BarButtonItem44)
            ' BarButtonItem44 saves the picked skin and reports it with this message.
            Assert.That(Messages.Last(), Does.Contain("Thema telah disimpan!"))
            Assert.That(File.ReadAllText(myPath & "Skin.ini").Trim(), [Is].EqualTo("The Bezier"))
            ' The next start reads it back.
            skin.SkinName = "Basic"
            bacaskin()
            Assert.That(skin.SkinName, [Is].EqualTo("The Bezier"))
        Finally
            File.Delete(myPath & "Skin.ini")
            ' Deletes the file and sets the default skin back for later tests.
            skin.SkinName = "Office 2019 Colorful"
        End Try
    End Sub

    <Test>
    Public Sub AWrongDatabaseSettingIsReportedAndNotSavedARightOneIsSaved()
        Login("ADMIN", "admin")
        Dim ini = myPath & "Koneksi.ini", before = File.ReadAllText(ini), db = database
        Try
            InDialog(Of FSETUPDATABASE)(MainForm().BRSETUPDATABASE,
                Sub(f)
                    Assert.That(f.txtdatabase.Text, [Is].EqualTo(db))
                    f.txtdatabase.Text = "tidak_ada_db"
                    f.Button1.PerformClick()
                    ' After the failed connection the dialog stays open, and Koneksi.ini is
                    ' unchanged.
                    Assert.That(f.Visible, [Is].True)
                End Sub)
            Assert.That(Messages.Last(), Does.Contain("Koneksi database gagal"))
            Assert.That(File.ReadAllText(ini), [Is].EqualTo(before))
            InDialog(Of FSETUPDATABASE)(MainForm().BRSETUPDATABASE,
                Sub(f)
                    ' Padding the server name with spaces checks that the save trims it.
                    f.txtserver.Text = " " & f.txtserver.Text & " "
                    f.Button1.PerformClick()
                End Sub)
            ' The saved lines equal the old file split on line feeds with empty lines removed and
            ' each line trimmed, so the padding and any carriage returns are gone.
            Assert.That(File.ReadAllLines(ini), [Is].EqualTo(before.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()).ToArray()))
            Assert.That(database, [Is].EqualTo(db))
            Click(MainForm().BRNAMAAKUN)
            ' The account list loading rows shows the connection still works with the restored
            ' setting.
            Assert.That(Opened(Of FLISTAKUN)().GridView1.RowCount, [Is].GreaterThan(0))
        Finally
            File.WriteAllText(ini, before)
        End Try
    End Sub

    <Test>
    Public Sub TheStockCheckFlagMakesTheTillRefuseMoreThanTheStock()
        Login("ADMIN", "admin")
        InDialog(Of FSETTINGSTOCK)(MainForm().BRSETTINGSTOCK,
            Sub(f)
                f.CheckBox1.Checked = True
                f.Button1.PerformClick()
            End Sub)
        Try
            ' Row id 1 of mssettingstock stores the flag as "1".
            Assert.That(CStr(Scalar("select status from mssettingstock where id = 1")), [Is].EqualTo("1"))
            InDialog(Of FKASIR2)(MainForm().BRKASIR,
                Sub(k)
                    k.txtqty.Text = "99999"
                    Scan(k, "8990000000031")
                    ' 99999 units exceed the stock, so the scan is refused with a message and adds
                    ' no row to the till's grid.
                    Assert.That(Messages.Last(), Does.Contain("Stock Tidak Mencukupi"))
                    Assert.That(k.GridView1.RowCount, [Is].EqualTo(0))
                End Sub)
        Finally
            InDialog(Of FSETTINGSTOCK)(MainForm().BRSETTINGSTOCK,
                Sub(f)
                    ' The reopened screen shows CheckBox1 on and CheckBox2 off, as saved; the flag
                    ' is then cleared so later tests sell freely.
                    Assert.That(f.CheckBox1.Checked And Not f.CheckBox2.Checked, [Is].True)
                    f.CheckBox1.Checked = False
                    f.Button1.PerformClick()
                End Sub)
        End Try
        ' cek1 holds "0" once the flag has been cleared.
        Assert.That(cek1, [Is].EqualTo("0"))
    End Sub

    <Test>
    Public Sub TheCashAccountSetHereIsTheOneATillSalePostsTo()
        Login("ADMIN", "admin")
        Click(MainForm().BRSETUPAKUN)
        Dim s = Opened(Of FSETUPAKUNTRANSAKSI)()
        s.XtraTabControl1.SelectedTabPage = s.XtraTabPage7
        s.LOOKUPAKUNTUNAI.EditValue = "1102"
        s.Button13.PerformClick()
        Pump()
        Dim kodesi = ""
        Try
            ' group_concat over the KASIR tunai rows must give only 1102, so the save leaves one
            ' row.
            Assert.That(CStr(Scalar("select group_concat(kodeakun) from mssetupakun where form = 'KASIR' and deskripsi = 'KODE AKUN TUNAI'")), [Is].EqualTo("1102"))
            ' Saved with the credit account cleared, the save fails before it deletes the stored accounts.
            Click(MainForm().BRSETUPAKUN)
            s = Opened(Of FSETUPAKUNTRANSAKSI)()
            s.XtraTabControl1.SelectedTabPage = s.XtraTabPage7
            s.LOOKUPAKUNKREDIT.EditValue = Nothing
            ' The save throws NullReferenceException, and the stored rows are left as before.
            Assert.Throws(Of NullReferenceException)(Sub() s.Button13.PerformClick())
            s.Close()
            ' Ordered by deskripsi, KREDIT comes before TUNAI, so "1201,1102" means both rows
            ' survived the failed save.
            Assert.That(Scalar("select group_concat(kodeakun order by deskripsi) from mssetupakun where form = 'KASIR' and deskripsi in ('KODE AKUN TUNAI', 'KODE AKUN KREDIT')"), [Is].EqualTo("1201,1102"))
            InDialog(Of FKASIR2)(MainForm().BRKASIR,
                Sub(k)
                    Scan(k, "8990000000031")
                    k.SimpleButton1.PerformClick()
                    Pump()
                    ' The change screen FPENGEMBALIAN is its default instance, and the invoice
                    ' code is read from it before paying.
                    Dim p = Global.My.MyProject.Forms.FPENGEMBALIAN
                    p.TXTBAYAR.Text = "10000"
                    kodesi = p.TextBox1.Text
                    p.Button2.PerformClick()
                    Pump()
                End Sub)
            ' The till's invoice is posted to 1102, the cash account set above.
            Assert.That(CStr(Scalar("select kodeakuntotal from trsiheader where kodesi = @p0", kodesi)), [Is].EqualTo("1102"))
        Finally
            ' Puts the tunai account back to 1101 whatever happened above.
            Query("update mssetupakun set kodeakun = '1101' where form = 'KASIR' and deskripsi = 'KODE AKUN TUNAI'")
        End Try
    End Sub

    <Test>
    Public Sub EveryPostingAccountTabSavesTheAccountsItShows()
        Login("ADMIN", "admin")
        ' A snapshot of every posting setting as form|deskripsi|kodeakun, in a fixed order so two
        ' snapshots compare line by line.
        Dim setup = Function() Query("select concat(form, '|', deskripsi, '|', kodeakun) from mssetupakun order by form, deskripsi").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToList()
        Dim before = setup()
        ' Pages 0 to 8: each tab's single BtnSimpanFix is clicked, and Single fails a tab with
        ' none or with more than one.
        For page = 0 To 8
            Click(MainForm().BRSETUPAKUN)
            Dim s = Opened(Of FSETUPAKUNTRANSAKSI)()
            s.XtraTabControl1.SelectedIndex = page
            s.XtraTabControl1.SelectedTab.Controls.OfType(Of BtnSimpanFix)().Single().PerformClick()
            Pump()
        Next
        Assert.That(setup(), [Is].EqualTo(before))
        ' Saved now, on the 24-hour clock.
        Assert.That(CInt(Scalar("select count(*) from mssetupakun where form in ('PEMBELIAN', 'PENJUALAN', 'HITUNG FISIK') and abs(timestampdiff(minute, tanggaledit, now())) > 5")), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub ASavingsAndLoansAccountIsSavedAndShownAgain()
        Login("ADMIN", "admin")
        Click(MainForm().BRSETUPAKUNSIMPANPINJAM)
        Dim s = Opened(Of FSETUPAKUNSIMPANPINJAM)()
        ' The screen opens showing 1203 for this account.
        Assert.That(s.LOOKUPPIUTANGBAYARDENDA.EditValue, [Is].EqualTo("1203"))
        s.XtraTabControl1.SelectedTabPage = s.XtraTabPage5
        s.LOOKUPPIUTANGBAYARDENDA.EditValue = "1201"
        s.Button9.PerformClick()
        Pump()
        Try
            ' Only 1201 is stored for the PEMBAYARAN DENDA form after the save.
            Assert.That(CStr(Scalar("select group_concat(kodeakun) from mssetupakun where form = 'PEMBAYARAN DENDA'")), [Is].EqualTo("1201"))
            Click(MainForm().BRSETUPAKUNSIMPANPINJAM)
            Assert.That(Opened(Of FSETUPAKUNSIMPANPINJAM)().LOOKUPPIUTANGBAYARDENDA.EditValue, [Is].EqualTo("1201"))
        Finally
            ' Restores 1203 for later tests.
            Query("update mssetupakun set kodeakun = '1203' where form = 'PEMBAYARAN DENDA'")
        End Try
    End Sub

    <Test>
    Public Sub APriceTierAppliedByPercentAndRupiahShowsInTheUnitPrices()
        Query("delete from mstingkatharga where kodetingkat = 'TACCT1'")
        Query("insert into mstingkatharga (kodetingkat, tingkatharga, persen) values ('TACCT1', 'HARGA UJI', 10)")
        Login("ADMIN", "admin")
        Click(MainForm().BRSETTINGHARGA)
        Dim s = Opened(Of FSETTINGHARGA)()
        s.LookUpEdit1.EditValue = "TACCT1"
        ' Choosing the tier loads its 10 percent into the box.
        Assert.That(s.txtpersen.Text, [Is].EqualTo("10"))
        s.Chpersen.Checked = True
        s.chrupiah.Checked = True
        s.txtrupiah.Text = "500"
        s.brsimpan.PerformClick()
        Pump()
        Try
            ' 12000 + 10 % + Rp 500
            Assert.That(CDec(Scalar("select hjkonversi from msbarangkonversi where kodebarang = 'BRG0000001' and satuan = 'PCS' and kodetingkat = 'TACCT1'")), [Is].EqualTo(13700D))
            ' The base tier T00001 keeps its 12000.
            Assert.That(CDec(Scalar("select hjkonversi from msbarangkonversi where kodebarang = 'BRG0000001' and kodetingkat = 'T00001'")), [Is].EqualTo(12000D))
            Assert.That(s.Visible, [Is].False)
        Finally
            ' Removes the unit prices made for TACCT1.
            Query("delete from msbarangkonversi where kodetingkat = 'TACCT1'")
        End Try
    End Sub
End Class
End Namespace
