/*
 * Drives the clinic screens end to end through their real forms. Each test seeds rows with SQL and
 * opens a list form's shared default instance as a child of the main window. It presses the list's
 * add button and fills in the edit form that the click brought up. It then checks what reached the
 * database, the grid, the printed files or the postings. Login state, queries and message pumping
 * come from AppHarness. The STA apartment lets the Windows Forms controls run on the test thread.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.Grid;
using NUnit.Framework;
using static TALDEDOR.AppHarness;

namespace TALDEDOR.Tests
{
    // The clinic: no ribbon item opens its lists, so each is opened as the program would (its default
    // instance in Form1) and worked from there; the cashier bills a visit through FKASIR2's consultation lookup.
    [TestFixture, Apartment(System.Threading.ApartmentState.STA)]
    public class ClinicTests
    {
        // The form's default instance (the C# library's My.MyProject.Forms, which the VB exe's My also names).
        static T Default<T>() where T : Form
        {
            // Passing true makes GetType throw if the type is missing, so a bad name fails the
            // test at once. Each property is static and named after the form class, so
            // GetValue(null) returns the same instance the program's own code opens, which is how
            // a form raised by a button click can be fetched here and filled in.
            return (T)Type.GetType("TALDEDOR.My.MyProject+Forms, TALDEDOR.Forms", true).GetProperty(typeof(T).Name).GetValue(null);
        }

        /// <summary>
        /// When login is false the current user is kept, which lets a test open a second list
        /// without logging in again or check what a non-admin user sees.
        /// </summary>
        static T Show<T>(bool login = true) where T : Form
        {
            if (login) Login("ADMIN", "admin");
            T f = Default<T>();
            f.MdiParent = MainForm();
            f.Show();
            Pump();
            return f;
        }

        // A key typed into a control (raises the KeyPress the screen handles).
        static void Key(Control c, char ch)
        {
            // OnKeyPress is protected, so it is invoked by reflection. This raises the control's
            // KeyPress handlers with the given character without real keyboard input, and the
            // tests send '\r' as Enter.
            typeof(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(c, new object[] { new KeyPressEventArgs(ch) });
            Pump();
        }

        static void Pick(GridView view, string column, string value)
        {
            // Rows are compared as strings through Convert.ToString. The first match is focused
            // and the loop returns. A value with no match fails the test, so Pick also asserts
            // that a saved row shows up in the list.
            for (int i = 0; i < view.RowCount; i++)
                if (Convert.ToString(view.GetDataRow(i)[column]) == value) { view.FocusedRowHandle = i; return; }
            Assert.Fail(value + " not in the list");
        }

        // A doctor, a patient and a treatment of this fixture's own.
        static void Klinik()
        {
            // Insert ignore lets reruns pass when the rows already exist, and any existing rows
            // are left as they were.
            Query("insert ignore into msdokter (kodedokter, namadokter, aktif) values ('CLD01', 'DR KLINIK TES', 'Y')");
            Query("insert ignore into mspasien (kodepasien, namapasien, tanggallahir, kodedokter) values ('CLP01', 'PASIEN KLINIK TES', '1990-01-01', 'CLD01')");
            // The values are positional, so they must follow the table's column order: code, name,
            // fee, tax, total and two account codes. Here that is 50,000 + 5,000 = 55,000.
            Query("insert ignore into mstindakkan values ('CLT01', 'CL SUNTIK VITAMIN', 50000, 5000, 55000, '4205', '2102')");
        }

        [Test]
        public void RegisterAPatientAndPrintTheHistory()
        {
            Klinik();
            var list = Show<FLISTPASIEN>();
            list.brtambah.PerformClick();
            var ed = Default<FEDITPASIEN>();
            // The code is read as soon as the add click opens the edit form, before saving, so the
            // saved row can be found by it afterwards.
            string kode = ed.txtkodepasien.Text;
            ed.txtnamapasien.Text = "SITI KLINIK";
            ed.txttempatlahir.Text = "MEDAN";
            ed.txttgllahir.Value = new DateTime(1990, 5, 17);
            ed.ComboBox1.Text = "PEREMPUAN";
            ed.lpdokter.EditValue = "CLD01";
            ed.Button1.PerformClick();
            Pump();
            var row = Query("select * from mspasien where kodepasien = @p0", kode).Rows[0];
            // All four fields are joined so one comparison checks them together. The birth date is
            // formatted as yyyy-MM-dd so that any time part is ignored.
            Assert.That(row["namapasien"] + "|" + row["jeniskelamin"] + "|" + row["kodedokter"] + "|" + ((DateTime)row["tanggallahir"]).ToString("yyyy-MM-dd"),
                Is.EqualTo("SITI KLINIK|PEREMPUAN|CLD01|1990-05-17"));

            // A consultation header and its detail line are written directly under "CLH-" plus the
            // patient code, so the history report has a treatment to show.
            Query("insert into trkonsultasiheader (kodekonsultasi, tanggal, kodepasien, kodedokter) values (@p0, now(), @p1, 'CLD01')", "CLH-" + kode, kode);
            Query("insert into trkonsultasidetail (kodekonsultasi, tindakkan, qty, kodetindakkan) values (@p0, 'CL CEK DARAH', 1, 'CLT01')", "CLH-" + kode);
            Pick(list.GridView1, "kodepasien", kode);
            list.CETAKRIWAYATMEDISToolStripMenuItem.PerformClick();
            Pump();
            var history = Default<FRIWAYATREKAMMEDIS>();
            history.Button1.PerformClick();
            Pump();
            // The newest open form whose caption starts with "Print Preview" is the report just
            // produced. Its caption should carry the patient's name, and its only TextBox should
            // hold the treatment line.
            var preview = Application.OpenForms.Cast<Form>().Last(f => f.Text.StartsWith("Print Preview"));
            Assert.That(preview.Text, Does.Contain("SITI KLINIK"));
            Assert.That(preview.Controls.OfType<TextBox>().Single().Text, Does.Contain("CL CEK DARAH"));
            preview.Close();
            history.Button2.PerformClick();
        }

        [Test]
        public void AddADoctorWithASchedule()
        {
            var list = Show<FLISTDOKTER>();
            list.brtambah.PerformClick();
            var ed = Default<FEDITDOKTER>();
            string kode = ed.txtkddokter.Text;
            ed.txtnamadokter.Text = "DR BUDI KLINIK";
            ed.txtspesialis.Text = "ANAK";
            ed.cbohari.Text = "SELASA";
            ed.dtmulai.Value = DateTime.Today.AddHours(9);
            ed.dtselesai.Value = DateTime.Today.AddHours(13);
            // Button3 runs before the Button1 save, so the day and the times from the pickers are
            // in place when saving. With Today plus 9 and 13 hours, the row reads SELASA
            // 09:00-13:00.
            ed.Button3.PerformClick();
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Scalar("select namadokter from msdokter where kodedokter = @p0", kode), Is.EqualTo("DR BUDI KLINIK"));
            var j = Query("select concat(hari, ' ', jammulai, '-', jamselesai) from msjadwaldokter where kodedokter = @p0", kode);
            // Comparing the rows with a one-element array requires exactly one schedule row for
            // the doctor.
            Assert.That(j.Rows.Cast<System.Data.DataRow>().Select(r => r[0]), Is.EqualTo(new[] { "SELASA 09:00-13:00" }));
            Pick(list.GridView1, "kodedokter", kode);
        }

        [Test]
        public void AddATreatmentWithItsPrice()
        {
            var list = Show<FLISTTINDAKKAN>();
            list.brtambah.PerformClick();
            var ed = Default<FEDITTINDAKKAN>();
            string kode = ed.txtkodetindakkan.Text;
            ed.txttindakkan.Text = "CL JAHIT LUKA";
            ed.txtbiaya.Text = "75000";
            ed.txtppn.Text = "7500";
            ed.LookUpEdit1.EditValue = "4205";
            ed.LookUpEdit2.EditValue = "2102";
            ed.Button1.PerformClick();
            Pump();
            var row = Query("select * from mstindakkan where kodetindakkan = @p0", kode).Rows[0];
            // The form computes the total as 75,000 + 7,500 = 82,500. The decimal columns come
            // back with two places.
            Assert.That(row["tindakkan"] + "|" + row["biaya"] + "|" + row["ppn"] + "|" + row["total"] + "|" + row["kodeakunpendapatan"] + "|" + row["kodeakunppn"],
                Is.EqualTo("CL JAHIT LUKA|75000.00|7500.00|82500.00|4205|2102"));
            Pick(list.GridView1, "kodetindakkan", kode);
        }

        [Test]
        public void RegisterAVisit()
        {
            Klinik();
            var list = Show<FLISTPENDAFTARANPASIEN>();
            list.BRTAMBAH.PerformClick();
            var ed = Default<FPENDAFTARANPASIENEDIT>();
            string id = ed.txtnopendaftaran.Text;
            ed.lppasien.EditValue = "CLP01";
            ed.lpdokter.EditValue = "CLD01";
            ed.txtketerangan.Text = "DEMAM";
            ed.Button1.PerformClick();
            Pump();
            // The concatenated columns expect the visit to be dated today and stored with tiba set
            // to N.
            Assert.That(Scalar("select concat(kodepasien, kodedokter, keterangan, tiba) from trpendaftaran where idpendaftaran = @p0 and tanggal = curdate()", id),
                Is.EqualTo("CLP01CLD01DEMAMN"));
            Pick(list.GridView1, "idpendaftaran", id);
        }

        [Test]
        public void RecordAConsultationWithTreatmentsAndPrintItsReceipt()
        {
            Klinik();
            var list = Show<FLISTBIAYAKONSUL>();
            list.BTNTAMBAH.PerformClick();
            var ed = Default<FEDITBIAYAKONSULTASIDOKTER>();
            string kode = ed.txtkodekonsultasi.Text;
            ed.LPDOKTER.EditValue = "CLD01";
            ed.LPPASIEN.EditValue = "CLP01";
            // Two lines: 1 and 2 of the treatment (50,000 + 5,000 tax each), 55,000 + 110,000.
            foreach (string qty in new[] { "1", "2" })
            {
                // Enter in the name box opens the price list. Picking CLT01 and pressing Enter on
                // its grid sends the treatment back to the edit form. After the quantity is typed,
                // Enter in the tax box adds the line.
                ed.txtnmbarang.Text = "SUNTIK VITAMIN";
                Key(ed.txtnmbarang, '\r');
                var pick = Default<FLISTHARGATINDAKKAN>();
                Pick(pick.GridView1, "kodetindakkan", "CLT01");
                Key(pick.GridControl1, '\r');
                ed.txtqty.Text = qty;
                Key(ed.txtppn, '\r');
            }
            // The footer's Biaya box is not saved, so a fee typed there leaves the Total at what is saved.
            ed.txtbiaya.Text = "25000";
            // 55,000 × 1 + 55,000 × 2 = 165,000, shown with a thousands separator.
            Assert.That(ed.lbltotal.Text, Is.EqualTo("165,000"));
            string print = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "print");
            // The print folder's files are listed before saving, so Except later leaves only the
            // receipt written by this save.
            var before = Directory.Exists(print) ? Directory.GetFiles(print) : new string[0];
            ed.Button1.PerformClick();
            Pump();
            Assert.That(Scalar("select concat(kodepasien, kodedokter) from vwkonsultasiheader where kodekonsultasi = @p0", kode), Is.EqualTo("CLP01CLD01"));
            // Quantities are stored with four decimals. Both lines carry the treatment's income
            // account.
            Assert.That(Scalar("select group_concat(concat(kodetindakkan, ' ', qty, ' ', kodeakunpendapatan)) from trkonsultasidetail where kodekonsultasi = @p0", kode), Is.EqualTo("CLT01 1.0000 4205,CLT01 2.0000 4205"));
            var receipt = Directory.GetFiles(print, "BUKTI_KONSULTASI_DOKTER_*").Except(before).Select(File.ReadAllText);
            Assert.That(receipt.Single(), Does.Contain(kode).And.Contain("CL SUNTIK VITAMIN").And.Contain("165,000"));
            // The list's figures and the postings (Kas debited) come to the screen's total.
            Pick(list.GridView1, "kodekonsultasi", kode);
            var row = list.GridView1.GetFocusedDataRow();
            // The three treatments add up to 150,000 in fees plus 15,000 in tax, for a total of
            // 165,000.
            Assert.That(new[] { row["biaya"], row["ppn"], row["total"] }.Select(Convert.ToDecimal), Is.EqualTo(new[] { 150000m, 15000m, 165000m }));
            // Postings for the consultation code must balance, with debits equal to credits at
            // 165,000, and the whole debit must fall on account 1101.
            Assert.That(Scalar("select concat(sum(SALDOD), ' ', sum(SALDOK), ' ', sum(if(kodeakun = '1101', SALDOD, 0))) from vwakunjurnalbfexport where kodeph = @p0", kode), Is.EqualTo("165000.00 165000.00 165000.00"));
        }

        [Test]
        public void BillTheVisitAtTheCashierThroughTheConsultationLookup()
        {
            Klinik();
            // The id is built from the time of day, so runs in different seconds do not clash.
            string id = "CLR" + DateTime.Now.ToString("HHmmss");
            Query("insert into trpendaftaran (idpendaftaran, tanggal, jam, kodepasien, kodedokter, tiba) values (@p0, curdate(), '10:00', 'CLP01', 'CLD01', 'N')", id);
            Login("ADMIN", "admin");
            string kodesi = null, pasien = null;
            // The callback runs on the cashier form once the click below opens it. The finally
            // block closes the form even when a step throws, so the click can return.
            WhenDialog<FKASIR2>(k =>
            {
                try
                {
                    // Choosing the visit in the consultation lookup fills in the patient's name.
                    // That name is captured here for the assertion made after the dialog closes.
                    k.lookupkonsultasi.EditValue = id;
                    pasien = k.TXTNAMAPASIEN.Text;
                    k.txtkodebarang.Text = "8990000000031";
                    Key(k.txtkodebarang, '\r');
                    k.SimpleButton1.PerformClick();
                    Pump();
                    // SimpleButton1 opens the change form. Its TextBox1 holds the sale code used
                    // for the checks below.
                    var p = Opened<FPENGEMBALIAN>();
                    kodesi = p.TextBox1.Text;
                    p.TXTBAYAR.Text = "10000";
                    p.Button2.PerformClick();
                    Pump();
                }
                finally { k.Close(); }
            });
            Click(MainForm().BRKASIR);
            Assert.That(pasien, Is.EqualTo("PASIEN KLINIK TES"));
            Assert.That(Scalar("select concat(idpendaftaran, kodepasien) from trsiheader where kodesi = @p0", kodesi), Is.EqualTo(id + "CLP01"));
            Assert.That(Scalar("select count(*) from trsidetail where kodesi = @p0 and kodebarang = 'BRG0000003'", kodesi), Is.EqualTo(1));
        }

        [Test]
        public void AClosedMonthOrMissingRightsDisableAddEditDelete()
        {
            // A closed-book row for January 1999 should disable add, edit and delete on both lists
            // when that period is chosen, while February stays open.
            Query("insert into mstutupbuku (bulan, tahun) values ('01', '1999')");
            var visits = Show<FLISTPENDAFTARANPASIEN>();
            var consults = Show<FLISTBIAYAKONSUL>(false);
            visits.TXTTAHUN.EditValue = consults.TXTTAHUN.EditValue = "1999";
            visits.CBOBULAN.EditValue = consults.CBOBULAN.EditValue = "JAN";
            Assert.That(new[] { visits.BRTAMBAH, visits.bredit, visits.brhapus, consults.BTNTAMBAH, consults.BTNEDIT, consults.BTNHAPUS }.Any(b => b.Enabled), Is.False);
            visits.CBOBULAN.EditValue = consults.CBOBULAN.EditValue = "FEB";
            Assert.That(new[] { visits.BRTAMBAH, visits.bredit, visits.brhapus, consults.BTNTAMBAH, consults.BTNEDIT, consults.BTNHAPUS }.All(b => b.Enabled), Is.True);
            // The closing row is removed so it does not stay behind in the database.
            Query("delete from mstutupbuku where bulan = '01' and tahun = '1999'");

            // The user and the user's rights are cleared first, so every run starts with a KASIR
            // user who has no form access.
            Query("delete from mspengguna where kodepengguna = 'KLINIK1'");
            Query("delete from tr_form_akses where kodepengguna = 'KLINIK1'");
            Query("insert into mspengguna (kodepengguna, namapengguna, password, hakakses, kodedivisi) values ('KLINIK1', 'KLINIK1', 'rahasia', 'KASIR', 'PUSAT')");
            Login("KLINIK1", "rahasia");
            var patients = Show<FLISTPASIEN>(false);
            // Without a tr_form_akses row, none of the three buttons may be enabled.
            Assert.That(patients.brtambah.Enabled || patients.bredit.Enabled || patients.brhapus.Enabled, Is.False);
            // A LIHAT row for LIST PASIEN is added, and the form is then closed and shown again.
            // The freshly shown form is expected to enable all three buttons.
            Query("insert into tr_form_akses (kodepengguna, FORM, LIHAT) values ('KLINIK1', 'LIST PASIEN', 1)");
            patients.Close();
            patients = Show<FLISTPASIEN>(false);
            Assert.That(patients.brtambah.Enabled && patients.bredit.Enabled && patients.brhapus.Enabled, Is.True);
            // Logging back in as ADMIN leaves the admin user in place for the other tests.
            Login("ADMIN", "admin");
        }
    }
}
