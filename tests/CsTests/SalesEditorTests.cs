/*
 * Tests that drive the C# sales editors the way a user would: each logs in, opens a list from the
 * main form's ribbon, fills the editor it opens, saves, runs Pump and then reads the database with
 * Query and Scalar. Rows the tests rely on are deleted and inserted by fixed code first, so a
 * rerun starts from the same data. SetUp marks how many message boxes exist and TearDown fails on
 * any shown after that mark. A test that expects a box checks it and then moves the mark past it,
 * so only unexpected boxes fail.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using NUnit.Framework;
using static TALDEDOR.AppHarness;
using static TALDEDOR.SalesTests;

namespace TALDEDOR.Tests
{
    // Sales: the rules only the C# sales editors hold, from login and the ribbon.
    [TestFixture, Apartment(System.Threading.ApartmentState.STA)]
    public class SalesEditorTests
    {
        /// <summary>
        /// Index into Messages where this test's unexpected boxes begin; a test moves it forward
        /// after checking a box it expected.
        /// </summary>
        private int pesan;

        [OneTimeSetUp]
        public void Awalan() => Siapkan();

        // A message box a job shows unasked (a swallowed error) fails the test.
        [SetUp]
        public void Awal() => pesan = Messages.Count;

        /// <summary>
        /// Skip(pesan) leaves only the boxes shown after the mark, so earlier tests' boxes and
        /// boxes already checked are ignored.
        /// </summary>
        [TearDown]
        public void Akhir() => Assert.That(Messages.Skip(pesan), Is.Empty);

        // CEKLIMIT: a customer whose oldest credit invoice is 120 days old or more is invoiced only with the passkey.
        [Test]
        public void OverdueCustomerIsInvoicedOnlyWithThePasskey()
        {
            // Removing the invoice first lets the following insert succeed on every run.
            Query("delete from trsiheader where kodesi = 'SISLS-T03'");
            // A KREDIT invoice dated 150 days back is past the 120-day limit (150 >= 120), which
            // makes CSLS02 an overdue customer.
            Query("insert into trsiheader (kodesi, tanggalcreated, kodepelanggan, kodesales, status, tanggalfaktur) values ('SISLS-T03', now(), 'CSLS02', 'SLS001', 'KREDIT', now() - interval 150 day)");
            Login("ADMIN", "admin");
            Click(MainForm().BRPENJUALAN);
            Click(Opened<FLISTPENJUALAN>().brtambah);
            var si = Opened<FEDITPENJUALAN>();
            si.lookupsupplier.Text = "PELANGGAN MENUNGGAK";
            si.txtnmbarang.Text = "UJI JUAL";
            PilihBarang<FLISTBARANGJUAL>(si.txtnmbarang, "KodeBarang");
            si.txtqty.Text = "1";
            // Each line is finished through Enter on the discount box before the next item is
            // typed; the final check expects two detail rows.
            Enter(si.txtpotongan);
            // A second item whose unit is named as the first's (PCS) takes its own price and cost.
            si.txtnmbarang.Text = "UJI KEDUA";
            PilihBarang<FLISTBARANGJUAL>(si.txtnmbarang, "KodeBarang", Barang2);
            si.txtqty.Text = "1";
            Enter(si.txtpotongan);
            // The invoice code is taken from the editor before saving, since it is the only key to
            // find the saved rows.
            string kodesi = si.txtkodepo.Text;
            // The current passkey is kept so the finally block can put it back after the test
            // overwrites every row of mspasskey.
            object kunci = Scalar("select passkey from mspasskey");
            Query("update mspasskey set passkey = 'KUNCI-UJI'");
            try
            {
                // A wrong passkey is tried first: the save must show the message and write no
                // header.
                Passkey("SALAH");
                si.Button1.PerformClick();
                Pump();
                Assert.That(Messages.Last(), Does.Contain("Passkey salah!"));
                // The expected message is accepted here so TearDown does not count it.
                pesan = Messages.Count;
                Assert.That(Scalar("select count(*) from trsiheader where kodesi = @p0", kodesi), Is.EqualTo(0));
                Passkey("KUNCI-UJI");
                si.Button1.PerformClick();
                Pump();
                Assert.That(Scalar("select kodepelanggan from trsiheader where kodesi = @p0", kodesi), Is.EqualTo("CSLS02"));
                // Sorting by kodebarang fixes the row order: the first item keeps price 12000 and
                // cost 10000, the second its own 5000 and 4000.
                Assert.That(Query("select hargasatuan, hbkonversi from trsidetail where kodesi = @p0 order by kodebarang", kodesi).Rows.Cast<System.Data.DataRow>().Select(r => r.ItemArray),
                            Is.EqualTo(new[] { new object[] { 12000m, 10000m }, new object[] { 5000m, 4000m } }));
            }
            finally
            {
                // Restoring in finally leaves mspasskey as it was even when an assertion fails.
                Query("update mspasskey set passkey = @p0", kunci);
            }
        }

        // A return worth more than the invoice it is made against is refused.
        [Test]
        public void ReturnWorthMoreThanItsInvoiceIsRefused()
        {
            // Faktur prepares invoice SISLS-T09 for the return to be made against.
            Faktur("SISLS-T09", 1);
            Login("ADMIN", "admin");
            Click(MainForm().BRRETURPENJUALAN);
            Click(Opened<FLISTRETURPENJUALAN>().brtambah);
            var sr = Opened<FEDITRETURPENJUALAN>();
            sr.lookupsupplier.Text = "PELANGGAN UJI JUAL";
            // The check box and LookUpEdit1 tie the return to SISLS-T09, and the item is then
            // picked from that invoice's list by KodeSI.
            sr.CheckBox1.Checked = true;
            sr.LookUpEdit1.Text = "SISLS-T09";
            PilihBarang<FLISTBARANGRETURJUAL>(sr.txtnmbarang, "KodeSI", "SISLS-T09");
            // A quantity of 2 is what makes the return worth more than the invoice.
            sr.txtqty.Text = "2";
            Enter(sr.txtpotongan);
            sr.Button1.PerformClick();
            Pump();
            Assert.That(Messages.Last(), Does.Contain("Mohon Perhatikan Kembali Nilai Returan!"));
            pesan = Messages.Count;
            // No return header with the editor's code proves the refusal happened before anything
            // was written.
            Assert.That(Scalar("select count(*) from trsrheader where kodesr = @p0", sr.txtkodepo.Text), Is.EqualTo(0));
        }

        // A payment taken from a collection plan (RTP) closes the plan; paid by cheque, it registers the BG.
        [Test]
        public void PaymentOfACollectionPlanClosesItAndRegistersTheCheque()
        {
            Faktur("SISLS-T08", 2);
            // The plan, its line and the BG are deleted first so the inserts and the later
            // single-row reads each find one row.
            Query("delete from trrtpheader where kodertp = 'RTSLS-T08'; delete from trrtpdetail where kodertp = 'RTSLS-T08'; delete from trbgmasuk where kodebg = 'BGSLS-T08'");
            // An open plan (status '0') of 24000 whose one line pays all 24000 of SISLS-T08.
            Query("insert into trrtpheader (kodertp, tanggal, total, status) values ('RTSLS-T08', now(), 24000, '0'); " +
                  "insert into trrtpdetail (kodertp, kodesi, tanggal, namapelanggan, totalfaktur, bayar, kodeakun) values ('RTSLS-T08', 'SISLS-T08', now(), 'PELANGGAN UJI JUAL', 24000, 24000, '1201')");
            Login("ADMIN", "admin");
            Click(MainForm().BRPEMBAYARANPENJUALAN);
            Click(Opened<FLISTPEMBAYARANPIUTANG>().brtambah);
            var sh = Opened<FEDITPEMBAYARANPIUTANG>();
            // The plan is chosen and Button3 pressed before the BG fields are filled.
            sh.CheckBox1.Checked = true;
            sh.LookUpEdit1.Text = "RTSLS-T08";
            sh.Button3.PerformClick();
            sh.CHCREATEBG.Checked = true;
            sh.txtnobg.Text = "BGSLS-T08";
            sh.txttujuanbg.Text = "BANK UJI";
            sh.txtnominalbg.Text = "24000";
            sh.dtjatuhtempobg.Value = DateTime.Today.AddDays(7);
            string kodesh = sh.txtkodeph.Text;
            sh.Button1.PerformClick();
            Pump();
            // The payment is marked as paid by BG ("1") for the plan's full 24000.
            Assert.That(Query("select denganbg, bayar from trshheader where kodesh = @p0", kodesh).Rows[0].ItemArray, Is.EqualTo(new object[] { "1", 24000m }));
            // Paying the whole amount turns the credit invoice to TUNAI, and the plan's status
            // changes to "1".
            Assert.That(Scalar("select status from trsiheader where kodesi = 'SISLS-T08'"), Is.EqualTo("TUNAI"));
            Assert.That(Scalar("select status from trrtpheader where kodertp = 'RTSLS-T08'"), Is.EqualTo("1"));
            // The BG row points back to the payment, carries its amount and the due date set seven
            // days out, and starts as KREDIT.
            Assert.That(Query("select kodesh, nominal, tanggaljatuhtempo, status from trbgmasuk where kodebg = 'BGSLS-T08'").Rows[0].ItemArray,
                        Is.EqualTo(new object[] { kodesh, 24000m, DateTime.Today.AddDays(7), "KREDIT" }));
        }
    }
}
