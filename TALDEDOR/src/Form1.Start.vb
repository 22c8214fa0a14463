' Reads the signed-in user's form and module view rights from MySQL and applies alias rules so
' related entries share one right. It then enables or disables ribbon buttons and pages to match,
' and an OWNER role gets everything. MUNCULTOMBOL is the entry point and ends by calling
' TerapkanKebijakanMenuJurnalDanProyek, which Form1_Load also calls at startup. Form1_Load
' disables the ribbon and shows the login form. The remaining helpers check sales cost figures
' against FIFO consumption and list unbalanced journal codes for a startup warning. Each database
' step runs on sqlConnection between bukaDB and TutupDB.
Imports System.Text
Imports DevExpress.XtraBars
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Partial Public Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Builds two maps from name to LIHAT flag, one for forms and one for modules, and then applies
    ''' them to the ribbon. A button or page is allowed only when its value is exactly 1, so a
    ''' missing row and a 0 both deny.
    ''' </summary>
    Public Sub MUNCULTOMBOL()
        ' The case-insensitive comparer lets database names like "Barang" match the upper-case
        ' keys used in the bar and page maps below.
        Dim aksesForm As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Dim aksesModul As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

        Try
            bukaDB()

            ' Grouping on the trimmed name with MIN collapses duplicate rows so that any 0 wins.
            ' For example, rows 1 and 0 for the same form give 0. A NULL LIHAT counts as 0.
            Dim sqlForms As String =
    "SELECT TRIM(FORM) AS FORM, MIN(IFNULL(LIHAT,0)) AS LIHAT " &
    "FROM tr_form_akses WHERE kodepengguna = @u " &
    "GROUP BY TRIM(FORM)"

            Using cmd = New MySqlCommand(sqlForms, sqlConnection)
                ' KODE.Caption is taken as the user code, so it must already hold the logged-in
                ' user before this runs.
                cmd.Parameters.AddWithValue("@u", KODE.Caption)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        Dim frm As String = CStr(rd("FORM")).Trim()
                        Dim lihat As Integer = If(IsDBNull(rd("LIHAT")), 0, CInt(rd("LIHAT")))
                        ' Indexer assignment instead of Add means a later row whose name differs
                        ' only in letter case overwrites the earlier one rather than throwing.
                        aksesForm(frm) = lihat
                    End While
                End Using
            End Using

            Dim sqlModul As String =
    "SELECT TRIM(MODUL) AS MODUL, MIN(IFNULL(LIHAT,0)) AS LIHAT " &
    "FROM modul_akses WHERE kodepengguna = @u " &
    "GROUP BY TRIM(MODUL)"

            Using cmd = New MySqlCommand(sqlModul, sqlConnection)
                cmd.Parameters.AddWithValue("@u", KODE.Caption)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        Dim mdl As String = CStr(rd("MODUL")).Trim()
                        Dim lihat As Integer = If(IsDBNull(rd("LIHAT")), 0, CInt(rd("LIHAT")))
                        aksesModul(mdl) = lihat
                    End While
                End Using
            End Using

        Catch ex As Exception
            ' On failure the maps keep only what was read before the error, and execution
            ' continues. The user therefore ends up with fewer enabled buttons, unless the OWNER
            ' bypass below applies.
            PopupHelper.Show(
                "Gagal memuat hak akses pengguna: " & ex.Message,
                "Hak Akses",
                MessageBoxButtons.OK,
                MessageBoxIcon.Exclamation
            )
        Finally
            ' The connection is closed even on error. Everything after this point works from the
            ' in-memory maps only.
            TutupDB()
        End Try

        '-------------------- ALIAS RIBBON FORM (TR_FORM_AKSES) --------------------
        If Not aksesForm.ContainsKey("ALL PENJUALAN") AndAlso aksesForm.ContainsKey("LAPORAN PENJUALAN") Then
            ' ALL PENJUALAN inherits LAPORAN PENJUALAN only when the user has no explicit row of
            ' its own for it.
            aksesForm("ALL PENJUALAN") = aksesForm("LAPORAN PENJUALAN")
        End If

        ' The first key found wins, in this order: JURNAL TRANSAKSI, then CEK JURNAL EXPERT, then
        ' HAK AKSES AKUNTANSI. Its value then overwrites all four journal keys, even ones with
        ' their own rows. For example, JURNAL TRANSAKSI=0 with CEK JURNAL EXPERT=1 sets all four
        ' to 0.
        Dim lihatGroupJurnal? As Integer = Nothing
        Dim tmpGroupJurnal As Integer = 0
        If aksesForm.TryGetValue("JURNAL TRANSAKSI", tmpGroupJurnal) Then
            lihatGroupJurnal = tmpGroupJurnal
        ElseIf aksesForm.TryGetValue("CEK JURNAL EXPERT", tmpGroupJurnal) Then
            lihatGroupJurnal = tmpGroupJurnal
        ElseIf aksesForm.TryGetValue("HAK AKSES AKUNTANSI", tmpGroupJurnal) Then
            lihatGroupJurnal = tmpGroupJurnal
        End If

        If lihatGroupJurnal.HasValue Then
            Dim v As Integer = lihatGroupJurnal.Value
            aksesForm("JURNAL TRANSAKSI") = v
            aksesForm("CEK JURNAL EXPERT") = v
            aksesForm("HAK AKSES AKUNTANSI") = v
            aksesForm("JURNAL UMUM") = v
        End If

        ' The stock preparation form follows ORDER PENJUALAN only when it has no row of its own.
        If Not aksesForm.ContainsKey("PERSIAPAN BARANG ORDER PENJUALAN") AndAlso aksesForm.ContainsKey("ORDER PENJUALAN") Then
            aksesForm("PERSIAPAN BARANG ORDER PENJUALAN") = aksesForm("ORDER PENJUALAN")
        End If

        ' MONITOR PROGRAM acts as a default for the four monitoring forms, filling only the
        ' entries that are missing.
        If aksesForm.ContainsKey("MONITOR PROGRAM") Then
            Dim lat As Integer = aksesForm("MONITOR PROGRAM")
            If Not aksesForm.ContainsKey("DATA PENGAMBILAN DAN PIUTANG") Then aksesForm("DATA PENGAMBILAN DAN PIUTANG") = lat
            If Not aksesForm.ContainsKey("MONITOR DETAIL") Then aksesForm("MONITOR DETAIL") = lat
            If Not aksesForm.ContainsKey("DATA RUTE") Then aksesForm("DATA RUTE") = lat
            If Not aksesForm.ContainsKey("KUNJUNGAN") Then aksesForm("KUNJUNGAN") = lat
        End If

        ' The two module names mirror each other. If only one exists, its value is copied to the
        ' other. If both exist, neither is changed, and the second check is then a no-op.
        If Not aksesModul.ContainsKey("AKUNTANSI") AndAlso aksesModul.ContainsKey("KEUANGAN") Then
            aksesModul("AKUNTANSI") = aksesModul("KEUANGAN")
        End If
        If Not aksesModul.ContainsKey("KEUANGAN") AndAlso aksesModul.ContainsKey("AKUNTANSI") Then
            aksesModul("KEUANGAN") = aksesModul("AKUNTANSI")
        End If

        ' UpdateHakForms receives the map after all alias rules above have been applied.
        UpdateHakForms(aksesForm)

        '---------------- BINDING: BarItem/Button -> nama FORM ----------------
        Dim barToFormMap As New Dictionary(Of String, DevExpress.XtraBars.BarItem)(StringComparer.OrdinalIgnoreCase) From {
            {"MERK", BRMERK},
            {"KATEGORI", BRKATEGORI},
            {"BARANG", BRBARANG},
            {"BARCODE", BRBARCODE},
            {"PROMOSI", BRPROMOSI},
            {"PROMO", BRPROMOSI},
            {"VOUCHER", BRVOUCHER},
            {"SUPPLIER", BRSUPPLIER},
            {"PELANGGAN", BRPELANGGAN},
            {"PENITIP", BRPENITIP},
            {"ANGGOTA", BRANGGOTA},
            {"JALUR SALES", BRJALURSALES},
            {"RUTE SALES", BRRUTESALES},
            {"SALES", BRSALES},
            {"KARYAWAN", BRKARYAWAN},
            {"PENGGUNA", BRPENGGUNA},
            {"PEMINJAM", BRPEMINJAM},
            {"PROYEK", BRPROJECT},
            {"PROJECT", BRPROJECT},
            {"JUDUL AKUN", BRJUDULAKUN},
            {"SUB JUDUL AKUN", BRSUBJUDULAKUN},
            {"NAMA AKUNTANSI", BRNAMAAKUN},
            {"GRUP AKUN", BRGRUPAKUN},
            {"MATA UANG", BRMATAUANG},
            {"ASSET", BRASSET},
            {"TIPE JURNAL", BRTIPEJURNAL},
            {"JURNAL TRANSAKSI", BarButtonItem5},
            {"JURNAL UMUM", BarButtonItem5},
            {"DIVISI", BRDIVISI},
            {"ORDER PEMBELIAN", BRORDERPEMBELIAN},
            {"PEMBELIAN", BRPEMBELIAN},
            {"RETUR PEMBELIAN", BRRETURPEMBELIAN},
            {"KONSINYASI", BRKONSINYASI},
            {"PEMBAYARAN HUTANG", BRPEMBAYARANHUTANG},
            {"PEMBAYARAN KONSINYASI", BRPEMBAYARANKONSINYASI},
            {"LIST BG KELUAR", BRLISTBGKELUAR},
            {"LIST PENCAIRAN BG KELUAR", BRLISTPENCAIRANBGKELUAR},
            {"ORDER PENJUALAN", BRORDERPENJUALAN},
            {"PERSIAPAN BARANG ORDER PENJUALAN", BarButtonItem40},
            {"PENJUALAN", BRPENJUALAN},
            {"KASIR", BRKASIR},
            {"RETUR PENJUALAN", BRRETURPENJUALAN},
            {"RTP", BRRTP},
            {"PEMBAYARAN PENJUALAN", BRPEMBAYARANPENJUALAN},
            {"LIST BG MASUK", BRLISTBGMASUK},
            {"LIST PENCAIRAN BG MASUK", BRPENCAIRANBGMASUK},
            {"OPNAME", BROPNAME},
            {"REQUEST STOCK", BarButtonItem35},
            {"HITUNG FISIK", BRHITUNGFISIK},
            {"RAKITAN", BRRAKITAN},
            {"MANUFAKTUR", BarButtonItem32},
            {"STOCK SISA DO", BarButtonItem25},
            {"LIST DO", BarButtonItem26},
            {"JENIS SIMPANAN", BRJENISSIMPANAN},
            {"LIST SIMPANAN", BRSIMPANAN},
            {"LIST TARIKAN", BRTARIKKAN},
            {"CETAK BUKU TABUNGAN", BRCETAKBUKUTABUNGAN},
            {"SIMPANAN ANGGOTA", BRSIMPANANANGGOTA},
            {"HITUNG BUNGA", BRHITUNGBUNGA},
            {"LIST PINJAMAN", BRPINJAMAN},
            {"CETAK PINJAMAN", BRCETAKPINJAMAN},
            {"ANGSURAN JATUH TEMPO", BRANGSURANJATUHTEMPO},
            {"HITUNG DENDA", BRHITUNGDENDA},
            {"PEMBAYARAN ANGSURAN", BRPEMBAYARANANGSURAN},
            {"PEMBAYARAN DENDA", BRPEMBAYARANDENDA},
            {"HUTANG INTERNAL", BarButtonItem27},
            {"PIUTANG INTERNAL", BarButtonItem28},
            {"PENGGAJIAN", BarButtonItem29},
            {"DATA PENGAMBILAN DAN PIUTANG", BarButtonItem36},
            {"MONITOR DETAIL", BarButtonItem39},
            {"DATA RUTE", BarButtonItem38},
            {"KUNJUNGAN", BarButtonItem41},
            {"LIST JURNAL", BRLISTJURNAL},
            {"TUTUP JURNAL", BRTUTUPJURNAL},
            {"LAPORAN PEMBELIAN", BRLPRPEMBELIAN},
            {"LAPORAN PENJUALAN", BRLPRPENJUALAN},
            {"ALL PENJUALAN", BarButtonItem1},
            {"LAPORAN AKUNTANSI", BRLPRAKUNTANSI},
            {"LAPORAN STOCK", BRLPRSTOCK},
            {"LAPORAN SIMPAN PINJAM", BRLPRSIMPANPINJAM},
            {"LAPORAN HUTANG", BRLPRHUTANG},
            {"LAPORAN PIUTANG", BRLPRPIUTANG},
            {"SETUP AKUN", BRSETUPAKUN},
            {"SETTING STOCK", BRSETTINGSTOCK},
            {"SETUP AKUN SIMPAN PINJAM", BRSETUPAKUNSIMPANPINJAM},
            {"SETUP PERUSAHAAN", BRSETUPPERUSAHAAN},
            {"SETUP DATABASE", BRSETUPDATABASE},
            {"SETUP OPNAME", BRSETUPOPNAME},
            {"HAK AKSES", BRHAKAKSES},
            {"SETTING HARGA", BRSETTINGHARGA},
            {"TINGKAT HARGA", BRTINGKATHARGA},
            {"STOCK GUDANG", BRSTOCKGUDANG},
            {"TRANSFER STOCK", BRTRANSFERSTOCK},
            {"JENIS OUTLET", BRJENISOUTLET},
            {"LOKASI", BRGUDANG},
            {"PENGIRIMAN", BRPENGIRIMAN},
            {"LAPORAN PENGIRIMAN", BRLPRPENGIRIMAN},
            {"SETUP POIN", BarButtonItem33},
            {"SETUP FAKTUR ELEKTRONIK", BarButtonItem31},
            {"DASHBOARD", BarButtonItem2},
            {"HISTORY", BarButtonItem3},
            {"CEK JURNAL EXPERT", BarButtonItem5},
            {"TUTUP BUKU HARIAN", BarButtonItem48}
        }

        '---------------- BINDING: RibbonPage -> nama MODUL ----------------
        Dim pageMap As New Dictionary(Of String, DevExpress.XtraBars.Ribbon.RibbonPage)(StringComparer.OrdinalIgnoreCase) From {
            {"DATA", RibbonPage1},
            {"PEMBELIAN", RibbonPage2},
            {"PENJUALAN", RibbonPage3},
            {"MANAJEMEN STOCK", RibbonPage8},
            {"INTERNAL", RibbonPage5},
            {"PENGIRIMAN", RibbonPage4},
            {"AKUNTANSI", RibbonPage6},
            {"LAPORAN", RibbonPage7},
            {"PENGATURAN", helpRibbonPage}
        }

        '---------------- APLIKASI HAK AKSES FORM & MODUL ----------------
        For Each kvp In barToFormMap
            ' Several keys point at the same item: PROMOSI and PROMO, PROYEK and PROJECT, and
            ' three journal names on BarButtonItem5. Each key calls SetBarAccess, so whichever key
            ' is applied last decides the item. A user with PROMOSI=1 and no PROMO row can
            ' therefore still end with that button off.
            Dim v As Integer = 0
            ' TryGetValue leaves v at 0 when the key is absent, so an absent key denies access.
            Dim allow As Boolean = aksesForm.TryGetValue(kvp.Key, v) AndAlso v = 1
            SetBarAccess(kvp.Value, allow)
        Next

        ' Recomputed after the loop because BarButtonItem5 is shared by several journal keys. This
        ' result replaces whatever the last of those keys left on it.
        Dim jurnalFormsAllowed As Boolean = IsAllowedForm(
            aksesForm,
            "CEK JURNAL EXPERT",
            "JURNAL TRANSAKSI",
            "JURNAL UMUM",
            "HAK AKSES AKUNTANSI")
        SetBarAccess(BarButtonItem5, jurnalFormsAllowed)

        ' Pages use the module map, not the form map. The PENGATURAN module controls
        ' helpRibbonPage.
        For Each kvp In pageMap
            Dim v As Integer = 0
            Dim allow As Boolean = aksesModul.TryGetValue(kvp.Key, v) AndAlso v = 1
            SetRibbonPageAccess(kvp.Value, allow)
        Next

        ' OWNER BYPASS
        If String.Equals(If(HAKAKSES.Caption, "").Trim(), "OWNER", StringComparison.OrdinalIgnoreCase) Then
            ' The role caption is trimmed and compared case-insensitively. Owners get every mapped
            ' item and page enabled after the normal pass. BarButtonItem1, 5 and 40 are already in
            ' the map, so the three extra calls repeat that result.
            For Each kvp In barToFormMap
                SetBarAccess(kvp.Value, True)
            Next
            SetBarAccess(BarButtonItem1, True)
            SetBarAccess(BarButtonItem5, True)
            SetBarAccess(BarButtonItem40, True)
            For Each kvp In pageMap
                SetRibbonPageAccess(kvp.Value, True)
            Next
        End If

        ' This runs last, so its forced hiding of the journal and cash items, and the project link
        ' it adds, override both normal rights and the OWNER bypass.
        TerapkanKebijakanMenuJurnalDanProyek()

    End Sub

    ''' <summary>
    ''' Disables and permanently hides BRJURNAL, BRKASMASUK and BRKASKELUAR, and makes sure
    ''' BRPROJECT has a link in RibbonPageGroup3. It runs at load and after every MUNCULTOMBOL call,
    ''' so each step must tolerate being repeated. Any exception is swallowed.
    ''' </summary>
    Private Sub TerapkanKebijakanMenuJurnalDanProyek()
        Try

            SetBarAccess(BRJURNAL, False)
            SetBarAccess(BRKASMASUK, False)
            SetBarAccess(BRKASKELUAR, False)
            BRJURNAL.Visibility = BarItemVisibility.Never
            BRKASMASUK.Visibility = BarItemVisibility.Never
            BRKASKELUAR.Visibility = BarItemVisibility.Never

            ' The inner catch keeps a failed link removal from skipping the project-link step that
            ' follows.
            Try
                RibbonPageGroup9.ItemLinks.Remove(BRJURNAL)
                RibbonPageGroup9.ItemLinks.Remove(BRKASMASUK)
                RibbonPageGroup9.ItemLinks.Remove(BRKASKELUAR)
            Catch
            End Try

            Dim projectLinkExists As Boolean = False
            ' Links are matched by item identity. Without this check, every call would add another
            ' BRPROJECT button to the group.
            For Each linkItem As BarItemLink In RibbonPageGroup3.ItemLinks
                If linkItem.Item Is BRPROJECT Then
                    projectLinkExists = True
                    Exit For
                End If
            Next
            If Not projectLinkExists Then
                RibbonPageGroup3.ItemLinks.Add(BRPROJECT)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Startup order: date caption, skin, ribbon disabled, schema migrations, and only then the
    ''' login form as an MDI child of this window.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TANGGAL.Caption = Format(DateAndTime.Now, "dd-MMM-yyyy")
        bacaskin()
        Me.ribbonControl.Enabled = False
        Koneksi.RunStartupSchemaMigrations()
        FLOGIN.MdiParent = Me
        FLOGIN.Show()
        FLOGIN.Focus()

        ' The journal and project menu policy is applied at load as well, before any user rights
        ' have been read.
        LoadGlobalVariablesOnMenuLoad()
        TerapkanKebijakanMenuJurnalDanProyek()

    End Sub

    ''' <summary>
    ''' Needs sqlConnection already open. Because of DATABASE(), only the current schema is checked,
    ''' and any match count above zero means the column exists.
    ''' </summary>
    Private Function TableHasColumnOnClose(tableName As String, columnName As String) As Boolean
        Using cmd As New MySqlCommand("SELECT COUNT(*) FROM information_schema.columns WHERE table_schema = DATABASE() AND table_name = @tbl AND column_name = @col", sqlConnection)
            cmd.Parameters.AddWithValue("@tbl", tableName)
            cmd.Parameters.AddWithValue("@col", columnName)
            Return Convert.ToInt32(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>
    ''' Returns True when no sales line breaks the rule. The ByRef outputs are reset first, so they
    ''' read 0 and "" if the query fails. There is no Catch, so such a failure reaches the caller
    ''' after the connection is closed.
    ''' </summary>
    Private Function ValidateFifoHbKonversiSaatTutup(ByRef totalTemuan As Integer, ByRef contohDokumen As String) As Boolean
        totalTemuan = 0
        contohDokumen = ""

        Try
            bukaDB()
            ' These optional columns are probed so the query also runs on schemas without them.
            ' When a column is missing, its filter is dropped and those rows are counted too.
            Dim existColHeader As Boolean = TableHasColumnOnClose("trsiheader", "DLT")
            Dim existColDetail As Boolean = TableHasColumnOnClose("trsidetail", "DLT")
            Dim hasTutupHppCol As Boolean = TableHasColumnOnClose("trsidetail", "tutuphpp")

            Dim headerDltFilter As String = If(existColHeader, " AND COALESCE(h.DLT,'0')='0'", "")
            Dim detailDltFilter As String = If(existColDetail, " AND COALESCE(d.DLT,'0')='0'", "")
            Dim tutupHppFilter As String = If(hasTutupHppCol, " AND COALESCE(d.tutuphpp,0)=1", "")

            ' For each non-deleted sales detail line, hbkonversi is compared with the FIFO cost
            ' per unit, nilai_hpp / qty. For example, qty 4 with nilai_hpp 100 gives 25, and a
            ' stored 25.3 differs by 0.3, so the line counts only if that exceeds the tolerance.
            ' When qty or consumed FIFO qty is 0 or less, the expected value is 0. d.ID is cast to
            ' text to match out_detail_id. MIN(h.kodesi) returns one sample document code.
            Dim validateSql As String =
            "SELECT COUNT(*) AS total_temuan, MIN(h.kodesi) AS contoh_dokumen " &
            "FROM trsidetail d " &
            "JOIN trsiheader h ON h.kodesi = d.kodesi " &
            "LEFT JOIN ( " &
            "   SELECT out_no, out_detail_id, SUM(COALESCE(qty_pakai,0)) AS qty_fifo, SUM(COALESCE(nilai_hpp,0)) AS nilai_hpp " &
            "   FROM trfifo_consumption " &
            "   WHERE out_type = 'PENJUALAN' " &
            "   GROUP BY out_no, out_detail_id " &
            ") f ON f.out_no = d.kodesi AND f.out_detail_id = CAST(d.ID AS CHAR) " &
            "WHERE 1=1" & headerDltFilter & detailDltFilter & tutupHppFilter &
            " AND ABS(COALESCE(d.hbkonversi,0) - " &
            "    CASE WHEN COALESCE(d.qty,0) <= 0 OR COALESCE(f.qty_fifo,0) <= 0 THEN 0 " &
            "         ELSE COALESCE(f.nilai_hpp,0) / NULLIF(d.qty,0) END " &
            ") > @tol"

            Using cmd As New MySqlCommand(validateSql, sqlConnection)
                cmd.Parameters.AddWithValue("@tol", TOLERANSI_HBKONVERSI_CLOSE)
                Using rd = cmd.ExecuteReader()
                    ' An aggregate query without GROUP BY yields one row even when nothing
                    ' matches. That row has COUNT 0 and a NULL MIN, which is why the NULL checks
                    ' are needed.
                    If rd.Read() Then
                        totalTemuan = If(IsDBNull(rd("total_temuan")), 0, Convert.ToInt32(rd("total_temuan")))
                        contohDokumen = If(IsDBNull(rd("contoh_dokumen")), "", Convert.ToString(rd("contoh_dokumen")))
                    End If
                End Using
            End Using

            Return totalTemuan <= 0
        Finally
            Try
                TutupDB()
            Catch
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Returns journal codes whose debit and credit totals differ by more than 0.01, largest gap
    ''' first, capped at maxRows. Errors are swallowed, so the caller gets an empty or partly filled
    ''' table instead of an exception.
    ''' </summary>
    Private Function LoadUnbalancedJurnalData(Optional maxRows As Integer = 10) As DataTable
        Dim result As New DataTable()

        Try
            bukaDB()

            ' Only the displayed totals are rounded. HAVING and ORDER BY use the raw difference.
            ' For example, D=500 with K=499.99 gives exactly 0.01, which is not listed, while
            ' K=499.98 is listed with selisih 0.02.
            Dim sqlSummary As String =
            "SELECT kodeph, " &
            "ROUND(SUM(IFNULL(SALDOD,0)),2) AS total_debet, " &
            "ROUND(SUM(IFNULL(SALDOK,0)),2) AS total_kredit, " &
            "ROUND(SUM(IFNULL(SALDOD,0)) - SUM(IFNULL(SALDOK,0)),2) AS selisih " &
            "FROM vwakunjurnalbfexport " &
            "GROUP BY kodeph " &
            "HAVING ABS(SUM(IFNULL(SALDOD,0)) - SUM(IFNULL(SALDOK,0))) > @tol " &
            "ORDER BY ABS(SUM(IFNULL(SALDOD,0)) - SUM(IFNULL(SALDOK,0))) DESC " &
            "LIMIT @maxRows"

            Using cmd As New MySqlCommand(sqlSummary, sqlConnection)
                cmd.Parameters.AddWithValue("@tol", 0.01D)
                cmd.Parameters.AddWithValue("@maxRows", maxRows)

                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(result)
                End Using
            End Using
        Catch
        Finally
            Try
                TutupDB()
            Catch
            End Try
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Only the roles OWNER, ACCOUNTING and AKUNTANSI, trimmed and upper-cased, see this warning.
    ''' Any failure silently skips it.
    ''' </summary>
    Private Sub NotifyUnbalancedJurnalOnStartup()
        Try
            Dim roleUser As String = Convert.ToString(If(HAKAKSES.Caption, "")).Trim().ToUpperInvariant()
            If Not (roleUser = "OWNER" OrElse roleUser = "ACCOUNTING" OrElse roleUser = "AKUNTANSI") Then Exit Sub

            Dim dtTidakBalance As DataTable = LoadUnbalancedJurnalData(10)
            If dtTidakBalance Is Nothing OrElse dtTidakBalance.Rows.Count = 0 Then Exit Sub

            Dim sb As New StringBuilder()
            sb.AppendLine("Ditemukan transaksi jurnal tidak balance (Debet ≠ Kredit):")
            sb.AppendLine()

            For Each row As DataRow In dtTidakBalance.Rows
                Dim kodeph As String = Convert.ToString(row("kodeph"))
                Dim totalDebet As Decimal = Convert.ToDecimal(row("total_debet"))
                Dim totalKredit As Decimal = Convert.ToDecimal(row("total_kredit"))
                Dim selisih As Decimal = Convert.ToDecimal(row("selisih"))

                ' N2 formatting follows the current culture's digit grouping and decimal
                ' separators.
                sb.AppendLine("- " & kodeph & " | D=" & Format(totalDebet, "N2") & " | K=" & Format(totalKredit, "N2") & " | Selisih=" & Format(selisih, "N2"))
            Next

            ' Ten rows means the cap was reached, so more codes may exist. The note also appears
            ' when exactly ten exist.
            If dtTidakBalance.Rows.Count >= 10 Then
                sb.AppendLine()
                sb.AppendLine("(Ditampilkan maksimal 10 kode. Cek menu Jurnal Transaksi untuk detail.)")
            End If

            PopupHelper.Show(
                sb.ToString(),
                "Peringatan Jurnal Tidak Balance",
                MessageBoxButtons.OK,
                MessageBoxIcon.Exclamation
            )
        Catch
        End Try
    End Sub

End Class
End Namespace
