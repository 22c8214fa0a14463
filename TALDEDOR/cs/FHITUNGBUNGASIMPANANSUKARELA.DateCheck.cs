/*
 * Checks the date through TransaksiHelper.CekTanggal when the date box is left.
 */
using System;

namespace TALDEDOR
{
    public partial class FHITUNGBUNGASIMPANANSUKARELA
    {
        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            TransaksiHelper.CekTanggal(DateTimePicker1);
        }
    }
}
