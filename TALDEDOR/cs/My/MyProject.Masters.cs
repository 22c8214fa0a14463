// Default instances of the master-data screens' C# forms.
namespace TALDEDOR.My
{
    internal static partial class MyProject
    {
        internal static partial class Forms
        {
            /// <summary>
            /// Each read returns the cached voucher form, replaced by a new instance after the
            /// previous one has been disposed.
            /// </summary>
            private static FEDITVOUCHER m_FEDITVOUCHER; public static FEDITVOUCHER FEDITVOUCHER => Get(ref m_FEDITVOUCHER);
            private static FLISTVOUCHER m_FLISTVOUCHER; public static FLISTVOUCHER FLISTVOUCHER => Get(ref m_FLISTVOUCHER);
        }
    }
}
