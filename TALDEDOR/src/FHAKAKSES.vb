' Edits one user's rights at a time. Load fills the user lookup and selects its first row, which
' triggers data_record. data_record builds two in-memory tables, one for forms and one for ribbon
' pages, from the fixed key lists through isihak. A double-click or Enter flips LIHAT in the bound
' table only. SIMPAN rewrites both of the user's tables in a single transaction through simpanhak.
' Choosing another user rebuilds the tables, so toggles that were not saved are dropped.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The rights MUNCULTOMBOL reads at login: per user one tr_form_akses row per ribbon key of
''' Form1.Start.vb and one modul_akses row per ribbon page (LIHAT 1 shows, 0 hides).
''' </summary>
Public Class FHAKAKSES
    ''' <summary>
    ''' Row order in the grid follows this list. Saving first deletes all of the user's
    ''' tr_form_akses rows, so any FORM name not listed here or in kembaran is removed on the next
    ''' save.
    ''' </summary>
    Private ReadOnly daftarForm() As String = {
        "MERK", "KATEGORI", "BARANG", "BARCODE", "PROMO", "VOUCHER", "SUPPLIER", "PELANGGAN", "PENITIP", "ANGGOTA",
        "JALUR SALES", "RUTE SALES", "SALES", "KARYAWAN", "PENGGUNA", "PEMINJAM", "PROYEK", "JUDUL AKUN", "SUB JUDUL AKUN",
        "NAMA AKUNTANSI", "GRUP AKUN", "MATA UANG", "ASSET", "TIPE JURNAL", "JURNAL TRANSAKSI", "JURNAL UMUM", "DIVISI",
        "ORDER PEMBELIAN", "PEMBELIAN", "RETUR PEMBELIAN", "KONSINYASI", "PEMBAYARAN HUTANG", "PEMBAYARAN KONSINYASI",
        "LIST BG KELUAR", "LIST PENCAIRAN BG KELUAR", "ORDER PENJUALAN", "PERSIAPAN BARANG ORDER PENJUALAN", "PENJUALAN",
        "KASIR", "RETUR PENJUALAN", "RTP", "PEMBAYARAN PENJUALAN", "LIST BG MASUK", "LIST PENCAIRAN BG MASUK", "OPNAME",
        "REQUEST STOCK", "HITUNG FISIK", "RAKITAN", "MANUFAKTUR", "STOCK SISA DO", "LIST DO", "JENIS SIMPANAN",
        "LIST SIMPANAN", "LIST TARIKAN", "CETAK BUKU TABUNGAN", "SIMPANAN ANGGOTA", "HITUNG BUNGA", "LIST PINJAMAN",
        "CETAK PINJAMAN", "ANGSURAN JATUH TEMPO", "HITUNG DENDA", "PEMBAYARAN ANGSURAN", "PEMBAYARAN DENDA",
        "HUTANG INTERNAL", "PIUTANG INTERNAL", "PENGGAJIAN", "DATA PENGAMBILAN DAN PIUTANG", "MONITOR DETAIL", "DATA RUTE",
        "KUNJUNGAN", "LIST JURNAL", "TUTUP JURNAL", "LAPORAN PEMBELIAN", "LAPORAN PENJUALAN", "ALL PENJUALAN",
        "LAPORAN AKUNTANSI", "LAPORAN STOCK", "LAPORAN SIMPAN PINJAM", "LAPORAN HUTANG", "LAPORAN PIUTANG", "SETUP AKUN",
        "SETTING STOCK", "SETUP AKUN SIMPAN PINJAM", "SETUP PERUSAHAAN", "SETUP DATABASE", "SETUP OPNAME", "HAK AKSES",
        "SETTING HARGA", "TINGKAT HARGA", "STOCK GUDANG", "TRANSFER STOCK", "JENIS OUTLET", "LOKASI", "PENGIRIMAN",
        "LAPORAN PENGIRIMAN", "SETUP POIN", "SETUP FAKTUR ELEKTRONIK", "DASHBOARD", "HISTORY", "CEK JURNAL EXPERT",
        "TUTUP BUKU HARIAN"}
    ' PROMOSI and PROJECT drive the same ribbon items as PROMO and PROYEK (and are set after them), so they are
    ' stored with the same value rather than shown as rows of their own.
    Private ReadOnly kembaran As New Dictionary(Of String, String) From {{"PROMO", "PROMOSI"}, {"PROYEK", "PROJECT"}}
    ''' <summary>
    ''' The same holds for modul_akses: each page name gets one row, and names outside this list are
    ''' dropped on save.
    ''' </summary>
    Private ReadOnly daftarModul() As String = {"DATA", "PEMBELIAN", "PENJUALAN", "MANAJEMEN STOCK", "INTERNAL", "PENGIRIMAN", "AKUNTANSI", "LAPORAN", "PENGATURAN"}

    Private Sub FHAKAKSES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bukaDB()
        Dim dt As New DataTable
        ' Only users with dlt '0' are loaded, lowest code first, so ItemIndex 0 below selects the
        ' lowest code.
        Using da As New MySqlDataAdapter("select kodepengguna, namapengguna from mspengguna where dlt = '0' order by kodepengguna", konek)
            da.Fill(dt)
        End Using
        lookuppengguna.Properties.DataSource = dt
        lookuppengguna.Properties.ValueMember = "kodepengguna"
        lookuppengguna.Properties.DisplayMember = "namapengguna"
        ' Selecting the first user raises EditValueChanged, which loads that user's rights.
        lookuppengguna.ItemIndex = 0
    End Sub

    Private Sub lookuppengguna_EditValueChanged(sender As Object, e As EventArgs) Handles lookuppengguna.EditValueChanged
        data_record()
    End Sub

    Sub data_record()
        ' With no user selected, Convert.ToString gives an empty string, no stored rows match, and
        ' every key shows 0.
        Dim kode As String = Convert.ToString(lookuppengguna.EditValue)
        GridControl1.DataSource = isihak("tr_form_akses", "FORM", daftarForm, kode)
        GridControl2.DataSource = isihak("modul_akses", "MODUL", daftarModul, kode)
        ' All columns are read-only, so LIHAT changes only through the toggle handlers, which
        ' keeps it at 0 or 1.
        For Each v In {GridView1, GridView2}
            For i As Integer = 0 To v.Columns.Count - 1
                v.Columns(i).OptionsColumn.AllowEdit = False
            Next
        Next
    End Sub

    ''' <summary>One row per key with the user's LIHAT (0 when the user has no row for it).</summary>
    Private Function isihak(tabel As String, kolom As String, daftar() As String, kode As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add(kolom, GetType(String))
        dt.Columns.Add("LIHAT", GetType(Integer))
        ' The lookup ignores case, so a stored 'Promo' still matches the key PROMO.
        Dim ada As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        bukaDB()
        ' Table and column names come only from this class's literals, and the user code goes in
        ' as a parameter. Grouping by the trimmed name merges duplicate or padded rows. MIN grants
        ' a key only when all of those rows are 1: rows holding 1 and 0 give 0, and a NULL LIHAT
        ' counts as 0.
        Using cmd As New MySqlCommand("select TRIM(" & kolom & ") as nama, MIN(IFNULL(LIHAT,0)) as LIHAT from " & tabel & " where kodepengguna = @u group by TRIM(" & kolom & ")", sqlConnection)
            cmd.Parameters.AddWithValue("@u", kode)
            Using r As MySqlDataReader = cmd.ExecuteReader()
                While r.Read()
                    ada(r("nama").ToString()) = CInt(r("LIHAT"))
                End While
            End Using
        End Using
        For Each k In daftar
            Dim v As Integer = 0
            ' A key with no stored row leaves v at 0.
            ada.TryGetValue(k, v)
            ' Any stored value other than 1, such as 2 or -1, shows as 0, so the toggle always
            ' works between 0 and 1.
            dt.Rows.Add(k, If(v = 1, 1, 0))
        Next
        Return dt
    End Function

    ''' <summary>A double-click or Enter on a row grants (1) or revokes (0) that right.</summary>
    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs) Handles GridView1.DoubleClick, GridView2.DoubleClick
        Dim row As DataRow = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView).GetFocusedDataRow()
        ' 1 - LIHAT turns 1 into 0 and 0 into 1; nothing reaches the database until SIMPAN.
        If row IsNot Nothing Then row("LIHAT") = 1 - CInt(row("LIHAT"))
    End Sub

    Private Sub GridView_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GridView1.KeyPress, GridView2.KeyPress
        ' Chr(13) is Enter. Passing the same sender toggles the focused row of the view that
        ' received the key.
        If e.KeyChar = Chr(13) Then GridView_DoubleClick(sender, e)
    End Sub

    Private Sub brsimpan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brsimpan.ItemClick
        Dim kode As String = Convert.ToString(lookuppengguna.EditValue)
        If kode = "" Then Exit Sub
        Try
            bukaDB()
            ' Both tables are rewritten in one transaction. If any statement throws, Commit is
            ' skipped and disposing the transaction rolls it back, so the user's old rights
            ' remain; the Catch then shows the error.
            Using tr As MySqlTransaction = sqlConnection.BeginTransaction()
                simpanhak(tr, "tr_form_akses", "FORM", DirectCast(GridControl1.DataSource, DataTable), kode)
                simpanhak(tr, "modul_akses", "MODUL", DirectCast(GridControl2.DataSource, DataTable), kode)
                tr.Commit()
            End Using
            MsgBox("HAK AKSES TERSIMPAN. BERLAKU SAAT PENGGUNA LOGIN BERIKUTNYA.", vbInformation)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    Private Sub simpanhak(tr As MySqlTransaction, tabel As String, kolom As String, dt As DataTable, kode As String)
        ' Deleting and then inserting leaves the user with exactly one row per grid row, or two
        ' for a key in kembaran, whatever rows existed before.
        Using hapus As New MySqlCommand("delete from " & tabel & " where kodepengguna = @u", sqlConnection, tr)
            hapus.Parameters.AddWithValue("@u", kode)
            hapus.ExecuteNonQuery()
        End Using
        For Each row As DataRow In dt.Rows
            Dim nama As String = row(kolom).ToString()
            ' PROMO is written as PROMO and PROMOSI, and PROYEK as PROYEK and PROJECT, both copies
            ' with the row's LIHAT; every other key is written once.
            For Each n In If(kembaran.ContainsKey(nama), {nama, kembaran(nama)}, {nama})
                Using cmd As New MySqlCommand("insert into " & tabel & " (kodepengguna, " & kolom & ", LIHAT) values (@u, @nama, @lihat)", sqlConnection, tr)
                    cmd.Parameters.AddWithValue("@u", kode)
                    cmd.Parameters.AddWithValue("@nama", n)
                    cmd.Parameters.AddWithValue("@lihat", row("LIHAT"))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        Next
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
