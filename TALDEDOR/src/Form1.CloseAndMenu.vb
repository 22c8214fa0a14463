' Handles shutdown of the main ribbon window and wires its menu items to the screens they open. On
' a user-started close, FormClosing first runs a FIFO versus HBKonversi check and cancels the
' close if that check reports findings. It then asks a server for the latest version string and,
' if that version is newer and the user agrees, starts an external updater before the window
' finishes closing. The update path calls TryGetServerVersion, IsServerVersionNewer and
' TryStartUpdaterOnClose in that order, and reads its URLs through GetAppSettingOrDefault. Most
' menu handlers pass a form type and a key string to OpenIfAllowed, while a few use ShowDlg,
' ShowMdi or an owner check against HAKAKSES.Caption.
Imports System.Configuration
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ColorWheel

Namespace TALDEDOR
Partial Public Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Declared as a Decimal literal (0.01D), so any comparison against it stays in exact decimal
    ''' arithmetic instead of floating point.
    ''' </summary>
    Private Const TOLERANSI_HBKONVERSI_CLOSE As Decimal = 0.01D

    ''' <summary>
    ''' Public wrapper that only forwards to NotifyUnbalancedJurnalOnStartup, so outside callers can
    ''' run the same notification on demand.
    ''' </summary>
    Public Sub CheckUnbalancedJurnalNotificationForCurrentUser()
        NotifyUnbalancedJurnalOnStartup()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A close forced by a Windows shutdown or by Task Manager skips both the validation and
        ' the update prompt, so no dialog can hold up a system-driven exit. Every other reason
        ' goes through both, including Me.Close from the exit menu items.
        If e.CloseReason = CloseReason.WindowsShutDown OrElse e.CloseReason = CloseReason.TaskManagerClosing Then
            Return
        End If

        Try
            Dim affectedDocs As Integer
            Dim lastDoc As String = ""
            ' ValidateFifoHbKonversiSaatTutup reports two things through ByRef: the number of
            ' findings and one sample document. A False result blocks the close.
            If Not ValidateFifoHbKonversiSaatTutup(affectedDocs, lastDoc) Then
                ' Example: with affectedDocs = 3 and lastDoc blank, the message has only the count
                ' line and the instruction line. The sample-document line is added only when
                ' lastDoc has visible text.
                Dim msg As String = "Validasi FIFO vs HBKonversi gagal. Temuan: " & affectedDocs.ToString()
                If Not String.IsNullOrWhiteSpace(lastDoc) Then
                    msg &= Environment.NewLine & "Contoh dokumen: " & lastDoc
                End If
                msg &= Environment.NewLine & Environment.NewLine & "Aplikasi tidak ditutup. Silakan cek via menu Cek Jurnal/Audit FIFO."
                PopupHelper.Show(msg, "Validasi Penutupan", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Setting Cancel keeps the form open. Returning here also skips the update check,
                ' so an update is offered only after validation has passed.
                e.Cancel = True
                Return
            End If
        Catch ex As Exception
            ' If the validation itself throws, the user decides. Any answer other than Yes cancels
            ' the close, while Yes falls through to the update check.
            If PopupHelper.Show("Validasi FIFO saat menutup aplikasi gagal: " & ex.Message & Environment.NewLine &
                "Tetap tutup aplikasi?", "Validasi Penutupan", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                e.Cancel = True
                Return
            End If
        End Try

        ' The update check runs only once the close is already allowed. Each Return below just
        ' ends the handler, and the form still closes. The empty Catch swallows any exception, so
        ' an update problem never stops the application from exiting.
        Try
            Dim serverVersion As String = ""
            ' When the server can't be reached or sends an empty response, the user sees no prompt
            ' and the form closes normally.
            If Not TryGetServerVersion(serverVersion) Then Return

            Dim currentVersion As String = Application.ProductVersion
            ' When the server version is equal or older, there is no prompt.
            If Not IsServerVersionNewer(serverVersion, currentVersion) Then Return

            Dim ask As DialogResult = PopupHelper.Show(
                "Update tersedia." & Environment.NewLine &
                "Versi saat ini: " & currentVersion & Environment.NewLine &
                "Versi terbaru: " & serverVersion & Environment.NewLine & Environment.NewLine &
                "Download dan pasang update sekarang?",
                "Update Aplikasi",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question)

            If ask = DialogResult.Yes Then
                ' The updater runs as a separate process while this form carries on closing. A No
                ' answer simply lets the close finish.
                TryStartUpdaterOnClose(serverVersion)
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Downloads the version text with a synchronous WebClient call, so the close waits until the
    ''' request finishes or fails. Returns True only when the cleaned text is non-empty.
    ''' </summary>
    Private Function TryGetServerVersion(ByRef serverVersion As String) As Boolean
        Dim versionUrl As String = GetAppSettingOrDefault("UpdateVersionUrl", DefaultUpdateVersionUrl)
        ' Cleared before the request, so a failed call leaves the caller holding an empty string
        ' rather than whatever it passed in.
        serverVersion = ""
        Try
            Using webClient As New WebClient()
                Dim responseText As String = webClient.DownloadString(versionUrl)
                serverVersion = If(responseText, "").Trim().Replace(vbCr, "").Replace(vbLf, "")
                Return serverVersion <> ""
            End Using
        Catch
            ' Any download error, such as a bad URL, no network or an HTTP error status, is
            ' treated as "no update available".
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prefers a numeric Version comparison. It falls back to a text comparison only when either
    ''' string fails to parse.
    ''' </summary>
    Private Function IsServerVersionNewer(serverVersionText As String, currentVersionText As String) As Boolean
        Dim serverVer As Version = Nothing
        Dim currentVer As Version = Nothing

        ' Version.TryParse needs two to four numeric parts, so "1.2.10" and "1.2.9" both parse and
        ' 1.2.10 > 1.2.9 gives True. Strings such as "2" or "v1.3" fail to parse and drop to the
        ' text comparison below.
        If Version.TryParse(serverVersionText, serverVer) AndAlso Version.TryParse(currentVersionText, currentVer) Then
            Return serverVer > currentVer
        End If

        Return String.Compare(serverVersionText, currentVersionText, StringComparison.OrdinalIgnoreCase) > 0
    End Function

    ''' <summary>
    ''' A missing, blank or unreadable setting falls back to defaultValue. A setting that is found
    ''' is returned trimmed.
    ''' </summary>
    Private Function GetAppSettingOrDefault(key As String, defaultValue As String) As String
        Try
            ' AppSettings returns Nothing for an absent key, and IsNullOrWhiteSpace below treats
            ' that the same as a blank value.
            Dim value As String = ConfigurationManager.AppSettings(key)
            If Not String.IsNullOrWhiteSpace(value) Then Return value.Trim()
        Catch
        End Try
        Return defaultValue
    End Function

    ''' <summary>
    ''' Builds a command line and starts the updater executable that sits beside this program. If
    ''' the zip URL is blank or the updater file is absent, it shows a warning and returns, and the
    ''' application then closes without updating.
    ''' </summary>
    Private Sub TryStartUpdaterOnClose(serverVersion As String)
        Dim zipUrl As String = GetAppSettingOrDefault("UpdateZipUrl", DefaultUpdateZipUrl)
        Dim sha256Url As String = GetAppSettingOrDefault("UpdateZipSha256Url", DefaultUpdateZipSha256Url)
        ' Only the zip URL is required here. The checksum URL is not checked before it is used in
        ' the arguments.
        If String.IsNullOrWhiteSpace(zipUrl) Then
            PopupHelper.Show("Konfigurasi UpdateZipUrl belum diisi.", "Update", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' UpdaterExeName is resolved against Application.StartupPath, the folder of the running
        ' executable, not against the current working directory.
        Dim updaterPath As String = Path.Combine(Application.StartupPath, UpdaterExeName)
        If Not File.Exists(updaterPath) Then
            PopupHelper.Show("Updater tidak ditemukan: " & updaterPath, "Update", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Dim appExe As String = Application.ExecutablePath
        Dim pid As Integer = Process.GetCurrentProcess().Id
        Dim args As String = "--pid " & pid.ToString() &
            " --app-dir """ & Application.StartupPath & """" &
            " --app-exe """ & appExe & """" &
            " --zip-url """ & zipUrl.Replace("""", "") & """" &
            " --sha256-url """ & sha256Url.Replace("""", "") & """" &
            " --target-version """ & serverVersion.Replace("""", "") & """"

        ' UseShellExecute False launches the file directly with these arguments. CreateNoWindow
        ' False lets a console updater show its window. The working directory is the application
        ' folder, so relative paths in the updater resolve there.
        Dim psi As New ProcessStartInfo(updaterPath, args) With {
            .WorkingDirectory = Application.StartupPath,
            .UseShellExecute = False,
            .CreateNoWindow = False
        }
        ' Start is not waited on, so the form continues closing as soon as this returns. If Start
        ' throws, the empty Catch in FormClosing absorbs it.
        Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Each menu handler passes a form type, a key string, True and Nothing to OpenIfAllowed. The
    ''' key string is the only thing, besides the type argument, that tells one item's call from
    ''' another's.
    ''' </summary>
    Private Sub BRMERK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRMERK.ItemClick
        OpenIfAllowed(Of FLISTMERK)("MERK", True, Nothing)
    End Sub

    Private Sub BRKATEGORI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRKATEGORI.ItemClick
        OpenIfAllowed(Of FLISTKATEGORI)("KATEGORI", True, Nothing)
    End Sub

    Private Sub BRBARANG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRBARANG.ItemClick
        ' Just two menu items route through WithWait: BRBARANG and BRPENJUALAN. The lambda defers
        ' the OpenIfAllowed call, so WithWait controls when it runs.
        WithWait(Sub()
                     OpenIfAllowed(Of FLISTBARANG)("BARANG", True, Nothing)
                 End Sub)
    End Sub

    Private Sub BRSUPPLIER_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSUPPLIER.ItemClick
        OpenIfAllowed(Of FLISTSUPPLIER)("SUPPLIER", True, Nothing)
    End Sub

    Private Sub BRPELANGGAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPELANGGAN.ItemClick
        OpenIfAllowed(Of FLISTPELANGGAN)("PELANGGAN", True, Nothing)
    End Sub

    Private Sub BRJALURSALES_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRJALURSALES.ItemClick
        OpenIfAllowed(Of FLISTJALURSALES)("JALUR SALES", True, Nothing)
    End Sub

    Private Sub BRSALES_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSALES.ItemClick
        OpenIfAllowed(Of FLISTSALESMAN)("SALES", True, Nothing)
    End Sub

    Private Sub BRBARCODE_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRBARCODE.ItemClick
        OpenIfAllowed(Of FPREVIEWDATABARANG)("BARCODE", True, Nothing)
    End Sub

    Private Sub BRDIVISI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRDIVISI.ItemClick
        OpenIfAllowed(Of FLISTDIVISI)("DIVISI", True, Nothing)
    End Sub

    Private Sub BRJURNAL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRJURNAL.ItemClick
        OpenIfAllowed(Of FLISTJURNAL)("LIST JURNAL", True, Nothing)
    End Sub

    ''' <summary>
    ''' The cash-in, cash-out, journal and list-journal items all open FLISTJURNAL with the same
    ''' "LIST JURNAL" key, so they behave identically.
    ''' </summary>
    Private Sub BRKASMASUK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRKASMASUK.ItemClick
        OpenIfAllowed(Of FLISTJURNAL)("LIST JURNAL", True, Nothing)
    End Sub

    Private Sub BRKASKELUAR_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRKASKELUAR.ItemClick
        OpenIfAllowed(Of FLISTJURNAL)("LIST JURNAL", True, Nothing)
    End Sub

    Private Sub BRLISTJURNAL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLISTJURNAL.ItemClick
        OpenIfAllowed(Of FLISTJURNAL)("LIST JURNAL", True, Nothing)
    End Sub

    Private Sub BRTIPEJURNAL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRTIPEJURNAL.ItemClick
        OpenIfAllowed(Of FlistTipeJurnal)("TIPE JURNAL", True, Nothing)
    End Sub

    Private Sub BRTUTUPJURNAL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRTUTUPJURNAL.ItemClick
        OpenIfAllowed(Of FLISTTUTUPJURNAL)("TUTUP JURNAL", True, Nothing)
    End Sub

    Private Sub BRSETUPAKUN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSETUPAKUN.ItemClick
        OpenIfAllowed(Of FSETUPAKUNTRANSAKSI)("SETUP AKUN", True, Nothing)
    End Sub

    Private Sub BRSETUPAKUNSIMPANPINJAM_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSETUPAKUNSIMPANPINJAM.ItemClick
        OpenIfAllowed(Of FSETUPAKUNSIMPANPINJAM)("SETUP AKUN SIMPAN PINJAM", True, Nothing)
    End Sub
    Private Sub BRORDERPEMBELIAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRORDERPEMBELIAN.ItemClick
        OpenIfAllowed(Of FLISTORDERPEMBELIAN)("ORDER PEMBELIAN", True, Nothing)
    End Sub

    Private Sub BRPEMBELIAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPEMBELIAN.ItemClick
        OpenIfAllowed(Of FLISTPEMBELIAN)("PEMBELIAN", True, Nothing)
    End Sub

    Private Sub BRRETURPEMBELIAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRRETURPEMBELIAN.ItemClick
        OpenIfAllowed(Of FLISTRETURPEMBELIAN)("RETUR PEMBELIAN", True, Nothing)
    End Sub

    Private Sub BRPEMBAYARANHUTANG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPEMBAYARANHUTANG.ItemClick
        OpenIfAllowed(Of FLISTPEMBAYARANHUTANG)("PEMBAYARAN HUTANG", True, Nothing)
    End Sub

    Private Sub BRLISTBGKELUAR_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLISTBGKELUAR.ItemClick
        OpenIfAllowed(Of FLISTBGKELUAR)("LIST BG KELUAR", True, Nothing)
    End Sub

    Private Sub BRLISTPENCAIRANBGKELUAR_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLISTPENCAIRANBGKELUAR.ItemClick
        OpenIfAllowed(Of FLISTPENCAIRANBGKELUAR)("LIST PENCAIRAN BG KELUAR", True, Nothing)
    End Sub

    Private Sub BRORDERPENJUALAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRORDERPENJUALAN.ItemClick
        OpenIfAllowed(Of FLISTORDERPENJUALAN)("ORDER PENJUALAN", True, Nothing)
    End Sub

    Private Sub BRPENJUALAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPENJUALAN.ItemClick
        WithWait(Sub()
                     OpenIfAllowed(Of FLISTPENJUALAN)("PENJUALAN", True, Nothing)
                 End Sub)
    End Sub
    ''' <summary>
    ''' Opens FLISTPENDING but passes the "ORDER PENJUALAN" key, the same key as the
    ''' BRORDERPENJUALAN item.
    ''' </summary>
    Private Sub BarButtonItem40_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem40.ItemClick
        OpenIfAllowed(Of FLISTPENDING)("ORDER PENJUALAN", True, Nothing)
    End Sub
    Private Sub BRRETURPENJUALAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRRETURPENJUALAN.ItemClick
        OpenIfAllowed(Of FLISTRETURPENJUALAN)("RETUR PENJUALAN", True, Nothing)
    End Sub

    Private Sub BRPEMBAYARANPENJUALAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPEMBAYARANPENJUALAN.ItemClick
        OpenIfAllowed(Of FLISTPEMBAYARANPIUTANG)("PEMBAYARAN PENJUALAN", True, Nothing)
    End Sub

    ''' <summary>
    ''' Uses ShowDlg with no key string, unlike the OpenIfAllowed items, so no access key is passed
    ''' for this screen.
    ''' </summary>
    Private Sub BRKASIR_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRKASIR.ItemClick
        ShowDlg(Of FKASIR2)(Nothing)
    End Sub

    Private Sub BRKONSINYASI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRKONSINYASI.ItemClick
        OpenIfAllowed(Of FLISTKONSINYASIMASUK)("KONSINYASI", True, Nothing)
    End Sub

    Private Sub BRPEMBAYARANKONSINYASI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPEMBAYARANKONSINYASI.ItemClick
        OpenIfAllowed(Of FLISTPEMBAYARANKONSINYASI)("PEMBAYARAN KONSINYASI", True, Nothing)
    End Sub

    Private Sub BRLPRPEMBELIAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLPRPEMBELIAN.ItemClick
        OpenIfAllowed(Of FFILTERLAPORANPEMBELIAN)("LAPORAN PEMBELIAN", True, Nothing)
    End Sub

    Private Sub BRLPRPENJUALAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLPRPENJUALAN.ItemClick
        OpenIfAllowed(Of FFILTERLAPORANPENJUALAN)("LAPORAN PENJUALAN", True, Nothing)
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        OpenIfAllowed(Of ALLPENJUALAN)("ALL PENJUALAN", True, Nothing)
    End Sub
    Private Sub BRLPRSTOCK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLPRSTOCK.ItemClick
        OpenIfAllowed(Of FFILTERLAPORANSTOCK)("LAPORAN STOCK", True, Nothing)
    End Sub

    Private Sub BRLPRAKUNTANSI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLPRAKUNTANSI.ItemClick
        OpenIfAllowed(Of FFILTERLAPORANAKUNTANSI)("LAPORAN AKUNTANSI", True, Nothing)
    End Sub

    Private Sub BRLPRHUTANG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLPRHUTANG.ItemClick
        OpenIfAllowed(Of FFILTERLAPORANHUTANG)("LAPORAN HUTANG", True, Nothing)
    End Sub

    Private Sub BRLPRPIUTANG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLPRPIUTANG.ItemClick
        OpenIfAllowed(Of FFILTERLAPORANPIUTANG)("LAPORAN PIUTANG", True, Nothing)
    End Sub

    Private Sub BRLPRPENGIRIMAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLPRPENGIRIMAN.ItemClick
        OpenIfAllowed(Of FFILTERLAPORANPENGIRIMAN)("LAPORAN PENGIRIMAN", True, Nothing)
    End Sub
    Private Sub BROPNAME_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BROPNAME.ItemClick
        OpenIfAllowed(Of FLISTOPNAME)("OPNAME", True, Nothing)
    End Sub

    Private Sub BRHITUNGFISIK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRHITUNGFISIK.ItemClick
        OpenIfAllowed(Of FLISTHITUNGFISIK)("HITUNG FISIK", True, Nothing)
    End Sub
    Private Sub BRRAKITAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRRAKITAN.ItemClick
        OpenIfAllowed(Of FLISTRAKITAN)("RAKITAN", True, Nothing)
    End Sub
    Private Sub BRSETTINGSTOCK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSETTINGSTOCK.ItemClick
        ' Opened through ShowDlg, like the cashier screen, with no access key argument.
        ShowDlg(Of FSETTINGSTOCK)(Nothing)
    End Sub
    ''' <summary>
    ''' Designer names such as BarButtonItemNN carry no meaning. The type argument and key string
    ''' show which screen each item opens.
    ''' </summary>
    Private Sub BarButtonItem27_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem27.ItemClick
        OpenIfAllowed(Of LISTHUTANG)("HUTANG INTERNAL", True, Nothing)
    End Sub
    Private Sub BarButtonItem28_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem28.ItemClick
        OpenIfAllowed(Of LISTPIUTANG)("PIUTANG INTERNAL", True, Nothing)
    End Sub
    Private Sub BarButtonItem29_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem29.ItemClick
        OpenIfAllowed(Of FListPembayaranGaji)("PENGGAJIAN", True, Nothing)
    End Sub
    Private Sub BarButtonItem36_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem36.ItemClick
        OpenIfAllowed(Of FMONITORPROGRAM)("DATA PENGAMBILAN DAN PIUTANG", True, Nothing)
    End Sub
    Private Sub BarButtonItem39_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem39.ItemClick
        OpenIfAllowed(Of FMONITORDETAIL)("MONITOR DETAIL", True, Nothing)
    End Sub
    Private Sub BarButtonItem38_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem38.ItemClick
        OpenIfAllowed(Of FPERJALANANSALES)("DATA RUTE", True, Nothing)
    End Sub
    Private Sub BarButtonItem41_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem41.ItemClick
        OpenIfAllowed(Of FLISTKUNJUNGAN)("KUNJUNGAN", True, Nothing)
    End Sub


    ''' <summary>
    ''' The user and access-rights screens follow the same OpenIfAllowed pattern, so reaching the
    ''' rights editor also depends on its own key.
    ''' </summary>
    Private Sub BRPENGGUNA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPENGGUNA.ItemClick
        OpenIfAllowed(Of FLISTPENGGUNA)("PENGGUNA", True, Nothing)
    End Sub

    Private Sub BRHAKAKSES_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRHAKAKSES.ItemClick
        OpenIfAllowed(Of FHAKAKSES)("HAK AKSES", True, Nothing)
    End Sub

    ''' <summary>
    ''' The company and database setup screens go through ShowDlg with no key string, like the other
    ''' dialog-style items.
    ''' </summary>
    Private Sub BRSETUPPERUSAHAAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSETUPPERUSAHAAN.ItemClick
        ShowDlg(Of FSETUPPERUSAHAAN)(Nothing)
    End Sub

    Private Sub BRSETUPDATABASE_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSETUPDATABASE.ItemClick
        ShowDlg(Of FSETUPDATABASE)(Nothing)
    End Sub

    Private Sub BarButtonItem44_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem44.ItemClick
        ' Saves the skin name currently active in UserLookAndFeel.Default. The confirmation
        ' appears only when saveskin returns True; a False result shows nothing.
        If saveskin(UserLookAndFeel.Default.SkinName) = True Then
            PopupHelper.Show("Thema telah disimpan!", "Sukses", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub BREXIT_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BREXIT.ItemClick
        ' Close raises FormClosing, so the FIFO validation and update prompt still run after Yes.
        ' A failed validation keeps the application open even though the user confirmed.
        If MsgBox("Yakin Keluar Dari Aplikasi?", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub iExit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles iExit.ItemClick
        ' Same flow as BREXIT with different wording. The close still passes through the
        ' FormClosing checks.
        If MsgBox("Apakah Anda Yakin Ingin Keluar Dari Aplikasi APOS???", MsgBoxStyle.YesNo, "Perhatian") = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub BarButtonItem48_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem48.ItemClick
        ' An exact, case-sensitive match on "OWNER" shows TUTUPBUKUHARIAN modally before closing.
        ' Both branches end in Close, so FormClosing validation runs for every user.
        If HAKAKSES.Caption = "OWNER" Then
            TUTUPBUKUHARIAN.ShowDialog()
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub
    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ' A Nothing caption is treated as "", and the caption is trimmed and compared ignoring
        ' case, so " owner" also counts as OWNER.
        If String.Equals(If(HAKAKSES.Caption, "").Trim(), "OWNER", StringComparison.OrdinalIgnoreCase) Then
            OpenIfAllowed(Of FDASHBOARD)("DASHBOARD", True, Nothing)
        Else
            MsgBox("Fitur Dashboard Hanya Diperuntukkan Untuk OWNER!", vbInformation)
        End If
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        OpenIfAllowed(Of FHISTORY)("HISTORY", True, Nothing)
    End Sub

    Private Sub BRSETTINGHARGA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSETTINGHARGA.ItemClick
        OpenIfAllowed(Of FSETTINGHARGA)("SETTING HARGA", True, Nothing)
    End Sub

    Private Sub BRTINGKATHARGA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRTINGKATHARGA.ItemClick
        OpenIfAllowed(Of FLISTHARGA)("TINGKAT HARGA", True, Nothing)
    End Sub

    Private Sub BRGUDANG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRGUDANG.ItemClick
        OpenIfAllowed(Of FLISTLOKASI)("LOKASI", True, Nothing)
    End Sub

    Private Sub BRSTOCKGUDANG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSTOCKGUDANG.ItemClick
        OpenIfAllowed(Of FSTOCKGUDANG)("STOCK GUDANG", True, Nothing)
    End Sub

    Private Sub BRTRANSFERSTOCK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRTRANSFERSTOCK.ItemClick
        OpenIfAllowed(Of FLISTTRANSFERSTOCK)("TRANSFER STOCK", True, Nothing)
    End Sub

    Private Sub BRPENGIRIMAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPENGIRIMAN.ItemClick
        OpenIfAllowed(Of FLISTPENGIRIMAN)("PENGIRIMAN", True, Nothing)
    End Sub
    Private Sub BRPENCAIRANBGMASUK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPENCAIRANBGMASUK.ItemClick
        OpenIfAllowed(Of FLISTPENCAIRANBGMASUKKAN)("LIST PENCAIRAN BG MASUK", True, Nothing)
    End Sub
    Private Sub BRLISTBGMASUK_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLISTBGMASUK.ItemClick
        OpenIfAllowed(Of FLISTBGMASUKKAN)("LIST BG MASUK", True, Nothing)
    End Sub

    Private Sub BRJUDULAKUN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRJUDULAKUN.ItemClick
        OpenIfAllowed(Of FLISTJUDULAKUN)("JUDUL AKUN", True, Nothing)
    End Sub

    Private Sub BRSUBJUDULAKUN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSUBJUDULAKUN.ItemClick
        OpenIfAllowed(Of FLISTSUBJUDULAKUN)("SUB JUDUL AKUN", True, Nothing)
    End Sub

    Private Sub BRNAMAAKUN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRNAMAAKUN.ItemClick
        OpenIfAllowed(Of FLISTAKUN)("NAMA AKUNTANSI", True, Nothing)
    End Sub

    Private Sub BRRTP_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRRTP.ItemClick
        OpenIfAllowed(Of LISTRTP)("RTP", True, Nothing)
    End Sub
    Private Sub BarButtonItem53_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem53.ItemClick
        ' The color wheel dialog is modal, with this form as owner, and is disposed by Using. Its
        ' dialog result is not read.
        Using dlg As New ColorWheelForm()
            dlg.ShowDialog(Me)

        End Using
    End Sub

    Private Sub BRPROMOSI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPROMOSI.ItemClick
        OpenIfAllowed(Of FLISTPROMO)("PROMO", True, Nothing)
    End Sub

    Private Sub BRPENITIP_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPENITIP.ItemClick
        OpenIfAllowed(Of FLISTPENITIP)("PENITIP", True, Nothing)
    End Sub
    Private Sub BRJENISOUTLET_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRJENISOUTLET.ItemClick
        OpenIfAllowed(Of FLISTJENISOUTLET)("JENIS OUTLET", True, Nothing)
    End Sub
    Private Sub BRRUTESALES_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRRUTESALES.ItemClick
        OpenIfAllowed(Of FLISTRUTESALES)("RUTE SALES", True, Nothing)
    End Sub
    Private Sub BRKARYAWAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRKARYAWAN.ItemClick
        OpenIfAllowed(Of FLISTKARYAWAN)("KARYAWAN", True, Nothing)
    End Sub
    Private Sub BRGRUPAKUN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRGRUPAKUN.ItemClick
        OpenIfAllowed(Of FLISTGRUPAKUN)("GRUP AKUN", True, Nothing)
    End Sub
    Private Sub BRMATAUANG_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRMATAUANG.ItemClick
        OpenIfAllowed(Of FLISTMATAUANG)("MATA UANG", True, Nothing)
    End Sub
    Private Sub BRASSET_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRASSET.ItemClick
        OpenIfAllowed(Of FLISTASSET)("ASSET", True, Nothing)
    End Sub

    Private Sub BRPROJECT_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPROJECT.ItemClick
        OpenIfAllowed(Of FListProyek)("PROYEK", True, Nothing)
    End Sub

    Private Sub BarButtonItem32_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem32.ItemClick
        OpenIfAllowed(Of FMANUFAKTUR)("MANUFAKTUR", True, Nothing)
    End Sub

    Private Sub BarButtonItem25_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        OpenIfAllowed(Of FSTOCKDO)("STOCK SISA DO", True, Nothing)
    End Sub

    Private Sub BarButtonItem26_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem26.ItemClick
        OpenIfAllowed(Of FLISTDO)("LIST DO", True, Nothing)
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        ' OWNER bypasses the permission lookup entirely, using the same trimmed, case-insensitive
        ' test as the dashboard item.
        If String.Equals(If(HAKAKSES.Caption, "").Trim(), "OWNER", StringComparison.OrdinalIgnoreCase) Then
            ShowMdi(Of FJURNALTRANSAKSI)(True)
            Return
        End If

        ' Access is granted if any one of four keys maps to True. Example: "JURNAL TRANSAKSI"
        ' False but "JURNAL UMUM" True gives allowed = True. A key that is absent, or a _hakForms
        ' that is Nothing, counts as not granted.
        Dim allowed As Boolean = False
        Dim v As Boolean = False
        If _hakForms IsNot Nothing Then
            If _hakForms.TryGetValue("JURNAL TRANSAKSI", v) AndAlso v Then allowed = True
            ' Each later lookup runs only while allowed is still False, so checking stops at the
            ' first True entry. v is reused for each lookup.
            If Not allowed AndAlso _hakForms.TryGetValue("CEK JURNAL EXPERT", v) AndAlso v Then allowed = True
            If Not allowed AndAlso _hakForms.TryGetValue("JURNAL UMUM", v) AndAlso v Then allowed = True
            If Not allowed AndAlso _hakForms.TryGetValue("HAK AKSES AKUNTANSI", v) AndAlso v Then allowed = True
        End If

        If allowed Then
            ' The form opens through ShowMdi with True rather than OpenIfAllowed, since the
            ' permission decision is made above.
            ShowMdi(Of FJURNALTRANSAKSI)(True)
        Else
            MsgBox("Akses ke 'JURNAL TRANSAKSI' tidak diizinkan.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' The ANGGOTA, VOUCHER, SIMPANAN, PINJAMAN, ANGSURAN and DENDA items below use the same
    ''' OpenIfAllowed pattern, each with its own key string.
    ''' </summary>
    Private Sub BRANGGOTA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRANGGOTA.ItemClick
        OpenIfAllowed(Of FLISTANGGOTA)("ANGGOTA", True, Nothing)
    End Sub

    Private Sub BRVOUCHER_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRVOUCHER.ItemClick
        OpenIfAllowed(Of FLISTVOUCHER)("VOUCHER", True, Nothing)
    End Sub

    Private Sub BRSIMPANAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSIMPANAN.ItemClick
        OpenIfAllowed(Of FLISTSIMPANAN)("LIST SIMPANAN", True, Nothing)
    End Sub

    Private Sub BRSIMPANANANGGOTA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRSIMPANANANGGOTA.ItemClick
        OpenIfAllowed(Of FLISTSIMPANANANGGOTA)("SIMPANAN ANGGOTA", True, Nothing)
    End Sub

    Private Sub BRTARIKKAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRTARIKKAN.ItemClick
        OpenIfAllowed(Of FLISTTARIKKAN)("LIST TARIKAN", True, Nothing)
    End Sub

    Private Sub BRJENISSIMPANAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRJENISSIMPANAN.ItemClick
        OpenIfAllowed(Of FLISTJENISSIMPANAN)("JENIS SIMPANAN", True, Nothing)
    End Sub

    Private Sub BRHITUNGBUNGA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRHITUNGBUNGA.ItemClick
        OpenIfAllowed(Of FLISTHITUNGBUNGA)("HITUNG BUNGA", True, Nothing)
    End Sub

    Private Sub BRPINJAMAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPINJAMAN.ItemClick
        ' The key "LIST PINJAMAN" goes with FLISTIPUTPINJAMAN; the key and type names differ, so
        ' search by the key string when tracing access.
        OpenIfAllowed(Of FLISTIPUTPINJAMAN)("LIST PINJAMAN", True, Nothing)
    End Sub

    Private Sub BRANGSURANJATUHTEMPO_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRANGSURANJATUHTEMPO.ItemClick
        OpenIfAllowed(Of FLISTPIUTANGPINJAMAN)("ANGSURAN JATUH TEMPO", True, Nothing)
    End Sub

    Private Sub BRHITUNGDENDA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRHITUNGDENDA.ItemClick
        OpenIfAllowed(Of FLISTPERHITUNGANDENDA)("HITUNG DENDA", True, Nothing)
    End Sub

    Private Sub BRPEMBAYARANANGSURAN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPEMBAYARANANGSURAN.ItemClick
        OpenIfAllowed(Of FLISTPEMBAYARANANGSURAN)("PEMBAYARAN ANGSURAN", True, Nothing)
    End Sub

    Private Sub BRPEMBAYARANDENDA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPEMBAYARANDENDA.ItemClick
        OpenIfAllowed(Of FLISTPEMBAYARANDENDA)("PEMBAYARAN DENDA", True, Nothing)
    End Sub

    Private Sub BRLPRSIMPANPINJAM_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRLPRSIMPANPINJAM.ItemClick
        OpenIfAllowed(Of FFILTERLAPORANSIMPANPINJAM)("LAPORAN SIMPAN PINJAM", True, Nothing)
    End Sub

    ''' <summary>
    ''' The HUTANGAWAL and PIUTANGAWAL input screens open through ShowDlg with no key string, like
    ''' the setup dialogs.
    ''' </summary>
    Private Sub BRHUTANGAWAL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRHUTANGAWAL.ItemClick
        ShowDlg(Of FINPUTHUTANGAWAL)(Nothing)
    End Sub

    Private Sub BRPIUTANGAWAL_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BRPIUTANGAWAL.ItemClick
        ShowDlg(Of FINPUTPIUTANGAWAL)(Nothing)
    End Sub

End Class
End Namespace
