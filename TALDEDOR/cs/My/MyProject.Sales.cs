// Default instances of the sales forms (the shim's sales part): the new C# forms, the existing C# sales forms that
// the sales code names, and the VB sales forms that C# code names.
namespace TALDEDOR.My
{
    internal static partial class MyProject
    {
        internal static partial class Forms
        {
            /// <summary>
            /// Every typed form below follows one pattern: a private static field holds the default
            /// instance and Get refills it when it is null or disposed, so anything typed into a
            /// form lasts only while that instance stays undisposed.
            /// </summary>
            private static FLISTBARANGRETURJUAL m_FLISTBARANGRETURJUAL; public static FLISTBARANGRETURJUAL FLISTBARANGRETURJUAL => Get(ref m_FLISTBARANGRETURJUAL);
            private static FLISTPIUTANG m_FLISTPIUTANG; public static FLISTPIUTANG FLISTPIUTANG => Get(ref m_FLISTPIUTANG);
            private static FCETAKRETURPENJUALAN m_FCETAKRETURPENJUALAN; public static FCETAKRETURPENJUALAN FCETAKRETURPENJUALAN => Get(ref m_FCETAKRETURPENJUALAN);
            private static FCETAKPEMBAYARAN m_FCETAKPEMBAYARAN; public static FCETAKPEMBAYARAN FCETAKPEMBAYARAN => Get(ref m_FCETAKPEMBAYARAN);
            private static FCETAKRTP m_FCETAKRTP; public static FCETAKRTP FCETAKRTP => Get(ref m_FCETAKRTP);
            /// <summary>
            /// RTP is the new collection plan form; after a save it calls data_record on the
            /// LISTRTP instance below, and both come from the same cache.
            /// </summary>
            private static RTP m_RTP; public static RTP RTP => Get(ref m_RTP);
            private static FEDITORDERPENJUALAN m_FEDITORDERPENJUALAN; public static FEDITORDERPENJUALAN FEDITORDERPENJUALAN => Get(ref m_FEDITORDERPENJUALAN);
            private static FEDITPENJUALAN m_FEDITPENJUALAN; public static FEDITPENJUALAN FEDITPENJUALAN => Get(ref m_FEDITPENJUALAN);
            private static FEDITRETURPENJUALAN m_FEDITRETURPENJUALAN; public static FEDITRETURPENJUALAN FEDITRETURPENJUALAN => Get(ref m_FEDITRETURPENJUALAN);
            private static FEDITPEMBAYARANPIUTANG m_FEDITPEMBAYARANPIUTANG; public static FEDITPEMBAYARANPIUTANG FEDITPEMBAYARANPIUTANG => Get(ref m_FEDITPEMBAYARANPIUTANG);
            private static LISTRTP m_LISTRTP; public static LISTRTP LISTRTP => Get(ref m_LISTRTP);
            /// <summary>
            /// These VB forms are looked up by name in TALDEDOR.exe's My.MyProject.Forms on each
            /// read, so a name with no matching property there fails only at run time, not when
            /// compiling.
            /// </summary>
            public static dynamic FLISTORDERPENJUALAN => Vb("FLISTORDERPENJUALAN");
            public static dynamic FLISTPENJUALAN => Vb("FLISTPENJUALAN");
            public static dynamic FLISTRETURPENJUALAN => Vb("FLISTRETURPENJUALAN");
            public static dynamic FLISTPEMBAYARANPIUTANG => Vb("FLISTPEMBAYARANPIUTANG");
            public static dynamic FEDITBATCHNUMBERJUAL => Vb("FEDITBATCHNUMBERJUAL");
        }
    }
}
