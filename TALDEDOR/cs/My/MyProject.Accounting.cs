// Default instances of the accounting screens that the C# code names through MyProject.Forms.
namespace TALDEDOR.My
{
    internal static partial class MyProject
    {
        internal static partial class Forms
        {
            private static FCETAKBUKTIKAS m_FCETAKBUKTIKAS; public static FCETAKBUKTIKAS FCETAKBUKTIKAS => Get(ref m_FCETAKBUKTIKAS);
            public static dynamic FLISTJURNAL => Vb("FLISTJURNAL");
        }
    }
}
