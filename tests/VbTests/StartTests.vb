' Drives the start-up path through the real forms: a refused login, the owner's login with its
' password rehash, per-user rights on the ribbon, the dashboard, the unbalanced-journal report and
' the checks run when the main form closes. Every test reads the screen through shared helpers and
' checks it against the database with direct SQL. Tests run by their Order value, so the refused
' login comes first and the close and update test comes last. The last test serves version files
' from a temporary folder through a local script on port 8766, then looks for the updater among
' the running processes.
Imports System.IO

Namespace TALDEDOR
''' <summary>The start: login, rights, the close-time FIFO check and the update offer.</summary>
<TestFixture>
Public Class StartTests

    <Test, Order(1)>
    Public Sub WrongPasswordIsRefusedAndClearsTheBoxes()
        Dim f = MainForm()
        ' The login count is taken first, so the last assertion can show that a refused login
        ' writes no row to mslogin.
        Dim logins = CInt(Scalar("select count(*) from mslogin"))
        Login("ADMIN", "salah")
        Assert.That(Messages.Last(), Does.Contain("Nama Pengguna atau Password salah."))
        Dim l = Global.My.MyProject.Forms.FLOGIN
        ' The two texts are joined, so this passes only when both boxes were emptied.
        Assert.That(l.TextBox1.Text & l.TextBox2.Text, [Is].Empty)
        Assert.That(CInt(Scalar("select count(*) from mslogin")), [Is].EqualTo(logins))
    End Sub

    <Test, Order(2)>
    Public Sub OwnerLogsInRehashesThePasswordAndSeesTheDashboard()
        Login("ADMIN", "admin")
        Dim f = MainForm()
        Assert.That(f.ribbonControl.Enabled, [Is].True)
        Assert.That(f.KODE.Caption, [Is].EqualTo("ADMIN"))
        Assert.That(f.HAKAKSES.Caption, [Is].EqualTo("OWNER"))
        Assert.That(f.divisi.Caption, [Is].EqualTo("PUSAT"))
        ' Once the owner has logged in, the stored password must start with "$2".
        Assert.That(CStr(Scalar("select password from mspengguna where kodepengguna='ADMIN'")), Does.StartWith("$2"))
        Assert.That(CInt(Scalar("select count(*) from mslogin where kodepengguna='ADMIN'")), [Is].GreaterThan(0))
        Assert.That(Opened(Of FDASHBOARD)(), [Is].Not.Null)
        ' The bcrypt hash still lets the owner in.
        Login("ADMIN", "admin")
        Assert.That(MainForm().KODE.Caption, [Is].EqualTo("ADMIN"))
    End Sub

    <Test, Order(3)>
    Public Sub RightsShowOnlyTheGrantedItemsAndRefuseTheOthers()
        ' The delete comes first so that the insert does not fail when the test runs again on the
        ' same database.
        Query("delete from mspengguna where kodepengguna='KASIR1'")
        Query("insert into mspengguna (kodepengguna, namapengguna, password, hakakses, kodedivisi) values ('KASIR1','KASIR1','rahasia','KASIR','PUSAT')")
        Query("delete from tr_form_akses where kodepengguna='KASIR1'")
        Query("insert into tr_form_akses (kodepengguna, FORM, LIHAT) values ('KASIR1','SUPPLIER',1)")
        Query("insert into modul_akses (kodepengguna, MODUL, LIHAT) values ('KASIR1','DATA',1)")
        Login("KASIR1", "rahasia")
        Dim f = MainForm()
        Assert.That(f.BRSUPPLIER.Visibility, [Is].EqualTo(DevExpress.XtraBars.BarItemVisibility.Always))
        Assert.That(f.BRMERK.Visibility, [Is].EqualTo(DevExpress.XtraBars.BarItemVisibility.Never))
        ' A form that was not granted makes OpenIfAllowed return False and shows a refusal
        ' message, which the next line checks.
        Assert.That(f.OpenIfAllowed(Of FLISTMERK)("MERK"), [Is].False)
        Assert.That(Messages.Last(), Does.Contain("Akses ke 'MERK' tidak diizinkan."))
        Click(f.BRSUPPLIER)
        Assert.That(Opened(Of FLISTSUPPLIER)(), [Is].Not.Null)
    End Sub

    <Test, Order(3)>
    Public Sub DashboardShowsTodaysSalesAndKeepsItsAutoRefresh()
        Query("insert into trsiheader (kodesi, tanggalfaktur) values ('SI-DASH-T', now())")
        Query("insert into trsidetail (kodesi, kodebarang, qty, hargatotal) values ('SI-DASH-T', 'BRG0000001', 1, 123456)")
        Try
            Login("ADMIN", "admin")
            Dim d = Opened(Of FDASHBOARD)()
            Dim hariIni = CDec(Scalar("select sum(total) from vwsiheader where tanggalfaktur = curdate()"))
            Assert.That(hariIni, [Is].GreaterThanOrEqualTo(123456D))
            ' The label uses Indonesian grouping. A total of 123456 becomes "Rp 123.456,-".
            Assert.That(d.lblpinjaman.Text, [Is].EqualTo("Rp " & hariIni.ToString("N0", New Globalization.CultureInfo("id-ID")) & ",-"))
            Dim chart = d.Panel2.Controls.OfType(Of System.Windows.Forms.DataVisualization.Charting.Chart)().Single()
            Dim jual = chart.Series("Penjualan").Points
            ' The chart has seven sales points. The last one, index 6, must equal today's total
            ' from the view.
            Assert.That(jual.Count, [Is].EqualTo(7))
            Assert.That(jual(6).YValue, [Is].EqualTo(CDbl(hariIni)))
            d.CheckBox1.Checked = True
            Pump()
            Assert.That(Messages.Last(), Does.Contain("Auto Refresh telah disimpan"))
            d.Close()
            Login("ADMIN", "admin")
            Assert.That(Opened(Of FDASHBOARD)().CheckBox1.Checked, [Is].True)
        Finally
            Query("delete from trsidetail where kodesi='SI-DASH-T'")
            Query("delete from trsiheader where kodesi='SI-DASH-T'")
            ' Deleting the saved settings file keeps the auto-refresh choice from reaching later
            ' tests.
            IO.File.Delete(myPath & "Dashboard.ini")
        End Try
    End Sub

    <Test, Order(3)>
    Public Sub AnUnbalancedJournalIsReportedAtLogin()
        Query("insert into trjurnalheader (kodejurnal, tanggal, keterangan) values ('JU-TB-T', now(), 'tidak balance')")
        Query("insert into trjurnaldetail (kodejurnal, kodeakun, D, K) values ('JU-TB-T', '1101', 500, 0)")
        Try
            Login("ADMIN", "admin")
            ' Has.Some searches every message, because the journal warning need not be the last
            ' one shown at login.
            Assert.That(Messages, Has.Some.Contain("tidak balance").And.Contain("JU-TB-T"))
        Finally
            Query("delete from trjurnaldetail where kodejurnal='JU-TB-T'")
            Query("delete from trjurnalheader where kodejurnal='JU-TB-T'")
        End Try
    End Sub

    <Test, Order(4)>
    Public Sub CloseIsBlockedByAFifoFindingThenOffersTheUpdate()
        Login("ADMIN", "admin")
        Query("insert into trsiheader (kodesi, tanggalcreated) values ('SI-FIFO-T', now())")
        Query("insert into trsidetail (kodesi, kodebarang, qty, hbkonversi, tutuphpp) values ('SI-FIFO-T','BRG0000001',1,1000,1)")
        Dim f = MainForm()
        f.Close()
        Pump()
        Assert.That(Messages.Last(), Does.Contain("Validasi FIFO vs HBKonversi gagal").And.Contain("SI-FIFO-T"))
        ' A failed FIFO check cancels the close, so the form stays undisposed and the update part
        ' can reuse it.
        Assert.That(f.IsDisposed, [Is].False)
        ' The FIFO finding is removed before the update part, so the later closes are not blocked
        ' by it.
        Query("delete from trsidetail where kodesi='SI-FIFO-T'")
        Query("delete from trsiheader where kodesi='SI-FIFO-T'")

        ' A new GUID gives each run its own empty folder to serve from.
        Dim www = Path.Combine(Path.GetTempPath(), "taldedor-update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(www)
        File.WriteAllText(Path.Combine(www, "version.txt"), "0.9.10" & vbLf)
        Dim serve = Path.GetFullPath(Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../../stubs/update-server/serve.sh"))
        ' The script receives the port and the folder. Both paths are quoted in case they contain
        ' spaces.
        Dim server = Process.Start(New ProcessStartInfo("bash", """" & serve & """ 8766 """ & www & """") With {.UseShellExecute = False})
        ' The updater sits beside the running program, as it is installed.
        Dim beside = Path.Combine(Application.StartupPath, "TALDEDORUpdater.exe")
        File.Copy(Path.Combine(TestContext.CurrentContext.TestDirectory, "TALDEDORUpdater.exe"), beside, True)
        Try
            ' The pause gives the server time to start listening before any version request is
            ' made.
            Threading.Thread.Sleep(1500)
            ' The program's own version is a plain number (what Application.ProductVersion gives it), so versions compare
            ' as numbers: an older one served offers nothing, a newer one is offered.
            Dim versi = GetType(Form1).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False).Cast(Of Reflection.AssemblyInformationalVersionAttribute)().Single().InformationalVersion
            Assert.That(Version.TryParse(versi, Nothing), [Is].True, versi)
            Dim sebelum = Messages.Count
            ' The version served here is older, so this closing event must add no message at all.
            SalesTests.Raise(f, "FormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
            Assert.That(Messages.Skip(sebelum), [Is].Empty)
            File.WriteAllText(Path.Combine(www, "version.txt"), "99.0.0" & vbLf)
            f.Close()
            Pump(1000)
            Assert.That(Messages, Has.Some.Contain("Update tersedia.").And.Contain("99.0.0"))
            ' The updater is found by its command line, which must name its executable and this
            ' test process's id after --pid.
            Dim updater = Process.GetProcesses().FirstOrDefault(Function(p) CommandLine(p).Contains("TALDEDORUpdater.exe") AndAlso
                                                                           CommandLine(p).Contains("--pid " & Process.GetCurrentProcess().Id))
            Assert.That(updater, [Is].Not.Null, "updater not started")
            ' The download address uses the same local port as the version file.
            Assert.That(CommandLine(updater), Does.Contain("--zip-url http://127.0.0.1:8766/TALDEDOR.zip"))
            updater.Kill()
        Finally
            ' The Finally block stops the server and removes the copied updater even when an
            ' assertion fails.
            server.Kill()
            File.Delete(beside)
        End Try
    End Sub

    ''' <summary>
    ''' Reads /proc/&lt;pid&gt;/cmdline, where arguments are separated by NUL characters. Replacing
    ''' those with spaces makes the text searchable. A process that cannot be read gives "", so it
    ''' never matches.
    ''' </summary>
    Private Shared Function CommandLine(p As Process) As String
        Try
            Return File.ReadAllText("/proc/" & p.Id & "/cmdline").Replace(ChrW(0), " ")
        Catch
            Return ""
        End Try
    End Function
End Class
End Namespace
