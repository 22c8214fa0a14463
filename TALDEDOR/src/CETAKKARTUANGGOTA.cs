/*
 * Defines a DevExpress report that prints one small custom-sized landscape card: two bold text
 * labels and a Code 128 barcode, each filled from a report parameter rather than from a data
 * source. The constructor runs InitializeComponent, which creates the bands, controls and four
 * parameters, binds the tma, namaanggota and kodeanggota parameters to the controls' Text, and
 * sets the page size and margins. A caller sets parameter values after construction and before the
 * document is created. Each control and parameter sits in a private field reached through a
 * property of the same name.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using DevExpress.XtraReports.UI;
using DevExpress.XtraPrinting;
using DevExpress.XtraPrinting.BarCode;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DevExpress.XtraReports.Parameters;

namespace TALDEDOR
{
    /// <summary>
    /// Marks the class as designer-managed, so the layout in InitializeComponent is normally edited
    /// through the report designer.
    /// </summary>
    [DesignerGenerated()]
    public class CETAKKARTUANGGOTA : DevExpress.XtraReports.UI.XtraReport
    {
        /// <summary>
        /// Component container released in Dispose; it is only disposed when it is non-null.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Backing fields for the properties at the end of the class; InitializeComponent assigns
        /// them through those properties.
        /// </summary>
        [AccessedThroughProperty("Detail")]
        private DevExpress.XtraReports.UI.DetailBand _Detail;
        [AccessedThroughProperty("TopMargin")]
        private DevExpress.XtraReports.UI.TopMarginBand _TopMargin;
        [AccessedThroughProperty("BottomMargin")]
        private DevExpress.XtraReports.UI.BottomMarginBand _BottomMargin;
        [AccessedThroughProperty("kodeanggota")]
        private DevExpress.XtraReports.Parameters.Parameter _kodeanggota;
        [AccessedThroughProperty("XrLabel3")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel3;
        [AccessedThroughProperty("unitkerja")]
        private DevExpress.XtraReports.Parameters.Parameter _unitkerja;
        [AccessedThroughProperty("XrLabel1")]
        private DevExpress.XtraReports.UI.XRLabel _XrLabel1;
        [AccessedThroughProperty("namaanggota")]
        private DevExpress.XtraReports.Parameters.Parameter _namaanggota;
        [AccessedThroughProperty("XrBarCode1")]
        private DevExpress.XtraReports.UI.XRBarCode _XrBarCode1;
        [AccessedThroughProperty("tma")]
        private DevExpress.XtraReports.Parameters.Parameter _tma;

        /// <summary>
        /// All layout and bindings are built here, so parameter values set before this call would
        /// be overwritten by the new Parameter objects.
        /// </summary>
        public CETAKKARTUANGGOTA()
        {
            InitializeComponent();
        }

        // XtraReport overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // Only the managed dispose path touches components, and the null check covers a report
            // whose container was never created.
            if (disposing && components is object)
            {
                components.Dispose();
            }
            // The base report always gets its own cleanup, whether or not components existed.
            base.Dispose(disposing);
        }

        // Required by the DevExpress report design.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var barCodeGenerator = new Code128Generator();
            Detail = new DevExpress.XtraReports.UI.DetailBand();
            XrLabel3 = new DevExpress.XtraReports.UI.XRLabel();
            unitkerja = new DevExpress.XtraReports.Parameters.Parameter();
            XrLabel1 = new DevExpress.XtraReports.UI.XRLabel();
            namaanggota = new DevExpress.XtraReports.Parameters.Parameter();
            XrBarCode1 = new DevExpress.XtraReports.UI.XRBarCode();
            kodeanggota = new DevExpress.XtraReports.Parameters.Parameter();
            TopMargin = new DevExpress.XtraReports.UI.TopMarginBand();
            BottomMargin = new DevExpress.XtraReports.UI.BottomMarginBand();
            tma = new DevExpress.XtraReports.Parameters.Parameter();
            ((System.ComponentModel.ISupportInitialize)this).BeginInit();
            Detail.Controls.AddRange(new DevExpress.XtraReports.UI.XRControl[] { XrLabel3, XrLabel1, XrBarCode1 });
            Detail.HeightF = 214.5833f;
            Detail.Name = "Detail";
            Detail.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100f);
            Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            XrLabel3.BackColor = Color.White;
            XrLabel3.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding(tma, "Text", "") });
            XrLabel3.Font = new DevExpress.Drawing.DXFont("Times New Roman", 12f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel3.ForeColor = Color.Black;
            XrLabel3.LocationFloat = new DevExpress.Utils.PointFloat(9.999996f, 104.0278f);
            XrLabel3.Name = "XrLabel3";
            XrLabel3.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel3.SizeF = new System.Drawing.SizeF(318f, 23.69444f);
            XrLabel3.StylePriority.UseBackColor = false;
            XrLabel3.StylePriority.UseFont = false;
            XrLabel3.StylePriority.UseForeColor = false;
            unitkerja.Description = "unitkerja";
            unitkerja.Name = "unitkerja";
            XrLabel1.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding(namaanggota, "Text", "") });
            XrLabel1.Font = new DevExpress.Drawing.DXFont("Times New Roman", 12f, DevExpress.Drawing.DXFontStyle.Bold);
            XrLabel1.LocationFloat = new DevExpress.Utils.PointFloat(9.999996f, 84.49999f);
            XrLabel1.Name = "XrLabel1";
            XrLabel1.Padding = new DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100f);
            XrLabel1.SizeF = new System.Drawing.SizeF(318f, 19.52778f);
            XrLabel1.StylePriority.UseFont = false;
            XrLabel1.Text = "XrLabel1";
            namaanggota.Description = "namaanggota";
            namaanggota.Name = "namaanggota";
            XrBarCode1.AutoModule = true;
            XrBarCode1.DataBindings.AddRange(new DevExpress.XtraReports.UI.XRBinding[] { new DevExpress.XtraReports.UI.XRBinding(kodeanggota, "Text", "") });
            XrBarCode1.LocationFloat = new DevExpress.Utils.PointFloat(0f, 162.5278f);
            XrBarCode1.Name = "XrBarCode1";
            XrBarCode1.Padding = new DevExpress.XtraPrinting.PaddingInfo(10, 10, 0, 0, 100f);
            XrBarCode1.SizeF = new System.Drawing.SizeF(135.4167f, 42.05556f);
            XrBarCode1.Symbology = barCodeGenerator;
            kodeanggota.Description = "kodeanggota";
            kodeanggota.Name = "kodeanggota";
            TopMargin.HeightF = 0f;
            TopMargin.Name = "TopMargin";
            TopMargin.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100f);
            TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            BottomMargin.HeightF = 1f;
            BottomMargin.Name = "BottomMargin";
            BottomMargin.Padding = new DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100f);
            BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft;
            tma.Description = "tma";
            tma.Name = "tma";
            Bands.AddRange(new DevExpress.XtraReports.UI.Band[] { Detail, TopMargin, BottomMargin });
            Landscape = true;
            Margins = new DevExpress.Drawing.DXMargins(8f, 2f, 0f, 1f);
            PageHeight = 230;
            PageWidth = 340;
            PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Custom;
            Parameters.AddRange(new DevExpress.XtraReports.Parameters.Parameter[] { kodeanggota, namaanggota, unitkerja, tma });
            ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic;
            Version = "15.2";
            ((System.ComponentModel.ISupportInitialize)this).EndInit();
        }

        /// <summary>
        /// Band holding both labels and the barcode; at 214.58 tall it fits the barcode, whose
        /// bottom edge is at 162.53 + 42.06 = 204.58.
        /// </summary>
        internal virtual DevExpress.XtraReports.UI.DetailBand Detail
        {
            get
            {
                return _Detail;
            }

            // The synchronized setter locks on the report instance; the getter takes no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Detail = value;
            }
        }

        internal virtual DevExpress.XtraReports.UI.TopMarginBand TopMargin
        {
            get
            {
                return _TopMargin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TopMargin = value;
            }
        }

        internal virtual DevExpress.XtraReports.UI.BottomMarginBand BottomMargin
        {
            get
            {
                return _BottomMargin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _BottomMargin = value;
            }
        }

        /// <summary>
        /// Its value is drawn as a Code 128 barcode, and with AutoModule the bar width is scaled to
        /// fit the 135.42-wide control.
        /// </summary>
        internal virtual DevExpress.XtraReports.Parameters.Parameter kodeanggota
        {
            get
            {
                return _kodeanggota;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _kodeanggota = value;
            }
        }

        /// <summary>
        /// Shows tma on a white background; it starts at y 104.03, directly under XrLabel1 (84.5 +
        /// 19.53).
        /// </summary>
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel3
        {
            get
            {
                return _XrLabel3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _XrLabel3 = value;
            }
        }

        /// <summary>
        /// Registered in the report's Parameters collection alongside the other three.
        /// </summary>
        internal virtual DevExpress.XtraReports.Parameters.Parameter unitkerja
        {
            get
            {
                return _unitkerja;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _unitkerja = value;
            }
        }

        /// <summary>
        /// Shows namaanggota; its design-time text "XrLabel1" is replaced by the binding when the
        /// report is rendered.
        /// </summary>
        internal virtual DevExpress.XtraReports.UI.XRLabel XrLabel1
        {
            get
            {
                return _XrLabel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _XrLabel1 = value;
            }
        }

        /// <summary>
        /// Supplies the text of XrLabel1, the upper of the two labels.
        /// </summary>
        internal virtual DevExpress.XtraReports.Parameters.Parameter namaanggota
        {
            get
            {
                return _namaanggota;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _namaanggota = value;
            }
        }

        /// <summary>
        /// Placed at x 0 with 10 units of left and right padding, so its bars start inside the
        /// 8-unit left margin offset.
        /// </summary>
        internal virtual DevExpress.XtraReports.UI.XRBarCode XrBarCode1
        {
            get
            {
                return _XrBarCode1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _XrBarCode1 = value;
            }
        }

        /// <summary>
        /// Supplies the text of XrLabel3, the lower label.
        /// </summary>
        internal virtual DevExpress.XtraReports.Parameters.Parameter tma
        {
            get
            {
                return _tma;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _tma = value;
            }
        }
    }
}
