/*
 * Exercises the savings-and-loan screens from login and the ribbon. Tests seed members, deposits,
 * loans, payments or penalties straight into the database with the helpers. They open a list
 * through Open, drive its add, edit, delete or print actions on the forms it opens, and check the
 * written rows with Row and Scalar. Printed checks a print form by the single new text file it
 * leaves in the print folder beside the tests. After each test, free-standing non-modal windows
 * are closed, and tests that add a closed month or a unit remove it in finally.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.Grid;
using NUnit.Framework;
using static TALDEDOR.AppHarness;

namespace TALDEDOR.Tests
{
    // Savings and loans: from login and the ribbon.
    [TestFixture, Apartment(System.Threading.ApartmentState.STA)]
    public class KoperasiTests
    {
        /// <summary>
        /// Maps a month number to the text the list filters take: Bulan[month - 1], so month 3
        /// gives "MAR".
        /// </summary>
        static readonly string[] Bulan = { "JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC" };

        /// <summary>
        /// Open windows are collected with ToList before closing, since closing a form changes
        /// Application.OpenForms during enumeration. The main window, MDI children and modal
        /// dialogs are left alone.
        /// </summary>
        [TearDown]
        public void CloseTheWindowsLeftOpen()
        {
            foreach (var f in Application.OpenForms.Cast<Form>().Where(f => f != MainForm() && f.MdiParent == null && !f.Modal).ToList()) f.Close();
            Pump(50);
        }

        static T Open<T>(DevExpress.XtraBars.BarItem item) where T : Form
        {
            // Open logs in every time, so a test needs no session of its own. It fails with T's
            // name when the ribbon item did not open T.
            Login("ADMIN", "admin");
            Click(item);
            var f = Opened<T>();
            Assert.That(f, Is.Not.Null, typeof(T).Name + " did not open");
            return f;
        }

        static void Pick(GridView view, string column, string value)
        {
            // Focuses the first row whose column, compared as text, equals value. A missing value
            // fails the test instead of leaving some earlier row focused, which would make the
            // following edit or print act on the wrong record.
            for (int i = 0; i < view.RowCount; i++)
                if (Convert.ToString(view.GetDataRow(i)[column]) == value) { view.FocusedRowHandle = i; return; }
            Assert.Fail(value + " not in the list");
        }

        /// <summary>
        /// Flattens a result to text, with fields joined by ";" and rows by "|". For example, one
        /// row of 25000.00, 4.00, 1, 2201 gives "25000.00;4.00;1;2201". A DBNull field comes out
        /// empty.
        /// </summary>
        static string Row(string sql, params object[] values) =>
            string.Join("|", Query(sql, values).Rows.Cast<DataRow>().Select(r => string.Join(";", r.ItemArray)));

        // The text the print form T prints into the print folder when the action opens it (closed once it has printed).
        static string Printed<T>(Action action) where T : Form
        {
            // The folder is created if missing, and the files already in it are noted. Only a file
            // that appears after the action counts.
            var dir = Path.Combine(TestContext.CurrentContext.TestDirectory, "print");
            Directory.CreateDirectory(dir);
            var before = Directory.GetFiles(dir);
            // T is shown modally, so WhenDialog closes it as soon as it appears, letting the
            // action return.
            WhenDialog<T>(f => f.Close());
            action();
            Pump(300);
            var made = Directory.GetFiles(dir).Except(before).ToList();
            // Exactly one new file is required: none means T printed nothing, and more would leave
            // the read file ambiguous.
            Assert.That(made, Has.Count.EqualTo(1), typeof(T).Name + " printed nothing");
            return File.ReadAllText(made[0]);
        }

        /// <summary>
        /// Members are inserted as AKTIF in unit KOPTES with the given join date, bypassing the
        /// member form.
        /// </summary>
        static void Anggota(string kode, string nama, DateTime masuk) =>
            Query("insert into msanggota (KodeAnggota, NamaAnggota, UnitKerja, tanggalmasuk, status) values (@p0, @p1, 'KOPTES', @p2, 'AKTIF')", kode, nama, masuk);

        /// <summary>
        /// Deposits are written with account 2201 as kodeakunsimpanan and 1101 as kodeakunbayar.
        /// </summary>
        static void Setor(string kode, string anggota, string jenis, decimal jumlah, DateTime tanggal) =>
            Query("insert into trsimpanan (kodesimpanan, tanggal, kodejenissimpanan, kodeanggota, jumlah, kodeakunsimpanan, kodeakunbayar) values (@p0, @p1, @p2, @p3, @p4, '2201', '1101')",
                kode, tanggal, jenis, anggota, jumlah);

        // A borrower's loan of n monthly instalments of 100000 + 10000 interest, the first due on `pertama`.
        static string Pinjaman(string peminjam, string nama, DateTime pertama, int n)
        {
            // The loan code comes from the borrower, so KOPA01 gives KP-KOPA01 and each borrower
            // has one loan.
            string kode = "KP-" + peminjam;
            Query("insert into mspeminjam (kodepeminjam, namapeminjam, alamat) values (@p0, @p1, 'JL KOPERASI')", peminjam, nama);
            // The loan is dated a month before the first instalment. Its jumlah is 100000 × n
            // (300000 for n = 3), and terima equals jumlah.
            Query("insert into trpinjaman (kodepinjaman, tanggal, kodepeminjam, jumlah, lamabulan, bunga, angsuranpokok, angsuranbunga, totalangsuran, terima) " +
                  "values (@p0, @p1, @p2, @p3, @p4, 10, 100000, 10000, 110000, @p3)", kode, pertama.AddMonths(-1), peminjam, 100000 * n, n);
            // Instalment i (1 to n) falls due i−1 months after pertama, at 110000 and KREDIT. For
            // example, n = 2 from the 10th of this month gives one due this month and one next
            // month.
            for (int i = 1; i <= n; i++)
                Query("insert into trangsuran (kodepinjaman, kodepeminjam, tanggal, tanggalangsuran, angsuranpokok, angsuranbunga, totalangsuran, status, angsuranke) " +
                      "values (@p0, @p1, @p2, @p3, 100000, 10000, 110000, 'KREDIT', @p4)", kode, peminjam, pertama.AddMonths(-1), pertama.AddMonths(i - 1), i);
            return kode;
        }

        [Test]
        public void MemberListOpensFromTheRibbonWithItsRows()
        {
            Login("ADMIN", "admin");
            Click(MainForm().BRANGGOTA);
            var list = Opened<FLISTANGGOTA>();
            Assert.That(list, Is.Not.Null);
            // The list holds every member row, so its count matches the table's.
            Assert.That(list.GridView1.RowCount, Is.EqualTo(System.Convert.ToInt32(Scalar("select count(*) from msanggota"))));
        }

        [Test]
        public void AddAndEditAMemberAndPrintTheCard()
        {
            var list = Open<FLISTANGGOTA>(MainForm().BRANGGOTA);
            list.brtambah.PerformClick();
            Pump();
            var ed = Opened<FEDITANGGOTA>();
            // The code the editor proposes is read before saving, so the new row can be found
            // afterwards.
            string kode = ed.txtkodeanggota.Text;
            ed.txtnamaanggota.Text = "SRI KARTIKA";
            ed.ComboBoxEdit1.Text = "GUDANG";
            ed.txtnoktp.Text = "3201120304050001";
            ed.DateTimePicker1.Value = new DateTime(2024, 3, 1);
            ed.DateTimePicker2.Value = new DateTime(2030, 3, 1);
            ed.Button1.PerformClick();
            Pump();
            // The join date in the middle is not matched here; it is checked formatted after the
            // edit.
            Assert.That(Row("select NamaAnggota, UnitKerja, NomorKtp, tanggalmasuk, tma from msanggota where KodeAnggota = @p0", kode),
                Does.StartWith("SRI KARTIKA;GUDANG;3201120304050001;").And.EndWith(";2030-03-01"));

            Pick(list.GridView1, "KodeAnggota", kode);
            list.bredit.PerformClick();
            Pump();
            ed = Opened<FEDITANGGOTA>();
            // The edit form must show the stored ID number. Saving after changing only the address
            // must keep it and the join date unchanged.
            Assert.That(ed.txtnoktp.Text, Is.EqualTo("3201120304050001"));
            ed.txtalamat.Text = "JL MAWAR 5";
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select Alamat, NomorKtp, date_format(tanggalmasuk, '%Y-%m-%d') from msanggota where KodeAnggota = @p0", kode),
                Is.EqualTo("JL MAWAR 5;3201120304050001;2024-03-01"));

            Pick(list.GridView1, "KodeAnggota", kode);
            // Picking the row first makes the print menu act on this member.
            string kartu = Printed<FCETAKKARTUANGGOTA>(() => list.CETAKKAToolStripMenuItem.PerformClick());
            Assert.That(kartu, Does.Contain("SRI KARTIKA").And.Contain(kode));
        }

        [Test]
        public void AddASavingsTypeAndEditItKeepingItsLockAndAccount()
        {
            var list = Open<FLISTJENISSIMPANAN>(MainForm().BRJENISSIMPANAN);
            // The add form is modal, so WhenDialog fills and saves it while BTNTAMBAH's click
            // waits.
            WhenDialog<FLISTEDITJENISSIMPANAN>(ed =>
            {
                ed.txtnamasupplier.Text = "SIMPANAN HARI RAYA";
                ed.TextBox1.Text = "25000";
                ed.TextBox2.Text = "4";
                ed.CheckBox1.Checked = true;
                ed.lookupakun.EditValue = "2201";
                ed.btnsimpan.PerformClick();
            });
            list.BTNTAMBAH.PerformClick();
            Pump();
            // The new type's code is looked up by the name just saved.
            string kode = Convert.ToString(Scalar("select kodejenissimpanan from msjenissimpanan where jenissimpanan = 'SIMPANAN HARI RAYA'"));
            // The ticked CheckBox1 is stored as kunci 1, and the looked-up 2201 as kodeakunsimpan.
            Assert.That(Row("select minimal, persen, kunci, kodeakunsimpan from msjenissimpanan where kodejenissimpanan = @p0", kode), Is.EqualTo("25000.00;4.00;1;2201"));

            Pick(list.GridView1, "kodejenissimpanan", kode);
            list.BTNEDIT.PerformClick();
            Pump();
            // The edit opens the same form non-modally. Only minimal is changed, and the lock and
            // account must survive the save.
            var edit = Opened<FLISTEDITJENISSIMPANAN>();
            edit.TextBox1.Text = "30000";
            edit.btnsimpan.PerformClick();
            Pump();
            Assert.That(Row("select minimal, kunci, kodeakunsimpan from msjenissimpanan where kodejenissimpanan = @p0", kode), Is.EqualTo("30000.00;1;2201"));
        }

        [Test]
        public void RecordADepositWithItsJournalAndPrintTheSlip()
        {
            Anggota("KOPS01", "SETIA PENABUNG", DateTime.Today);
            var list = Open<FLISTSIMPANAN>(MainForm().BRSIMPANAN);
            list.brtambah.PerformClick();
            Pump();
            // The code proposed in TextEdit1 is kept to find the deposit after saving. The form
            // itself sets the savings account, expected as 2201.
            var ed = Opened<FTRANSAKSISIMPANAN>();
            string kode = ed.TextEdit1.Text;
            ed.lookupeditanggota.EditValue = "KOPS01";
            ed.lookupeditjenis.EditValue = "J00001";
            ed.TextBox1.Text = "150000";
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select kodeanggota, kodejenissimpanan, jumlah, kodeakunsimpanan from trsimpanan where kodesimpanan = @p0", kode),
                Is.EqualTo("KOPS01;J00001;150000.00;2201"));
            // The deposit's journal must balance, with debits and credits under its code each
            // summing to 150000.
            Assert.That(Row("select sum(SALDOD), sum(SALDOK) from vwakunjurnalbfexport where kodeph = @p0", kode), Is.EqualTo("150000.00;150000.00"));

            Pick(list.GridView1, "kodesimpanan", kode);
            string slip = Printed<CTKBUKTISETORAN>(() => list.CETAKBUKTISETORANToolStripMenuItem.PerformClick());
            Assert.That(slip, Does.Contain("BUKTI SETORAN").And.Contain(kode).And.Contain("SETIA PENABUNG"));
        }

        [Test]
        public void AWithdrawalAboveTheBalanceIsRefusedOneWithinIsSavedAndPrinted()
        {
            Anggota("KOPT01", "TONO PENARIK", DateTime.Today);
            // One 200000 deposit dated yesterday is the whole balance, so 250000 exceeds it and
            // 80000 fits within it.
            Setor("KOPT-S1", "KOPT01", "J00001", 200000, DateTime.Now.AddDays(-1));
            var list = Open<FLISTTARIKKAN>(MainForm().BRTARIKKAN);
            list.brtambah.PerformClick();
            Pump();
            var ed = Opened<FEDITTARIKKAN>();
            string kode = ed.TextEdit1.Text;
            ed.lookupeditanggota.EditValue = "KOPT01";
            ed.lookupeditjenis.EditValue = "J00001";
            ed.TextBox1.Text = "250000";
            var simpan = (Button)ed.Controls.Find("Button1", true).Single(); // SIMPAN (private in the designer)
            // Messages are cleared so the check below sees only what this save shows.
            Messages.Clear();
            simpan.PerformClick();
            Pump();
            Assert.That(Messages, Has.Some.Contains("Saldo Tidak Mencukupi"));
            // The refused save writes nothing under the form's code. The same open form and code
            // are then reused for 80000.
            Assert.That(Scalar("select count(*) from trtarikkan where kodetarikkan = @p0", kode), Is.EqualTo(0));

            ed.TextBox1.Text = "80000";
            simpan.PerformClick();
            Pump();
            Assert.That(Row("select kodeanggota, jumlah from trtarikkan where kodetarikkan = @p0", kode), Is.EqualTo("KOPT01;80000.00"));

            Pick(list.GridView1, "kodetarikkan", kode);
            string slip = Printed<FCETAKBUKTITARIKKAN>(() => list.CETAKBUKTITARIKKANToolStripMenuItem.PerformClick());
            Assert.That(slip, Does.Contain(kode).And.Contain("TONO PENARIK"));
        }

        [Test]
        public void BalancesPerMemberNetOfWithdrawals()
        {
            Anggota("KOPB01", "BUDI SALDO", DateTime.Today);
            // The J00001 deposit of 100000 less the 30000 withdrawal gives 70000 sukarela, J00002
            // gives 50000 wajib, and the total is 120000.
            Setor("KOPB-S1", "KOPB01", "J00001", 100000, DateTime.Now);
            Setor("KOPB-S2", "KOPB01", "J00002", 50000, DateTime.Now);
            Query("insert into trtarikkan (kodetarikkan, tanggal, kodejenissimpanan, kodeanggota, jumlah) values ('KOPB-T1', now(), 'J00001', 'KOPB01', 30000)");
            var list = Open<FLISTSIMPANANANGGOTA>(MainForm().BRSIMPANANANGGOTA);
            Pick(list.GridView1, "kodeanggota", "KOPB01");
            // The values are read from the focused row, which Pick has moved to KOPB01.
            var row = list.GridView1.GetFocusedDataRow();
            Assert.That(new[] { row["simpanansukarela"], row["simpananwajib"], row["totalsimpanan"] }.Select(Convert.ToDecimal),
                Is.EqualTo(new[] { 70000m, 50000m, 120000m }));
        }

        [Test]
        public void ComputeAMonthsInterestAndPrintIt()
        {
            // 1,200,000 saved on J00001 (3% a year) for all of January two years ago: 100 a day, 3,100 for the month.
            int tahun = DateTime.Today.Year - 2;
            // The member joined and deposited in December of the year before, so the whole January
            // counts toward the interest.
            Anggota("KOPI01", "INDAH BERBUNGA", new DateTime(tahun - 1, 12, 1));
            Setor("KOPI-S1", "KOPI01", "J00001", 1200000, new DateTime(tahun - 1, 12, 15));
            var list = Open<FLISTHITUNGBUNGA>(MainForm().BRHITUNGBUNGA);
            list.brtambah.PerformClick();
            Pump();
            var ed = Opened<FHITUNGBUNGASIMPANANSUKARELA>();
            string kode = ed.txtkode.Text;
            // The month is chosen by its text and the year typed as four digits.
            ed.ComboBox1.Text = "JAN";
            ed.txttahun.Text = tahun.ToString();
            ed.Button1.PerformClick();
            Pump();
            // The interest is rounded to two places so stored fractions do not break the
            // comparison.
            Assert.That(Row("select kodejenissimpanan, round(jumlah, 2) from trbunga where kodebunga = @p0 and kodeanggota = 'KOPI01'", kode), Is.EqualTo("J00001;3100.00"));
            Assert.That(Row("select bulan, tahun from trbungaheader where kodebunga = @p0", kode), Is.EqualTo("JAN;" + tahun));

            Pick(list.GridView1, "kodebunga", kode);
            string cetak = Printed<FCETAKPENDAPATANBUNGA>(() => list.CETAKPERHITUNGANBUNGAToolStripMenuItem.PerformClick());
            // The printout shows the interest with a thousands separator and two decimals.
            Assert.That(cetak, Does.Contain("INDAH BERBUNGA").And.Contain("3,100.00"));

            // The same month again is refused; a new computation still works after it.
            list.brtambah.PerformClick();
            // The same month again gets a new editor, which refuses the save with a message.
            Pump();
            ed = Opened<FHITUNGBUNGASIMPANANSUKARELA>();
            ed.ComboBox1.Text = "JAN";
            ed.txttahun.Text = tahun.ToString();
            Messages.Clear();
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Messages, Has.Some.Contains("Data tidak bisa diedit"));
            // Another fresh editor after the refusal still saves, this time for February.
            list.brtambah.PerformClick();
            Pump();
            ed = Opened<FHITUNGBUNGASIMPANANSUKARELA>();
            string kode2 = ed.txtkode.Text;
            ed.ComboBox1.Text = "FEB";
            ed.txttahun.Text = tahun.ToString();
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select bulan, tahun from trbungaheader where kodebunga = @p0", kode2), Is.EqualTo("FEB;" + tahun));
        }

        [Test]
        public void AClosedMonthBlocksAdding()
        {
            // A January of a past year is closed here and reopened in finally, so no other test
            // finds that month closed.
            int tahun = DateTime.Today.Year - 3;
            Query("insert into mstutupbuku (bulan, tahun, dlt) values ('01', @p0, '0')", tahun.ToString());
            try
            {
                var list = Open<FLISTSIMPANAN>(MainForm().BRSIMPANAN);
                // Changing the list's year and month filter re-checks the buttons. In the closed
                // January, add, edit and delete are disabled; in February, add is enabled again.
                list.TXTTAHUN.EditValue = tahun.ToString();
                list.CBOBULAN.EditValue = "JAN";
                Pump();
                Assert.That(new[] { list.brtambah.Enabled, list.bredit.Enabled, list.brhapus.Enabled }, Is.All.False);
                list.CBOBULAN.EditValue = "FEB";
                Pump();
                Assert.That(list.brtambah.Enabled, Is.True);

                // A deposit dated in the closed month is refused when the date box is left.
                list.brtambah.PerformClick();
                Pump();
                var ed = Opened<FTRANSAKSISIMPANAN>();
                ed.DateTimePicker1.Value = new DateTime(tahun, 1, 15);
                Messages.Clear();
                // Leaving the date box is what runs the closed-month check, so OnLeave is raised
                // directly. The form warns and sets the date back to today.
                typeof(Control).GetMethod("OnLeave", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(ed.DateTimePicker1, new object[] { EventArgs.Empty });
                Pump();
                Assert.That(Messages, Has.Some.Contains("Sudah Terdapat Tutup Buku"));
                Assert.That(ed.DateTimePicker1.Value.Date, Is.EqualTo(DateTime.Today));
            }
            finally
            {
                Query("delete from mstutupbuku where bulan = '01' and tahun = @p0", tahun.ToString());
            }
        }

        [Test]
        public void GrantALoanAndPrintItsScheduleAndReceipt()
        {
            // Only the borrower is seeded; the loan itself is entered through the form.
            Query("insert into mspeminjam (kodepeminjam, namapeminjam, alamat) values ('KOPG01', 'GITA PEMINJAM', 'JL MELATI')");
            var list = Open<FLISTIPUTPINJAMAN>(MainForm().BRPINJAMAN);
            list.brtambah.PerformClick();
            Pump();
            var ed = Opened<FPINJAMAN>();
            string kode = ed.TextEdit1.Text;
            ed.LookUpEditAnggota.EditValue = "KOPG01";
            ed.TextBox1.Text = "1200000";
            ed.TextBox2.Text = "12";
            ed.TextBox3.Text = "1";
            ed.txtasuransi.Text = "10000";
            // From 1,200,000 over 12 months at 1: principal 100,000 a month and interest 12,000
            // (1% of 1,200,000), giving an instalment of 112,000. The amount received, 1,178,000,
            // is 1,200,000 less the 12,000 fee and the 10,000 insurance.
            Assert.That(new[] { ed.txtangsuranpokok.Text, ed.txtbunga.Text, ed.txttotalangsuran.Text, ed.txtbiaya.Text, ed.txtterima.Text }.Select(decimal.Parse),
                Is.EqualTo(new[] { 100000m, 12000m, 112000m, 12000m, 1178000m }));
            ed.Button3.PerformClick();
            // With no receiving account picked the loan insert fails, and no schedule is written for it.
            var akun = ed.LookUpEdit1.EditValue;
            // The account the form picked is kept so the second save can restore it.
            ed.LookUpEdit1.EditValue = null;
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Scalar("select count(*) from trangsuran where kodepinjaman = @p0", kode), Is.EqualTo(0));
            ed.LookUpEdit1.EditValue = akun;
            // The retried save keeps the same code and writes the loan and 12 KREDIT instalments
            // adding up to 1,200,000.
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select kodepeminjam, jumlah, totalangsuran, terima from trpinjaman where kodepinjaman = @p0", kode), Is.EqualTo("KOPG01;1200000.00;112000.00;1178000.00"));
            Assert.That(Row("select count(*), sum(angsuranpokok), max(angsuranke) from trangsuran where kodepinjaman = @p0 and status = 'KREDIT'", kode), Is.EqualTo("12;1200000.00;12"));

            // An edit lists the schedule and saving it keeps the instalments and the fees.
            Pick(list.GridView1, "kodepinjaman", kode);
            list.bredit.PerformClick();
            Pump();
            ed = Opened<FPINJAMAN>();
            // The edit lists all 12 instalments. Saving it unchanged must neither duplicate them
            // nor lose the insurance or the amount received.
            Assert.That(ed.ListView1.Items.Count, Is.EqualTo(12));
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select asuransi, terima from trpinjaman where kodepinjaman = @p0", kode), Is.EqualTo("10000.00;1178000.00"));
            Assert.That(Row("select count(*), sum(angsuranpokok), max(angsuranke) from trangsuran where kodepinjaman = @p0 and status = 'KREDIT'", kode), Is.EqualTo("12;1200000.00;12"));

            Pick(list.GridView1, "kodepinjaman", kode);
            string jadwal = Printed<FCETAKJADWALANGSURAN>(() => list.CETAKADWALANGSURANToolStripMenuItem.PerformClick());
            // The schedule printout carries the loan code on one line per instalment, so 12 lines
            // contain it.
            Assert.That(jadwal.Split('\n').Count(l => l.Contains(kode)), Is.EqualTo(12));
            string bukti = Printed<FCETAKPINJAMAN>(() => list.CETAKBUKTIPINJAMANToolStripMenuItem.PerformClick());
            Assert.That(bukti, Does.Contain(kode).And.Contain("GITA PEMINJAM"));
        }

        [Test]
        public void InstalmentsFallingDueShowByMonth()
        {
            // With the first due date in the current month, instalment 1 shows under the list's
            // opening filter and instalment 2 under next month's.
            var bulanIni = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 10);
            string kode = Pinjaman("KOPJ01", "JATUH TEMPO", bulanIni, 2);
            var list = Open<FLISTPIUTANGPINJAMAN>(MainForm().BRANGSURANJATUHTEMPO);
            // Lists the angsuranke of this loan's rows in the grid, joined by commas, for example
            // "1".
            Func<string> due = () => string.Join(",", Enumerable.Range(0, list.GridView1.RowCount).Select(list.GridView1.GetDataRow)
                .Where(r => Convert.ToString(r["kodepinjaman"]) == kode).Select(r => r["angsuranke"]));
            Assert.That(due(), Is.EqualTo("1"));
            var depan = bulanIni.AddMonths(1);
            list.TXTTAHUN.EditValue = depan.Year.ToString();
            // Bulan turns next month's number into the filter's text, and the year is taken from
            // the same date so December rolls into January of the next year.
            list.CBOBULAN.EditValue = Bulan[depan.Month - 1];
            Pump();
            Assert.That(due(), Is.EqualTo("2"));
        }

        [Test]
        public void PayAnInstalmentAndPrintTheReceipt()
        {
            string pinjaman = Pinjaman("KOPA01", "AGUS MENCICIL", DateTime.Today, 3);
            var list = Open<FLISTPEMBAYARANANGSURAN>(MainForm().BRPEMBAYARANANGSURAN);
            list.brtambah.PerformClick();
            Pump();
            var ed = Opened<FPEMBAYARANANGSURAN>();
            string kode = ed.TextEdit1.Text;
            ed.LookUpEditAnggota.EditValue = "KOPA01";
            Pump();
            // The borrower's three unpaid instalments are listed once the borrower is picked.
            Assert.That(ed.ListView1.Items.Count, Is.EqualTo(3));
            // SubItems[5] holds the instalment number. Ticking instalment 1 alone makes the total
            // 110,000.
            ed.ListView1.Items.Cast<ListViewItem>().Single(i => i.SubItems[5].Text == "1").Checked = true;
            Assert.That(decimal.Parse(ed.txttotal.Text), Is.EqualTo(110000m));
            // With no cash account picked the payment header fails, and no instalment is marked paid.
            var akun = ed.LookUpEditAkun.EditValue;
            // The account the form picked is set aside; without one, the save writes no paid
            // instalment.
            ed.LookUpEditAkun.EditValue = null;
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select group_concat(status order by angsuranke) from trangsuran where kodepinjaman = @p0", pinjaman), Is.EqualTo("KREDIT,KREDIT,KREDIT"));
            ed.LookUpEditAkun.EditValue = akun;
            // With the account restored, the same form saves under its code and marks only
            // instalment 1 LUNAS.
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select kodepeminjam, total from trpembayaranangsuran where kodepembayaran = @p0", kode), Is.EqualTo("KOPA01;110000.00"));
            Assert.That(Row("select group_concat(status order by angsuranke) from trangsuran where kodepinjaman = @p0", pinjaman), Is.EqualTo("LUNAS,KREDIT,KREDIT"));

            Pick(list.GridView1, "kodepembayaran", kode);
            string bukti = Printed<FCETAKPEMBAYARANANGSURAN>(() => list.CETAKBUKTIPEMBAYARANANGSURANToolStripMenuItem.PerformClick());
            Assert.That(bukti, Does.Contain(kode).And.Contain("AGUS MENCICIL"));
        }

        [Test]
        public void CancelAPaymentReopensItsInstalments()
        {
            string pinjaman = Pinjaman("KOPC01", "CICI BATAL", DateTime.Today, 2);
            // A payment of instalment 1 is seeded as if saved by the form: the instalment is
            // LUNAS, with header KOPC-B1 and one detail line.
            Query("update trangsuran set status = 'LUNAS' where kodepinjaman = @p0 and angsuranke = 1", pinjaman);
            Query("insert into trpembayaranangsuran (kodepembayaran, tanggal, kodepeminjam, total, bayar) values ('KOPC-B1', curdate(), 'KOPC01', 110000, 110000)");
            Query("insert into trpembayaranangsurandetail (kodepembayaran, kodepinjaman, angsuranke, totalangsuran) values ('KOPC-B1', @p0, 1, 110000)", pinjaman);
            var list = Open<FLISTPEMBAYARANANGSURAN>(MainForm().BRPEMBAYARANANGSURAN);
            Pick(list.GridView1, "kodepembayaran", "KOPC-B1");
            // Deleting asks for confirmation in a modal form, whose Button1 confirms.
            WhenDialog<FKONFIRMASIPENGHAPUSANPEMBAYARAN>(k => k.Button1.PerformClick());
            list.brhapus.PerformClick();
            Pump();
            Assert.That(Scalar("select count(*) from trpembayaranangsuran where kodepembayaran = 'KOPC-B1'"), Is.EqualTo(0));
            Assert.That(Scalar("select count(*) from trpembayaranangsurandetail where kodepembayaran = 'KOPC-B1'"), Is.EqualTo(0));
            // Removing the header and detail sets instalment 1 back to KREDIT.
            Assert.That(Row("select group_concat(status order by angsuranke) from trangsuran where kodepinjaman = @p0", pinjaman), Is.EqualTo("KREDIT,KREDIT"));
        }

        [Test]
        public void ComputePenaltiesOnOverdueInstalmentsAndPrintThem()
        {
            // Instalments fall due two months ago, last month and today. Computed as of yesterday,
            // only the first two are overdue, each at 10,000.
            Pinjaman("KOPD01", "DEDI TERLAMBAT", DateTime.Today.AddMonths(-2), 3);
            var list = Open<FLISTPERHITUNGANDENDA>(MainForm().BRHITUNGDENDA);
            list.brtambah.PerformClick();
            Pump();
            var ed = Opened<FPERHITUNGANDENDA>();
            string kode = ed.txtkode.Text;
            ed.DateTimePicker1.Value = DateTime.Today.AddDays(-1);
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select group_concat(concat(angsuranke, '=', denda) order by angsuranke) from trdendadetail where kodedenda = @p0 and kodepeminjam = 'KOPD01'", kode),
                Is.EqualTo("1=10000.00,2=10000.00"));
            // The header total must equal the sum of all its detail lines, across every borrower
            // in the run.
            Assert.That(Row("select h.totaldenda - sum(d.denda) from trdendaheader h join trdendadetail d on d.kodedenda = h.kodedenda where h.kodedenda = @p0 group by h.totaldenda", kode),
                Is.EqualTo("0.00"));

            Pick(list.GridView1, "kodedenda", kode);
            string bukti = Printed<FCETAKBUKTIPERHITUNGANDENDA>(() => list.CETAKBUKTIPERHITUNGANDENDAToolStripMenuItem.PerformClick());
            Assert.That(bukti, Does.Contain("DEDI TERLAMBAT"));
        }

        [Test]
        public void PayAPenaltyPrintItAndCancelIt()
        {
            // One penalty run over two borrowers, each with an instalment 1.
            Query("insert into mspeminjam (kodepeminjam, namapeminjam) values ('KOPE01', 'EKA DENDA'), ('KOPE02', 'FANI DENDA')");
            // Penalties of 10,000 and 5,000 for KOPE01 and 8,000 for KOPE02 add up to the header's
            // 23,000.
            Query("insert into trdendaheader (kodedenda, tanggal, totaldenda) values ('KOPE-D1', now(), 23000)");
            Query("insert into trdendadetail (kodedenda, kodepeminjam, angsuranke, denda, status) values ('KOPE-D1', 'KOPE01', 1, 10000, 'KREDIT'), ('KOPE-D1', 'KOPE01', 2, 5000, 'KREDIT'), ('KOPE-D1', 'KOPE02', 1, 8000, 'KREDIT')");
            var list = Open<FLISTPEMBAYARANDENDA>(MainForm().BRPEMBAYARANDENDA);
            list.brtambah.PerformClick();
            Pump();
            var ed = Opened<FEDITPEMBAYARANDENDA>();
            string kode = ed.txtkode.Text;
            ed.LookUpEdit1.EditValue = "KOPE01";
            Pump();
            // Picking KOPE01 lists only its open penalties: 10,000 + 5,000 = 15,000.
            Assert.That(decimal.Parse(ed.txttotaldenda.Text), Is.EqualTo(15000m));
            // The second instalment's penalty is left out (double-clicked off the list): it stays open.
            ed.ListView1.Items.Cast<ListViewItem>().Single(i => i.SubItems[1].Text == "2").Selected = true;
            // Double-clicking the selected instalment-2 line removes it from the payment, leaving
            // 10,000 to pay.
            typeof(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(ed.ListView1, new object[] { EventArgs.Empty });
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Row("select kodepeminjam, total from trpembayarandenda where kodepembayarandenda = @p0", kode), Is.EqualTo("KOPE01;10000.00"));
            string statuses = "select group_concat(concat(kodepeminjam, ':', angsuranke, ':', status) order by kodepeminjam, angsuranke) from trdendadetail where kodedenda = 'KOPE-D1'";
            // The statuses query is reused after the cancel to compare every line of the run.
            Assert.That(Row(statuses), Is.EqualTo("KOPE01:1:LUNAS,KOPE01:2:KREDIT,KOPE02:1:KREDIT"));

            Pick(list.GridView1, "kodepembayarandenda", kode);
            string bukti = Printed<FCETAKPEMBAYARANDENDA>(() => list.CETAKPEMBAYARANDENDAToolStripMenuItem.PerformClick());
            Assert.That(bukti, Does.Contain(kode).And.Contain("EKA DENDA"));

            // The other borrower pays its instalment 1; cancelling the first payment leaves that line paid.
            Query("update trdendadetail set status = 'LUNAS' where kodepeminjam = 'KOPE02'");
            // KOPE02 is marked paid outside this payment, so the cancel must reopen only the line
            // this payment covered.
            Pick(list.GridView1, "kodepembayarandenda", kode);
            WhenDialog<FKONFIRMASIPEMBAYARANDENDA>(k => k.Button1.PerformClick());
            list.brhapus.PerformClick();
            Pump();
            Assert.That(Scalar("select count(*) from trpembayarandenda where kodepembayarandenda = @p0", kode), Is.EqualTo(0));
            // The payment row is gone, KOPE01's instalment 1 is KREDIT again, and KOPE02 stays
            // LUNAS.
            Assert.That(Row(statuses), Is.EqualTo("KOPE01:1:KREDIT,KOPE01:2:KREDIT,KOPE02:1:LUNAS"));
        }

        [Test]
        public void EachOfTheEightReportsForAMemberOrABorrower()
        {
            // One moment is used for all seeded rows, so the filter's range below covers them.
            var hariIni = DateTime.Now;
            Anggota("KOPR01", "RINA LAPORAN", hariIni.AddMonths(-2));
            Anggota("KOPR02", "RUDI LAPORAN", hariIni.AddMonths(-2));
            foreach (var a in new[] { "KOPR01", "KOPR02" })
            {
                Setor(a + "-S1", a, "J00001", 100000, hariIni);
                Setor(a + "-S2", a, "J00002", 50000, hariIni);
            }
            foreach (var p in new[] { "KOPQ01", "KOPQ02" })
            {
                string nama = p == "KOPQ01" ? "QORI LAPORAN" : "QIQI LAPORAN";
                // Each borrower's instalment 1 is paid, and a 10,000 penalty on instalment 2 is
                // paid as well, so every loan report has a row for both borrowers.
                string pinjaman = Pinjaman(p, nama, hariIni.Date.AddMonths(-1), 3);
                Query("update trangsuran set status = 'LUNAS' where kodepinjaman = @p0 and angsuranke = 1", pinjaman);
                Query("insert into trpembayaranangsuran (kodepembayaran, tanggal, kodepeminjam, total) values (@p0, curdate(), @p1, 110000)", p + "-B1", p);
                Query("insert into trpembayaranangsurandetail (kodepembayaran, kodepinjaman, angsuranke, totalangsuran) values (@p0, @p1, 1, 110000)", p + "-B1", pinjaman);
                Query("insert into trdendaheader (kodedenda, tanggal, totaldenda) values (@p0, now(), 10000)", p + "-D1");
                Query("insert into trdendadetail (kodedenda, kodepeminjam, angsuranke, denda, status) values (@p0, @p1, 2, 10000, 'LUNAS')", p + "-D1", p);
                Query("insert into trpembayarandenda (kodepembayarandenda, tanggal, kodepeminjam, total) values (@p0, now(), @p1, 10000)", p + "-P1", p);
                Query("insert into trpembayarandendadetail (kodepembayarandenda, kodedenda, angsuranke, denda) values (@p0, @p1, 2, 10000)", p + "-P1", p + "-D1");
            }

            var f = Open<FFILTERLAPORANSIMPANPINJAM>(MainForm().BRLPRSIMPANPINJAM);
            // The range runs from two months back, the loans' own date, to tomorrow, so rows dated
            // now fall inside it.
            f.DRTANGGAL.Value = hariIni.Date.AddMonths(-2);
            f.SAMPAITANGGAL.Value = hariIni.Date.AddDays(1);
            // Choosing KOPR01 and KOPQ01 means each report must name the chosen one and not its
            // pair.
            f.CHANGGOTA.Checked = true;
            f.LOOKUPANGGOTA.EditValue = "KOPR01";
            f.chpeminjam.Checked = true;
            f.LOOKUPPEMINJAM.EditValue = "KOPQ01";
            // Each entry pairs a report's nav item with the print form it prints through and the
            // names that must and must not appear. The method group Printed<T> fits Func<Action,
            // string>.
            var laporan = new (DevExpress.XtraNavBar.NavBarItem item, Func<Action, string> cetak, string kami, string lain)[]
            {
                (f.NavBarItem3, Printed<FCETAKSALDOSIMPANANANGGOTA>, "RINA LAPORAN", "RUDI LAPORAN"),
                (f.NavBarItem1, Printed<FCETAKLAPORANSIMPANANANGGOTA>, "RINA LAPORAN", "RUDI LAPORAN"),
                (f.NavBarItem2, Printed<FCETAKTUNGGAKANSIMPANAN>, "RINA LAPORAN", "RUDI LAPORAN"),
                (f.NavBarItem4, Printed<FCETAKPINJAMANKREDIT>, "QORI LAPORAN", "QIQI LAPORAN"),
                (f.NavBarItem5, Printed<FCETAKTUNGGAKAN>, "QORI LAPORAN", "QIQI LAPORAN"),
                (f.NavBarItem6, Printed<FCETAKLAPORANPEMBAYARANANGSURAN>, "QORI LAPORAN", "QIQI LAPORAN"),
                (f.NavBarItem7, Printed<FCETAKLAPORANDENDA>, "QORI LAPORAN", "QIQI LAPORAN"),
                (f.NavBarItem8, Printed<FCTKLPRNPEMBAYARANDENDA>, "QORI LAPORAN", "QIQI LAPORAN"),
            };
            foreach (var l in laporan)
            {
                // The item's link is found among the three groups and clicked to choose the
                // report. Button1 then prints it.
                new[] { f.NavBarGroup1, f.NavBarGroup2, f.NavBarGroup3 }.SelectMany(g => g.ItemLinks).First(k => k.Item == l.item).PerformClick();
                string teks = l.cetak(() => f.Button1.PerformClick());
                // The form's laporan value is the assertion message, naming the report that
                // failed.
                Assert.That(teks, Does.Contain(l.kami).And.Not.Contain(l.lain), f.laporan);
            }
        }
    }
}
