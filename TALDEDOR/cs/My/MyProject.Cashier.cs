// Default instances of the cashier and stock forms the C# code names (the C# ones here, the VB ones of TALDEDOR.exe).
namespace TALDEDOR.My
{
    internal static partial class MyProject
    {
        internal static partial class Forms
        {
            /// <summary>
            /// Each C# form here comes from Get, which keeps one instance per field and builds a
            /// new one once the old one is disposed, so a closed form reopens with fresh state.
            /// </summary>
            private static FKASIR2 m_FKASIR2; public static FKASIR2 FKASIR2 => Get(ref m_FKASIR2);
            private static FLISTBARANGKASIR m_FLISTBARANGKASIR; public static FLISTBARANGKASIR FLISTBARANGKASIR => Get(ref m_FLISTBARANGKASIR);
            private static FHITUNGFISIK m_FHITUNGFISIK; public static FHITUNGFISIK FHITUNGFISIK => Get(ref m_FHITUNGFISIK);
            private static FCETAKLAPORANPENJUALAN m_FCETAKLAPORANPENJUALAN; public static FCETAKLAPORANPENJUALAN FCETAKLAPORANPENJUALAN => Get(ref m_FCETAKLAPORANPENJUALAN);
            private static FCETAKPENJUALANPERITEM m_FCETAKPENJUALANPERITEM; public static FCETAKPENJUALANPERITEM FCETAKPENJUALANPERITEM => Get(ref m_FCETAKPENJUALANPERITEM);
            /// <summary>
            /// These three are VB forms found by reflection through Vb on every read; being
            /// dynamic, their members are bound only at run time.
            /// </summary>
            public static dynamic FLISTPENDING => Vb("FLISTPENDING");
            public static dynamic FLISTHITUNGFISIK => Vb("FLISTHITUNGFISIK");
            public static dynamic FCETAKBUKTIHITUNGFISIK => Vb("FCETAKBUKTIHITUNGFISIK");
        }
    }
}
