using System;

namespace TALDEDOR
{
    public partial class FHITUNGBUNGASIMPANANSUKARELA
    {
        private void DateTimePicker1_Leave(object sender, EventArgs e)
        {
            KoperasiHelper.CekTanggal(DateTimePicker1);
        }
    }
}
