// The program's images (My.Resources.Resources for C# and VB alike). The images are blank placeholders.
using System.Drawing;

namespace TALDEDOR.My.Resources
{
    /// <summary>
    /// Each property builds a new object on every read, so every caller gets its own 16 x 16 bitmap
    /// or SvgImage rather than a shared one.
    /// </summary>
    internal static class Resources
    {
        private static Bitmap Blank() => new Bitmap(16, 16);

        internal static Bitmap Custom_Icon_Design_Mono_General_1_Save => Blank();
        /// <summary>
        /// The two SVG properties return a newly constructed SvgImage, unlike the bitmaps next to
        /// them.
        /// </summary>
        internal static DevExpress.Utils.Svg.SvgImage clearheaderandfooter => new DevExpress.Utils.Svg.SvgImage();
        internal static Bitmap diagnosis => Blank();
        internal static DevExpress.Utils.Svg.SvgImage encrypt => new DevExpress.Utils.Svg.SvgImage();
        internal static Bitmap icons8_Add_50 => Blank();
        internal static Bitmap icons8_Close_Window_50 => Blank();
        internal static Bitmap icons8_Delete_Filled_50 => Blank();
        internal static Bitmap icons8_Edit_50 => Blank();
        internal static Bitmap icons8_Google_Sheets_50 => Blank();
        internal static Bitmap search_engine_icon_icon_icons_com_55728 => Blank();
    }
}
