/*
 * Tests for two setup forms that are created directly, not through a menu. Each test logs in,
 * shows a new form, changes its controls, saves with Button1 and runs Pump; it then checks the
 * stored row and shows a second instance to confirm the saved values load back. The shared row is
 * reset in finally, so a failed assertion still leaves the table usable for later runs.
 */
using System.Linq;
using NUnit.Framework;
using static TALDEDOR.AppHarness;

namespace TALDEDOR.Tests
{
    // FPasskey and FSETUPWA (C#): no place in the program opens them, so they are shown as new forms.
    [TestFixture, Apartment(System.Threading.ApartmentState.STA)]
    public class SetupTests
    {
        [Test]
        public void ThePasskeyIsStoredAndShownAgain()
        {
            Login("ADMIN", "admin");
            object kunci = Scalar("select passkey from mspasskey");
            var f = new FPasskey();
            f.Show();
            Pump();
            f.TextBox1.Text = "kunci-uji";
            f.Button1.PerformClick();
            Pump();
            try
            {
                // group_concat over every row equal to the single value means mspasskey holds just
                // that one passkey.
                Assert.That(Scalar("select group_concat(passkey) from mspasskey"), Is.EqualTo("kunci-uji"));
                // Saving hides the form.
                Assert.That(f.Visible, Is.False);
                var again = new FPasskey();
                again.Show();
                Pump();
                Assert.That(again.TextBox1.Text, Is.EqualTo("kunci-uji"));
                again.Close();
            }
            finally
            {
                // The passkey read before the change is written back.
                Query("update mspasskey set passkey = @p0", kunci);
            }
        }

        [Test]
        public void WhatsAppSettingsAreSavedAndReadBackWithEveryFlag()
        {
            Login("ADMIN", "admin");
            var f = new FSETUPWA();
            f.Show();
            Pump();
            f.chauto.Checked = true;
            f.chnama.Checked = false;
            f.chalamat.Checked = true;
            f.TextBox1.Text = "Halo";
            f.TextBox2.Text = "Salam";
            f.Button1.PerformClick();
            Pump();
            try
            {
                Assert.That(Messages.Last(), Does.Contain("Ubah Setup Wa"));
                // The flags join as 1, 0, 1, so the row reads "101 Halo Salam": auto on, nama off,
                // alamat on.
                Assert.That(Scalar("select concat(auto, nama, alamat, ' ', header, ' ', footer) from msautowa where ID = 1"), Is.EqualTo("101 Halo Salam"));
                var again = new FSETUPWA();
                again.Show();
                Pump();
                // All three flags and the header are compared in one assertion as four booleans.
                Assert.That(new[] { again.chauto.Checked, again.chnama.Checked, again.chalamat.Checked, again.TextBox1.Text == "Halo" },
                            Is.EqualTo(new[] { true, false, true, true }));
                again.Close();
            }
            finally
            {
                // The row is reset to all flags '0' and empty texts, not to the values read
                // before.
                Query("update msautowa set auto = '0', nama = '0', alamat = '0', header = '', footer = '' where ID = 1");
            }
        }
    }
}
