/*
 * Tests vouchers through the list form the main form's ribbon opens. Test rows are marked by a
 * keterangan starting with MST-, and every such row is deleted first so runs do not see each
 * other's vouchers. A used voucher (status 'N') is inserted as the one that must survive deletion.
 * A new voucher is then issued, edited through a dialog and deleted, and the database and grid are
 * compared after each step. Focus selects a grid row by voucher code for the edit and delete
 * buttons.
 */
using System;
using System.Linq;
using NUnit.Framework;
using static TALDEDOR.AppHarness;

namespace TALDEDOR.Tests
{
    // Vouchers: issued, edited and deleted from the list the ribbon opens.
    [TestFixture, Apartment(System.Threading.ApartmentState.STA)]
    public class VoucherTests
    {
        [Test]
        public void AVoucherIsIssuedEditedAndDeletedWhileAUsedOneIsKept()
        {
            Query("delete from msvoucher where keterangan like 'MST-%'");
            Query("insert into msvoucher (kodevoucher, tanggal, exp, nominal, keterangan, status) values ('VCMSTUSED', curdate(), curdate(), 10000, 'MST-USED', 'N')");
            Login("ADMIN", "admin");
            Click(MainForm().BRVOUCHER);
            var list = Opened<FLISTVOUCHER>();

            Click(list.brtambah);
            var edit = Opened<FEDITVOUCHER>();
            // The editor fills in the new code itself; it is read before saving to find the row.
            string kode = edit.TextBox1.Text;
            edit.TextBox2.Text = "50000";
            edit.TextBox3.Text = "MST-BARU";
            edit.Button1.PerformClick();
            Pump();
            // A newly issued voucher is stored with status "Y".
            Assert.That(Query("select nominal, status from msvoucher where kodevoucher = @p0", kode).Rows[0].ItemArray,
                        Is.EqualTo(new object[] { 50000m, "Y" }));

            // The dialog handler is registered before bredit is clicked, since the click opens the
            // dialog that sets 75000 and saves.
            WhenDialog<FEDITVOUCHER>(f => { f.TextBox2.Text = "75000"; f.Button1.PerformClick(); });
            Focus(list, kode);
            Click(list.bredit);
            Assert.That(Convert.ToDecimal(Scalar("select nominal from msvoucher where kodevoucher = @p0", kode)), Is.EqualTo(75000m));

            Focus(list, "VCMSTUSED");
            Click(list.brhapus);
            // Deleting the used voucher is refused with a message.
            Assert.That(Messages.Last(), Does.Contain("VOUCHER SUDAH PERNAH DIPAKAI!"));
            Focus(list, kode);
            Click(list.brhapus);
            // After the deletion only the used voucher remains among the MST- rows.
            Assert.That(Query("select kodevoucher from msvoucher where keterangan like 'MST-%'").Rows.Cast<System.Data.DataRow>()
                        .Select(r => r[0]), Is.EqualTo(new[] { "VCMSTUSED" }));
            // The grid shows the undeleted vouchers dated in the current month, so its row count
            // must equal that count.
            Assert.That(list.GridView1.RowCount, Is.EqualTo(Convert.ToInt32(Scalar(
                "select count(*) from msvoucher where month(tanggal) = month(curdate()) and year(tanggal) = year(curdate()) and dlt = '0'"))));
        }

        private static void Focus(FLISTVOUCHER list, string kode)
        {
            var v = list.GridView1;
            // First throws if no grid row has the code, which fails the test at that step.
            v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(i => Convert.ToString(v.GetRowCellValue(i, "kodevoucher")) == kode);
        }
    }
}
