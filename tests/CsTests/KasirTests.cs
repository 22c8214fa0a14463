/*
 * Drives the cashier window FKASIR2 end to end through the application harness, checking its cart
 * lines, returns, reports and stock refusal. AtTheTill logs in, opens the till modally from the
 * ribbon and runs the test body on a timer inside that modal loop. Scan and Pay are the shared
 * steps: Scan types a barcode and presses Enter, and Pay confirms the sale and hands back the
 * invoice number. Cart flattens the grid to one comparable string. The stock-check test changes a
 * stored setting and switches it back off in finally.
 */
using System;
using System.Linq;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Windows.Forms;
using NUnit.Framework;
using static TALDEDOR.AppHarness;

namespace TALDEDOR.Tests
{
    // The cashier's own rules (FKASIR2): cart lines, returns, its reports and its stock check,
    // from login and the ribbon's KASIR.
    [TestFixture, Apartment(System.Threading.ApartmentState.STA)]
    public class KasirTests
    {
        // Opens the cashier from the ribbon (a modal dialog), works it and closes it. The work runs on a timer of its
        // own, so the harness's watcher stays free to answer the messages the cashier shows.
        static void AtTheTill(Action<FKASIR2> work)
        {
            Login("ADMIN", "admin");
            // An assertion thrown inside the timer tick would surface in the message loop rather
            // than in NUnit. It is captured here and rethrown once the dialog has closed, keeping
            // its original stack trace.
            ExceptionDispatchInfo failure = null;
            WhenDialog<FKASIR2>(k =>
            {
                var t = new Timer { Interval = 10 };
                t.Tick += (s, e) =>
                {
                    // The timer is disposed before the work runs, so the tick fires only once.
                    // Without this, the work's own Pump calls could let it fire again and
                    // re-enter.
                    t.Dispose();
                    try { work(k); } catch (Exception ex) { failure = ExceptionDispatchInfo.Capture(ex); }
                    // The till is closed whether the work passed or failed, which ends the modal
                    // loop so the ribbon click below can return.
                    k.Close();
                };
                t.Start();
            });
            // Click returns only after the modal till has closed. Only then is a captured failure
            // rethrown, so a failing test leaves no cashier open.
            Click(MainForm().BRKASIR);
            failure?.Throw();
        }

        static void Raise(Control c, string on, EventArgs e)
        {
            // Invokes the protected On... method by name, which raises the control's event as real
            // input would. The pump that follows lets the handler's messages and dialogs be
            // processed before the caller asserts.
            typeof(Control).GetMethod(on, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(c, new object[] { e });
            Pump(50);
        }

        static void Scan(FKASIR2 k, string barcode)
        {
            // The line is added with whatever quantity txtqty already holds. Setting txtqty before
            // a scan (as the return and stock tests do) changes the quantity of the new line.
            k.txtkodebarang.Text = barcode;
            Raise(k.txtkodebarang, "OnKeyPress", new KeyPressEventArgs('\r'));
        }

        static string Pay(FKASIR2 k)
        {
            // SimpleButton1 opens the payment form. Its TextBox1 holds the new invoice number,
            // which is read before Button2 confirms, so the caller can look the sale up in the
            // database afterwards.
            k.SimpleButton1.PerformClick();
            Pump();
            // My.MyProject.Forms returns the form's default instance, the one the till showed.
            var p = global::My.MyProject.Forms.FPENGEMBALIAN;
            string kodesi = p.TextBox1.Text;
            p.Button2.PerformClick();
            Pump();
            return kodesi;
        }

        /// <summary>
        /// Each row becomes code x qty = total, and rows are joined by spaces. For example, two of
        /// BRG0000003 at 6000 give "BRG0000003x2=12000". The total is parsed and formatted with
        /// "0.##", so 12000.00 prints as 12000.
        /// </summary>
        static string Cart(FKASIR2 k) =>
            string.Join(" ", Enumerable.Range(0, k.GridView1.RowCount).Select(i => k.GridView1.GetDataRow(i))
                .Select(r => r["kodebarang"] + "x" + r["qty"] + "=" + decimal.Parse(r["TotalHarga"].ToString()).ToString("0.##")));

        // SETTING STOCK's first switch: the till refuses a quantity beyond stock.
        static void StockCheck(bool on)
        {
            // FSETTINGSTOCK opens modally from its ribbon button. WhenDialog sets the switch and
            // saves with Button1 while the ribbon Click waits.
            Login("ADMIN", "admin");
            WhenDialog<FSETTINGSTOCK>(f =>
            {
                f.CheckBox1.Checked = on;
                f.Button1.PerformClick();
            });
            Click(MainForm().BRSETTINGSTOCK);
        }

        [Test]
        public void ACartLineIsCorrectedAndAnotherTakenOut()
        {
            AtTheTill(k =>
            {
                Scan(k, "8990000000024");
                Scan(k, "8990000000031");
                // The same barcode scanned twice adds to one line instead of making two: 2 × 6000
                // = 12000.
                Scan(k, "8990000000031");
                Assert.That(Cart(k), Is.EqualTo("BRG0000002x1=15000 BRG0000003x2=12000"));
                // A double-click takes the line back into the entry boxes; Enter puts it back corrected.
                var pane = k.GridControl1.Controls.OfType<DataGridView>().First();
                // Handle 1 is the BRG0000003 line, second in the order asserted just above.
                k.GridView1.FocusedRowHandle = 1;
                Raise(pane, "OnDoubleClick", EventArgs.Empty);
                Assert.That(k.txtqty.Text, Is.EqualTo("2"));
                k.txtqty.Text = "3";
                // Enter in txtqty puts the taken-out item back with quantity 3: 3 × 6000 = 18000,
                // in the same position.
                Raise(k.txtqty, "OnKeyPress", new KeyPressEventArgs('\r'));
                Assert.That(Cart(k), Is.EqualTo("BRG0000002x1=15000 BRG0000003x3=18000"));
                // Taken out and not put back: the line leaves the cart and its total.
                k.GridView1.FocusedRowHandle = 0;
                // Row 0 (BRG0000002, 15000) is taken out and nothing is re-entered, so the total
                // falls from 33000 to 18000.
                Raise(pane, "OnDoubleClick", EventArgs.Empty);
                Assert.That(Cart(k), Is.EqualTo("BRG0000003x3=18000"));
                Assert.That(decimal.Parse(k.TXTNILAITOTAL.Text), Is.EqualTo(18000m));
                // The same item picked in another unit is a line of its own, at that unit's price.
                Query("insert into msbarangkonversi (kodebarang, satuan, konversi, hbkonversi, hjkonversi, kodetingkat) values ('BRG0000003', 'LUSIN', 12, 48000, 70000, 'T00001')");
                try
                {
                    k.txtkodebarang.Text = "STOK B";
                    // SimpleButton2 opens the FLISTBARANGKASIR picker for the text in the code
                    // box. The test then focuses the BRG0000003 row by its KodeBarang.
                    k.SimpleButton2.PerformClick();
                    Pump();
                    var picker = Opened<FLISTBARANGKASIR>();
                    picker.GridView1.FocusedRowHandle = Enumerable.Range(0, picker.GridView1.RowCount).First(i => picker.GridView1.GetDataRow(i)["KodeBarang"].ToString() == "BRG0000003");
                    Raise(picker.GridControl1, "OnKeyPress", new KeyPressEventArgs('\r'));
                    // With the unit set to LUSIN, one unit becomes a line of its own at 70000,
                    // next to the existing line of three pieces.
                    k.cbosatuan.Text = "LUSIN";
                    k.txtqty.Text = "1";
                    Raise(k.txtqty, "OnKeyPress", new KeyPressEventArgs('\r'));
                    Assert.That(Cart(k), Is.EqualTo("BRG0000003x3=18000 BRG0000003x1=70000"));
                }
                finally
                {
                    Query("delete from msbarangkonversi where kodebarang = 'BRG0000003' and satuan = 'LUSIN'");
                }
            });
        }

        [Test]
        public void AReturnQuantityComesBackIntoStock()
        {
            string kodesi = null;
            AtTheTill(k =>
            {
                // SimpleButton3 switches the entry to a return, which shows as quantity -1. The
                // next scan therefore adds a negative line.
                k.SimpleButton3.PerformClick();
                Assert.That(k.txtqty.Text, Is.EqualTo("-1"));
                Scan(k, "8990000000024");
                Assert.That(Cart(k), Is.EqualTo("BRG0000002x-1=-15000"));
                // The invoice number is carried out of the lambda so the database can be checked
                // after the till has closed.
                kodesi = Pay(k);
            });
            // A return of one item at 15000 gives an invoice total of -15000. It also gives a net
            // stock movement of +1 (qty_in minus qty_out) and a FIFO layer with 1 remaining under
            // the invoice number.
            Assert.That(Convert.ToDecimal(Scalar("select total from vwsiheader where kodesi=@p0", kodesi)), Is.EqualTo(-15000m));
            Assert.That(Convert.ToDecimal(Scalar("select sum(qty_in) - sum(qty_out) from trstock_movement where transaksi_no=@p0", kodesi)), Is.EqualTo(1m));
            Assert.That(Convert.ToDecimal(Scalar("select sum(qty_sisa) from trfifo_layer where source_no=@p0", kodesi)), Is.EqualTo(1m));
        }

        [Test]
        public void BothCashierReportsShowTheDaysSales()
        {
            AtTheTill(k =>
            {
                Scan(k, "8990000000031");
                string kodesi = Pay(k);
                // SimpleButton6 opens the per-invoice sales report and SimpleButton7 the per-item
                // report. SimpleButton1 on each of them loads its grid.
                k.SimpleButton6.PerformClick();
                Pump();
                var sales = Opened<FCETAKLAPORANPENJUALAN>();
                sales.SimpleButton1.PerformClick();
                var rows = Enumerable.Range(0, sales.GridView1.RowCount).Select(i => sales.GridView1.GetDataRow(i)).ToList();
                // PER KASIR is ticked: the day's invoices numbered by this cashier (ADMIN: "IN").
                Assert.That(rows.Count, Is.EqualTo(Convert.ToInt32(Scalar(
                    "select count(*) from vwsiheader where tanggalfaktur = curdate() and kodesi like concat('SI', date_format(curdate(), '%y%m'), 'IN%')"))));
                // The invoice just paid shows one BRG0000003 at 6000.
                Assert.That(rows.Single(r => r["kodesi"].ToString() == kodesi)["total"], Is.EqualTo(6000m));
                k.SimpleButton7.PerformClick();
                Pump();
                var items = Opened<FCETAKPENJUALANPERITEM>();
                items.SimpleButton1.PerformClick();
                var item = Enumerable.Range(0, items.GridView1.RowCount).Select(i => items.GridView1.GetDataRow(i)).Single(r => r["kodebarang"].ToString() == "BRG0000003");
                // The per-item quantity is compared with the sum over all of today's invoice
                // lines, because earlier sales of the same item today also appear in the report.
                Assert.That(Convert.ToDecimal(item["qty"]), Is.EqualTo(Convert.ToDecimal(Scalar(
                    "select sum(d.qty) from trsidetail d join trsiheader h on h.kodesi = d.kodesi where d.kodebarang = 'BRG0000003' and date(h.tanggalfaktur) = curdate()"))));
                // Both reports are closed before the till, so no window outlives the test.
                sales.Close();
                items.Close();
            });
        }

        [Test]
        public void WithTheStockCheckOnAQuantityBeyondStockIsRefused()
        {
            // The switch is stored, so finally turns it off again even when an assertion fails.
            StockCheck(true);
            try
            {
                AtTheTill(k =>
                {
                    // Quantity 1000 is set before the scan, so the scan asks for more than the
                    // item has in stock.
                    k.txtqty.Text = "1000";
                    Scan(k, "8990000000031");
                    Assert.That(Messages.Last(), Does.Contain("Stock Tidak Mencukupi"));
                    // The refused scan leaves the cart without any line.
                    Assert.That(k.GridView1.RowCount, Is.EqualTo(0));
                });
            }
            finally
            {
                StockCheck(false);
            }
        }
    }
}
