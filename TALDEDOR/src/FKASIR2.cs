/*
 * Runs a point-of-sale cashier screen. Its line items live in the DataTable dt, which FKASIR2_Load
 * builds with 19 string columns and which is bound to GridView1. An item is found by barcode
 * through ISIDATA or picked from FLISTBARANGKASIR, and its units, conversion price and account
 * codes come from MySQL through the shared Koneksi command, reader and connection. Pressing Enter
 * in the qty, price or total box runs isitabel, which can check stock and minimum price, then
 * merges the entry into a matching row or appends a new one. Double-clicking a row moves it back
 * into the entry boxes and deletes it, so editing means taking a line out and adding it again. The
 * grand total in TXTNILAITOTAL is read from the Sum summary on TotalHarga after each change, and
 * data_record reloads a pending sale into dt.
 */
using DevExpress.Utils;
using DevExpress.Utils.Svg;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraLayout;
using TALDEDOR.My.Resources;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace TALDEDOR
{
    [DesignerGenerated]
    public partial class FKASIR2 : XtraForm
    {
        /// <summary>
        /// InitializeComponent leaves this null, and Dispose checks for null before disposing it.
        /// </summary>
        private IContainer components;
        private LayoutControl _LayoutControl1;
        /// <summary>
        /// Each control is reached through a synchronized property over a private field. The
        /// setters that carry events first detach the handler from the old control and then attach
        /// it to the new one, so reassigning a control moves its handler instead of doubling it.
        /// </summary>
        internal virtual LayoutControl LayoutControl1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControl1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControl1 = value;
            }
        }

        private LayoutControlGroup _Root;
        internal virtual LayoutControlGroup Root
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Root;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Root = value;
            }
        }

        private Label _lbltelp;
        internal virtual Label lbltelp
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lbltelp;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lbltelp = value;
            }
        }

        private Label _lblalamat;
        internal virtual Label lblalamat
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lblalamat;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblalamat = value;
            }
        }

        private Label _lblnamausaha;
        internal virtual Label lblnamausaha
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lblnamausaha;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblnamausaha = value;
            }
        }

        private LayoutControlItem _LayoutControlItem1;
        internal virtual LayoutControlItem LayoutControlItem1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem1 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem2;
        internal virtual LayoutControlItem LayoutControlItem2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem2 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem3;
        internal virtual LayoutControlItem LayoutControlItem3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem3 = value;
            }
        }

        private GridControl _GridControl1;
        internal virtual GridControl GridControl1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _GridControl1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Double-clicking the line-item grid is the edit gesture: GridControl1_DoubleClick
                // copies the focused row into the entry boxes and deletes it from dt.
                EventHandler eventHandler = GridControl1_DoubleClick;
                GridControl gridControl = _GridControl1;
                if (gridControl != null)
                {
                    gridControl.DoubleClick -= eventHandler;
                }

                _GridControl1 = value;
                gridControl = _GridControl1;
                if (gridControl != null)
                {
                    gridControl.DoubleClick += eventHandler;
                }
            }
        }

        private GridView _GridView1;
        internal virtual GridView GridView1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _GridView1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridView1 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem6;
        internal virtual LayoutControlItem LayoutControlItem6
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem6;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem6 = value;
            }
        }

        private SimpleButton _SimpleButton5;
        internal virtual SimpleButton SimpleButton5
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _SimpleButton5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The pending-list button opens FLISTPENDING without blocking this form.
                EventHandler eventHandler = SimpleButton5_Click;
                SimpleButton simpleButton = _SimpleButton5;
                if (simpleButton != null)
                {
                    simpleButton.Click -= eventHandler;
                }

                _SimpleButton5 = value;
                simpleButton = _SimpleButton5;
                if (simpleButton != null)
                {
                    simpleButton.Click += eventHandler;
                }
            }
        }

        private SimpleButton _SimpleButton4;
        internal virtual SimpleButton SimpleButton4
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _SimpleButton4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The pending button shows FSIMPANPENDING modally and disposes it when the dialog
                // closes.
                EventHandler eventHandler = SimpleButton4_Click;
                SimpleButton simpleButton = _SimpleButton4;
                if (simpleButton != null)
                {
                    simpleButton.Click -= eventHandler;
                }

                _SimpleButton4 = value;
                simpleButton = _SimpleButton4;
                if (simpleButton != null)
                {
                    simpleButton.Click += eventHandler;
                }
            }
        }

        private SimpleButton _SimpleButton3;
        internal virtual SimpleButton SimpleButton3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _SimpleButton3;
            }
            // This setter attaches no Click handler; the constructor adds SimpleButton3_Click once
            // after InitializeComponent, so reassigning this property would leave that handler on
            // the old button.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SimpleButton3 = value;
            }
        }

        private SimpleButton _SimpleButton2;
        internal virtual SimpleButton SimpleButton2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _SimpleButton2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The search button opens the item list with a filter built from the barcode box.
                EventHandler eventHandler = SimpleButton2_Click;
                SimpleButton simpleButton = _SimpleButton2;
                if (simpleButton != null)
                {
                    simpleButton.Click -= eventHandler;
                }

                _SimpleButton2 = value;
                simpleButton = _SimpleButton2;
                if (simpleButton != null)
                {
                    simpleButton.Click += eventHandler;
                }
            }
        }

        private SimpleButton _SimpleButton1;
        internal virtual SimpleButton SimpleButton1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _SimpleButton1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The pay button opens FPENGEMBALIAN and zeroes its TXTBIAYA box.
                EventHandler eventHandler = SimpleButton1_Click;
                SimpleButton simpleButton = _SimpleButton1;
                if (simpleButton != null)
                {
                    simpleButton.Click -= eventHandler;
                }

                _SimpleButton1 = value;
                simpleButton = _SimpleButton1;
                if (simpleButton != null)
                {
                    simpleButton.Click += eventHandler;
                }
            }
        }

        private TextEdit _txtkodebarang;
        internal virtual TextEdit txtkodebarang
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtkodebarang;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The barcode box's KeyPress goes to txtnmbarang_KeyPress, a handler not named
                // after this control; search for that name when tracing barcode entry.
                KeyPressEventHandler keyPressEventHandler = txtnmbarang_KeyPress;
                TextEdit textEdit = _txtkodebarang;
                if (textEdit != null)
                {
                    textEdit.KeyPress -= keyPressEventHandler;
                }

                _txtkodebarang = value;
                textEdit = _txtkodebarang;
                if (textEdit != null)
                {
                    textEdit.KeyPress += keyPressEventHandler;
                }
            }
        }

        private LayoutControlItem _LayoutControlItem7;
        internal virtual LayoutControlItem LayoutControlItem7
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem7 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem8;
        internal virtual LayoutControlItem LayoutControlItem8
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem8 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem10;
        internal virtual LayoutControlItem LayoutControlItem10
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem10 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem11;
        internal virtual LayoutControlItem LayoutControlItem11
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem11 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem12;
        internal virtual LayoutControlItem LayoutControlItem12
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem12 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem9;
        internal virtual LayoutControlItem LayoutControlItem9
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem9 = value;
            }
        }

        private Panel _Panel1;
        internal virtual Panel Panel1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Panel1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        private TextEdit _TXTNILAITOTAL;
        internal virtual TextEdit TXTNILAITOTAL
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _TXTNILAITOTAL;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // data_record, isitabel and the double-click handler all write this box, so each
                // write that changes its text also runs TXTNILAITOTAL_EditValueChanged.
                EventHandler eventHandler = TXTNILAITOTAL_EditValueChanged;
                TextEdit textEdit = _TXTNILAITOTAL;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                }

                _TXTNILAITOTAL = value;
                textEdit = _TXTNILAITOTAL;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                }
            }
        }

        private LayoutControlItem _LayoutControlItem4;
        internal virtual LayoutControlItem LayoutControlItem4
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem4 = value;
            }
        }

        private EmptySpaceItem _EmptySpaceItem1;
        internal virtual EmptySpaceItem EmptySpaceItem1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _EmptySpaceItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _EmptySpaceItem1 = value;
            }
        }

        private EmptySpaceItem _EmptySpaceItem2;
        internal virtual EmptySpaceItem EmptySpaceItem2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _EmptySpaceItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _EmptySpaceItem2 = value;
            }
        }

        private LookUpEdit _lookupkonsultasi;
        internal virtual LookUpEdit lookupkonsultasi
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lookupkonsultasi;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Choosing a registration copies that row's namapasien into TXTNAMAPASIEN.
                EventHandler eventHandler = lookupkonsultasi_EditValueChanged;
                LookUpEdit lookUpEdit = _lookupkonsultasi;
                if (lookUpEdit != null)
                {
                    lookUpEdit.EditValueChanged -= eventHandler;
                }

                _lookupkonsultasi = value;
                lookUpEdit = _lookupkonsultasi;
                if (lookUpEdit != null)
                {
                    lookUpEdit.EditValueChanged += eventHandler;
                }
            }
        }

        private LayoutControlItem _LayoutControlItem13;
        internal virtual LayoutControlItem LayoutControlItem13
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem13;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem13 = value;
            }
        }

        private TextEdit _txtdiskon2;
        internal virtual TextEdit txtdiskon2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtdiskon2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each discount box's change handler turns an empty text into 0 before calling
                // hitungtotal, so a cleared box holds 0 rather than an empty string when isitabel
                // converts it.
                EventHandler eventHandler = txtdiskon2_EditValueChanged;
                TextEdit textEdit = _txtdiskon2;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                }

                _txtdiskon2 = value;
                textEdit = _txtdiskon2;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                }
            }
        }

        private TextEdit _txtdiskon1;
        internal virtual TextEdit txtdiskon1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtdiskon1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same empty-to-0 rule as the other discount boxes.
                EventHandler eventHandler = txtdiskon1_EditValueChanged;
                TextEdit textEdit = _txtdiskon1;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                }

                _txtdiskon1 = value;
                textEdit = _txtdiskon1;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                }
            }
        }

        private ComboBoxEdit _cbosatuan;
        internal virtual ComboBoxEdit cbosatuan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _cbosatuan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Choosing a unit runs isikonversi, which reloads the conversion factor and the
                // unit price for Koneksi.kodebarang in that unit.
                EventHandler eventHandler = ComboBoxEdit1_SelectedIndexChanged;
                ComboBoxEdit comboBoxEdit = _cbosatuan;
                if (comboBoxEdit != null)
                {
                    comboBoxEdit.SelectedIndexChanged -= eventHandler;
                }

                _cbosatuan = value;
                comboBoxEdit = _cbosatuan;
                if (comboBoxEdit != null)
                {
                    comboBoxEdit.SelectedIndexChanged += eventHandler;
                }
            }
        }

        private TextEdit _txtharga;
        internal virtual TextEdit txtharga
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtharga;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The price box runs TextEdit6_EditValueChanged on change and txtharga_KeyPress on
                // keys; Enter in the price box adds the line.
                EventHandler eventHandler = TextEdit6_EditValueChanged;
                KeyPressEventHandler keyPressEventHandler = txtharga_KeyPress;
                TextEdit textEdit = _txtharga;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                    textEdit.KeyPress -= keyPressEventHandler;
                }

                _txtharga = value;
                textEdit = _txtharga;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                    textEdit.KeyPress += keyPressEventHandler;
                }
            }
        }

        private TextEdit _txtqty;
        internal virtual TextEdit txtqty
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtqty;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The quantity box has three handlers: EditValueChanged regroups digits, KeyPress
                // filters characters and handles Enter, and KeyDown flips the sign on F3.
                EventHandler eventHandler = txtqty_EditValueChanged;
                KeyPressEventHandler keyPressEventHandler = txtqty_KeyPress;
                KeyEventHandler keyEventHandler = txtqty_KeyDown;
                TextEdit textEdit = _txtqty;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                    textEdit.KeyPress -= keyPressEventHandler;
                    textEdit.KeyDown -= keyEventHandler;
                }

                _txtqty = value;
                textEdit = _txtqty;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                    textEdit.KeyPress += keyPressEventHandler;
                    textEdit.KeyDown += keyEventHandler;
                }
            }
        }

        private TextEdit _txtnamabarang;
        internal virtual TextEdit txtnamabarang
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtnamabarang;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Its change handler loads the unit list and accounts only when Koneksi.kodebarang
                // is set; ISIDATA writes the item code into this box to trigger that.
                EventHandler eventHandler = txtnamabarang_EditValueChanged;
                TextEdit textEdit = _txtnamabarang;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                }

                _txtnamabarang = value;
                textEdit = _txtnamabarang;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                }
            }
        }

        private TextEdit _TXTNAMAPASIEN;
        internal virtual TextEdit TXTNAMAPASIEN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _TXTNAMAPASIEN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // TXTNAMAPASIEN has no events of its own; lookupkonsultasi_EditValueChanged fills
                // it.
                _TXTNAMAPASIEN = value;
            }
        }

        private LayoutControlItem _LayoutControlItem5;
        internal virtual LayoutControlItem LayoutControlItem5
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem5 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem14;
        internal virtual LayoutControlItem LayoutControlItem14
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem14;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem14 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem15;
        internal virtual LayoutControlItem LayoutControlItem15
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem15;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem15 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem16;
        internal virtual LayoutControlItem LayoutControlItem16
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem16 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem17;
        internal virtual LayoutControlItem LayoutControlItem17
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem17;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem17 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem18;
        internal virtual LayoutControlItem LayoutControlItem18
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem18;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem18 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem19;
        internal virtual LayoutControlItem LayoutControlItem19
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem19 = value;
            }
        }

        private TextEdit _txttotal;
        internal virtual TextEdit txttotal
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txttotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Enter in the line-total box runs isitabel, the same as Enter in the qty and
                // price boxes.
                EventHandler eventHandler = txttotal_EditValueChanged;
                KeyPressEventHandler keyPressEventHandler = txttotal_KeyPress;
                TextEdit textEdit = _txttotal;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                    textEdit.KeyPress -= keyPressEventHandler;
                }

                _txttotal = value;
                textEdit = _txttotal;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                    textEdit.KeyPress += keyPressEventHandler;
                }
            }
        }

        private TextEdit _txtpotongan;
        internal virtual TextEdit txtpotongan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtpotongan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Changes to the flat deduction run txtpotongan_EditValueChanged.
                EventHandler eventHandler = txtpotongan_EditValueChanged;
                TextEdit textEdit = _txtpotongan;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                }

                _txtpotongan = value;
                textEdit = _txtpotongan;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                }
            }
        }

        private TextEdit _txtdiskon3;
        internal virtual TextEdit txtdiskon3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtdiskon3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtdiskon3_EditValueChanged;
                TextEdit textEdit = _txtdiskon3;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged -= eventHandler;
                }

                _txtdiskon3 = value;
                textEdit = _txtdiskon3;
                if (textEdit != null)
                {
                    textEdit.EditValueChanged += eventHandler;
                }
            }
        }

        private LayoutControlItem _LayoutControlItem20;
        internal virtual LayoutControlItem LayoutControlItem20
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem20;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem20 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem21;
        internal virtual LayoutControlItem LayoutControlItem21
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem21;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem21 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem22;
        internal virtual LayoutControlItem LayoutControlItem22
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem22;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem22 = value;
            }
        }

        private SimpleButton _SimpleButton8;
        internal virtual SimpleButton SimpleButton8
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _SimpleButton8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The exit button asks for confirmation before closing the form.
                EventHandler eventHandler = SimpleButton8_Click;
                SimpleButton simpleButton = _SimpleButton8;
                if (simpleButton != null)
                {
                    simpleButton.Click -= eventHandler;
                }

                _SimpleButton8 = value;
                simpleButton = _SimpleButton8;
                if (simpleButton != null)
                {
                    simpleButton.Click += eventHandler;
                }
            }
        }

        private CheckEdit _CheckEdit1;
        internal virtual CheckEdit CheckEdit1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _CheckEdit1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // CheckEdit1 starts checked, and this setter wires no event to it.
                _CheckEdit1 = value;
            }
        }

        private SimpleButton _SimpleButton7;
        internal virtual SimpleButton SimpleButton7
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _SimpleButton7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Opens the per-item sales report form without blocking this one.
                EventHandler eventHandler = SimpleButton7_Click;
                SimpleButton simpleButton = _SimpleButton7;
                if (simpleButton != null)
                {
                    simpleButton.Click -= eventHandler;
                }

                _SimpleButton7 = value;
                simpleButton = _SimpleButton7;
                if (simpleButton != null)
                {
                    simpleButton.Click += eventHandler;
                }
            }
        }

        private SimpleButton _SimpleButton6;
        internal virtual SimpleButton SimpleButton6
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _SimpleButton6;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Opens the sales report form without blocking this one.
                EventHandler eventHandler = SimpleButton6_Click;
                SimpleButton simpleButton = _SimpleButton6;
                if (simpleButton != null)
                {
                    simpleButton.Click -= eventHandler;
                }

                _SimpleButton6 = value;
                simpleButton = _SimpleButton6;
                if (simpleButton != null)
                {
                    simpleButton.Click += eventHandler;
                }
            }
        }

        private LayoutControlItem _LayoutControlItem23;
        internal virtual LayoutControlItem LayoutControlItem23
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem23;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem23 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem24;
        internal virtual LayoutControlItem LayoutControlItem24
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem24;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem24 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem25;
        internal virtual LayoutControlItem LayoutControlItem25
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem25;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem25 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem26;
        internal virtual LayoutControlItem LayoutControlItem26
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem26;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem26 = value;
            }
        }

        private EmptySpaceItem _EmptySpaceItem3;
        internal virtual EmptySpaceItem EmptySpaceItem3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _EmptySpaceItem3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _EmptySpaceItem3 = value;
            }
        }

        private GridColumn _ColKodeBarang;
        internal virtual GridColumn ColKodeBarang
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColKodeBarang;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColKodeBarang = value;
            }
        }

        private GridColumn _ColNamaBarang;
        internal virtual GridColumn ColNamaBarang
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColNamaBarang;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColNamaBarang = value;
            }
        }

        private GridColumn _ColQty;
        internal virtual GridColumn ColQty
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColQty;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColQty = value;
            }
        }

        private GridColumn _ColSatuan;
        internal virtual GridColumn ColSatuan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColSatuan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColSatuan = value;
            }
        }

        private GridColumn _ColHargaSatuan;
        internal virtual GridColumn ColHargaSatuan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColHargaSatuan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColHargaSatuan = value;
            }
        }

        private GridColumn _ColDisc1;
        internal virtual GridColumn ColDisc1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColDisc1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColDisc1 = value;
            }
        }

        private GridColumn _ColDisc2;
        internal virtual GridColumn ColDisc2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColDisc2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColDisc2 = value;
            }
        }

        private GridColumn _ColDisc3;
        internal virtual GridColumn ColDisc3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColDisc3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColDisc3 = value;
            }
        }

        private GridColumn _ColPotongan;
        internal virtual GridColumn ColPotongan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColPotongan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColPotongan = value;
            }
        }

        /// <summary>
        /// FKASIR2_Load attaches the Sum summary to the TotalHarga field; isitabel and the
        /// double-click handler read Summary[0] of this column for TXTNILAITOTAL.
        /// </summary>
        private GridColumn _ColTotalHarga;
        internal virtual GridColumn ColTotalHarga
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColTotalHarga;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColTotalHarga = value;
            }
        }

        /// <summary>
        /// InitializeComponent does not set Visible on this column or on the columns after it, so
        /// they stay hidden while carrying ppn, the tax amount, account codes and conversion values
        /// with each row.
        /// </summary>
        private GridColumn _ColPPN;
        internal virtual GridColumn ColPPN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColPPN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColPPN = value;
            }
        }

        private GridColumn _ColPajakDetail;
        internal virtual GridColumn ColPajakDetail
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColPajakDetail;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColPajakDetail = value;
            }
        }

        private GridColumn _ColKAPenjualan;
        internal virtual GridColumn ColKAPenjualan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColKAPenjualan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColKAPenjualan = value;
            }
        }

        private GridColumn _ColKAHPP;
        internal virtual GridColumn ColKAHPP
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColKAHPP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColKAHPP = value;
            }
        }

        private GridColumn _ColKAPersediaan;
        internal virtual GridColumn ColKAPersediaan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColKAPersediaan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColKAPersediaan = value;
            }
        }

        private GridColumn _ColKonversi;
        internal virtual GridColumn ColKonversi
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColKonversi;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColKonversi = value;
            }
        }

        private GridColumn _ColHBKonversi;
        internal virtual GridColumn ColHBKonversi
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColHBKonversi;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColHBKonversi = value;
            }
        }

        private GridColumn _ColKAPotongan;
        internal virtual GridColumn ColKAPotongan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColKAPotongan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColKAPotongan = value;
            }
        }

        private Label _lblnamabarang;
        internal virtual Label lblnamabarang
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lblnamabarang;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblnamabarang = value;
            }
        }

        private LayoutControlItem _LayoutControlItem27;
        internal virtual LayoutControlItem LayoutControlItem27
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem27;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem27 = value;
            }
        }

        /// <summary>
        /// Shows the No field, which data_record, isitabel and hitunggrid fill with 1-based
        /// positions.
        /// </summary>
        private GridColumn _colNo;
        internal virtual GridColumn colNo
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _colNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _colNo = value;
            }
        }

        private GridControl _GridControl2;
        internal virtual GridControl GridControl2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _GridControl2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The second grid has the columns KodeBarang, NamaBarang, TanggalProduksi,
                // TanggalExpired, Qty and Satuan; FKASIR2_Load hides its layout item
                // LayoutControlItem28, so it takes no space on screen.
                _GridControl2 = value;
            }
        }

        private GridView _GridView2;
        internal virtual GridView GridView2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _GridView2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GridView2 = value;
            }
        }

        private LayoutControlItem _LayoutControlItem28;
        internal virtual LayoutControlItem LayoutControlItem28
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _LayoutControlItem28;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LayoutControlItem28 = value;
            }
        }

        private GridColumn _ColKodeBarangBN;
        internal virtual GridColumn ColKodeBarangBN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColKodeBarangBN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColKodeBarangBN = value;
            }
        }

        private GridColumn _ColNamaBarangBN;
        internal virtual GridColumn ColNamaBarangBN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColNamaBarangBN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColNamaBarangBN = value;
            }
        }

        private GridColumn _ColTanggalProduksiBN;
        internal virtual GridColumn ColTanggalProduksiBN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColTanggalProduksiBN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColTanggalProduksiBN = value;
            }
        }

        private GridColumn _ColTanggalExpiredBN;
        internal virtual GridColumn ColTanggalExpiredBN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColTanggalExpiredBN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColTanggalExpiredBN = value;
            }
        }

        private GridColumn _ColQtyBN;
        internal virtual GridColumn ColQtyBN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColQtyBN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColQtyBN = value;
            }
        }

        private GridColumn _ColSatuanBN;
        internal virtual GridColumn ColSatuanBN
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ColSatuanBN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ColSatuanBN = value;
            }
        }


        /// <summary>
        /// Disposes components only when disposing is true and components is not null; the finally
        /// block runs base.Dispose even if that call throws.
        /// </summary>
        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Lays out the screen in a single LayoutControl: header labels top left, the large
        /// 38-point TXTNILAITOTAL top right, the consultation lookup and patient name, a row of
        /// entry boxes, the line-item grid, the batch grid and the button row. GridView1 column
        /// FieldNames match the dt column names from FKASIR2_Load, and its footer is switched on
        /// here but turned off again in Load.
        /// </summary>
        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(FKASIR2));
            GridLevelNode gridLevelNode = new GridLevelNode();
            LayoutControl1 = new LayoutControl();
            GridControl2 = new GridControl();
            GridView2 = new GridView();
            ColKodeBarangBN = new GridColumn();
            ColNamaBarangBN = new GridColumn();
            ColTanggalProduksiBN = new GridColumn();
            ColTanggalExpiredBN = new GridColumn();
            ColQtyBN = new GridColumn();
            ColSatuanBN = new GridColumn();
            lblnamabarang = new Label();
            SimpleButton8 = new SimpleButton();
            CheckEdit1 = new CheckEdit();
            SimpleButton7 = new SimpleButton();
            SimpleButton6 = new SimpleButton();
            txttotal = new TextEdit();
            txtpotongan = new TextEdit();
            txtdiskon3 = new TextEdit();
            txtdiskon2 = new TextEdit();
            txtdiskon1 = new TextEdit();
            cbosatuan = new ComboBoxEdit();
            txtharga = new TextEdit();
            txtqty = new TextEdit();
            txtnamabarang = new TextEdit();
            TXTNAMAPASIEN = new TextEdit();
            lookupkonsultasi = new LookUpEdit();
            TXTNILAITOTAL = new TextEdit();
            SimpleButton5 = new SimpleButton();
            SimpleButton4 = new SimpleButton();
            SimpleButton3 = new SimpleButton();
            SimpleButton2 = new SimpleButton();
            SimpleButton1 = new SimpleButton();
            txtkodebarang = new TextEdit();
            GridControl1 = new GridControl();
            GridView1 = new GridView();
            colNo = new GridColumn();
            ColKodeBarang = new GridColumn();
            ColNamaBarang = new GridColumn();
            ColQty = new GridColumn();
            ColSatuan = new GridColumn();
            ColHargaSatuan = new GridColumn();
            ColDisc1 = new GridColumn();
            ColDisc2 = new GridColumn();
            ColDisc3 = new GridColumn();
            ColPotongan = new GridColumn();
            ColTotalHarga = new GridColumn();
            ColPPN = new GridColumn();
            ColPajakDetail = new GridColumn();
            ColKAPenjualan = new GridColumn();
            ColKAHPP = new GridColumn();
            ColKAPersediaan = new GridColumn();
            ColKonversi = new GridColumn();
            ColHBKonversi = new GridColumn();
            ColKAPotongan = new GridColumn();
            lbltelp = new Label();
            lblalamat = new Label();
            lblnamausaha = new Label();
            Root = new LayoutControlGroup();
            LayoutControlItem1 = new LayoutControlItem();
            LayoutControlItem2 = new LayoutControlItem();
            LayoutControlItem3 = new LayoutControlItem();
            LayoutControlItem6 = new LayoutControlItem();
            LayoutControlItem8 = new LayoutControlItem();
            LayoutControlItem10 = new LayoutControlItem();
            LayoutControlItem11 = new LayoutControlItem();
            LayoutControlItem12 = new LayoutControlItem();
            LayoutControlItem9 = new LayoutControlItem();
            LayoutControlItem4 = new LayoutControlItem();
            EmptySpaceItem1 = new EmptySpaceItem();
            EmptySpaceItem2 = new EmptySpaceItem();
            LayoutControlItem7 = new LayoutControlItem();
            LayoutControlItem13 = new LayoutControlItem();
            LayoutControlItem5 = new LayoutControlItem();
            LayoutControlItem14 = new LayoutControlItem();
            LayoutControlItem15 = new LayoutControlItem();
            LayoutControlItem16 = new LayoutControlItem();
            LayoutControlItem18 = new LayoutControlItem();
            LayoutControlItem19 = new LayoutControlItem();
            LayoutControlItem20 = new LayoutControlItem();
            LayoutControlItem21 = new LayoutControlItem();
            LayoutControlItem22 = new LayoutControlItem();
            LayoutControlItem23 = new LayoutControlItem();
            LayoutControlItem25 = new LayoutControlItem();
            LayoutControlItem26 = new LayoutControlItem();
            LayoutControlItem24 = new LayoutControlItem();
            EmptySpaceItem3 = new EmptySpaceItem();
            LayoutControlItem17 = new LayoutControlItem();
            LayoutControlItem27 = new LayoutControlItem();
            LayoutControlItem28 = new LayoutControlItem();
            Panel1 = new Panel();
            ((System.ComponentModel.ISupportInitialize)LayoutControl1).BeginInit();
            LayoutControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)GridControl2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)CheckEdit1.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txttotal.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txtpotongan.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txtdiskon3.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txtdiskon2.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txtdiskon1.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)cbosatuan.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txtharga.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txtqty.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txtnamabarang.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TXTNAMAPASIEN.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)lookupkonsultasi.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)TXTNILAITOTAL.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)txtkodebarang.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)Root).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem3).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem6).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem8).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem10).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem11).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem12).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem9).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem4).BeginInit();
            ((System.ComponentModel.ISupportInitialize)EmptySpaceItem1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)EmptySpaceItem2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem7).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem13).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem5).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem14).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem15).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem16).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem18).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem19).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem20).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem21).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem22).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem23).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem25).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem26).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem24).BeginInit();
            ((System.ComponentModel.ISupportInitialize)EmptySpaceItem3).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem17).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem27).BeginInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem28).BeginInit();
            SuspendLayout();
            LayoutControl1.Controls.Add(GridControl2);
            LayoutControl1.Controls.Add(lblnamabarang);
            LayoutControl1.Controls.Add(SimpleButton8);
            LayoutControl1.Controls.Add(CheckEdit1);
            LayoutControl1.Controls.Add(SimpleButton7);
            LayoutControl1.Controls.Add(SimpleButton6);
            LayoutControl1.Controls.Add(txttotal);
            LayoutControl1.Controls.Add(txtpotongan);
            LayoutControl1.Controls.Add(txtdiskon3);
            LayoutControl1.Controls.Add(txtdiskon2);
            LayoutControl1.Controls.Add(txtdiskon1);
            LayoutControl1.Controls.Add(cbosatuan);
            LayoutControl1.Controls.Add(txtharga);
            LayoutControl1.Controls.Add(txtqty);
            LayoutControl1.Controls.Add(txtnamabarang);
            LayoutControl1.Controls.Add(TXTNAMAPASIEN);
            LayoutControl1.Controls.Add(lookupkonsultasi);
            LayoutControl1.Controls.Add(TXTNILAITOTAL);
            LayoutControl1.Controls.Add(SimpleButton5);
            LayoutControl1.Controls.Add(SimpleButton4);
            LayoutControl1.Controls.Add(SimpleButton3);
            LayoutControl1.Controls.Add(SimpleButton2);
            LayoutControl1.Controls.Add(SimpleButton1);
            LayoutControl1.Controls.Add(txtkodebarang);
            LayoutControl1.Controls.Add(GridControl1);
            LayoutControl1.Controls.Add(lbltelp);
            LayoutControl1.Controls.Add(lblalamat);
            LayoutControl1.Controls.Add(lblnamausaha);
            LayoutControl1.Dock = DockStyle.Fill;
            LayoutControl1.Location = new Point(0, 0);
            LayoutControl1.Name = "LayoutControl1";
            LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = new Rectangle(-1088, 159, 975, 600);
            LayoutControl1.Root = Root;
            LayoutControl1.Size = new Size(1609, 917);
            LayoutControl1.TabIndex = 0;
            LayoutControl1.Text = "LayoutControl1";
            GridControl2.Location = new Point(11, 543);
            GridControl2.MainView = GridView2;
            GridControl2.Name = "GridControl2";
            GridControl2.Size = new Size(1587, 291);
            GridControl2.TabIndex = 35;
            GridControl2.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView2 });
            GridView2.Appearance.ColumnFilterButton.BackColor = Color.FromArgb(192, 255, 192);
            GridView2.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            GridView2.Appearance.GroupRow.BackColor = Color.FromArgb(192, 255, 192);
            GridView2.Appearance.GroupRow.Options.UseBackColor = true;
            GridView2.Appearance.HeaderPanel.BackColor = Color.FromArgb(192, 255, 192);
            GridView2.Appearance.HeaderPanel.Options.UseBackColor = true;
            GridView2.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { ColKodeBarangBN, ColNamaBarangBN, ColTanggalProduksiBN, ColTanggalExpiredBN, ColQtyBN, ColSatuanBN });
            GridView2.GridControl = GridControl2;
            GridView2.Name = "GridView2";
            GridView2.OptionsView.ShowGroupPanel = false;
            ColKodeBarangBN.Caption = "KodeBarang";
            ColKodeBarangBN.FieldName = "KodeBarang";
            ColKodeBarangBN.MinWidth = 30;
            ColKodeBarangBN.Name = "ColKodeBarangBN";
            ColKodeBarangBN.Visible = true;
            ColKodeBarangBN.VisibleIndex = 0;
            ColKodeBarangBN.Width = 139;
            ColNamaBarangBN.Caption = "NamaBarang";
            ColNamaBarangBN.FieldName = "NamaBarang";
            ColNamaBarangBN.MinWidth = 30;
            ColNamaBarangBN.Name = "ColNamaBarangBN";
            ColNamaBarangBN.Visible = true;
            ColNamaBarangBN.VisibleIndex = 1;
            ColNamaBarangBN.Width = 400;
            ColTanggalProduksiBN.Caption = "TanggalProduksi";
            ColTanggalProduksiBN.FieldName = "TanggalProduksi";
            ColTanggalProduksiBN.MinWidth = 30;
            ColTanggalProduksiBN.Name = "ColTanggalProduksiBN";
            ColTanggalProduksiBN.Visible = true;
            ColTanggalProduksiBN.VisibleIndex = 3;
            ColTanggalProduksiBN.Width = 112;
            ColTanggalExpiredBN.Caption = "TanggalExpired";
            ColTanggalExpiredBN.FieldName = "TanggalExpired";
            ColTanggalExpiredBN.MinWidth = 30;
            ColTanggalExpiredBN.Name = "ColTanggalExpiredBN";
            ColTanggalExpiredBN.Visible = true;
            ColTanggalExpiredBN.VisibleIndex = 4;
            ColTanggalExpiredBN.Width = 189;
            ColQtyBN.Caption = "Qty";
            ColQtyBN.FieldName = "Qty";
            ColQtyBN.MinWidth = 30;
            ColQtyBN.Name = "ColQtyBN";
            ColQtyBN.Visible = true;
            ColQtyBN.VisibleIndex = 5;
            ColQtyBN.Width = 187;
            ColSatuanBN.Caption = "Satuan";
            ColSatuanBN.FieldName = "Satuan";
            ColSatuanBN.MinWidth = 30;
            ColSatuanBN.Name = "ColSatuanBN";
            ColSatuanBN.Visible = true;
            ColSatuanBN.VisibleIndex = 6;
            ColSatuanBN.Width = 112;
            lblnamabarang.Font = new Font("Tahoma", 8f, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblnamabarang.Location = new Point(1025, 143);
            lblnamabarang.Name = "lblnamabarang";
            lblnamabarang.Size = new Size(573, 32);
            lblnamabarang.TabIndex = 34;
            lblnamabarang.Text = "-";
            SimpleButton8.ImageOptions.SvgImage = null;
            SimpleButton8.Location = new Point(1405, 838);
            SimpleButton8.Name = "SimpleButton8";
            SimpleButton8.Size = new Size(193, 68);
            SimpleButton8.StyleController = LayoutControl1;
            SimpleButton8.TabIndex = 33;
            SimpleButton8.Text = "KELUAR [ESC]";
            CheckEdit1.EditValue = true;
            CheckEdit1.Location = new Point(1243, 838);
            CheckEdit1.Name = "CheckEdit1";
            CheckEdit1.Properties.Caption = "PER KASIR";
            CheckEdit1.Size = new Size(158, 28);
            CheckEdit1.StyleController = LayoutControl1;
            CheckEdit1.TabIndex = 32;
            SimpleButton7.Appearance.ForeColor = Color.Blue;
            SimpleButton7.Appearance.Options.UseForeColor = true;
            SimpleButton7.Location = new Point(988, 874);
            SimpleButton7.Name = "SimpleButton7";
            SimpleButton7.Size = new Size(251, 32);
            SimpleButton7.StyleController = LayoutControl1;
            SimpleButton7.TabIndex = 31;
            SimpleButton7.Text = "LAPORAN PENJUALAN PER ITEM";
            SimpleButton6.Appearance.ForeColor = Color.Blue;
            SimpleButton6.Appearance.Options.UseForeColor = true;
            SimpleButton6.Location = new Point(988, 838);
            SimpleButton6.Name = "SimpleButton6";
            SimpleButton6.Size = new Size(251, 32);
            SimpleButton6.StyleController = LayoutControl1;
            SimpleButton6.TabIndex = 30;
            SimpleButton6.Text = "LAPORAN PENJUALAN";
            txttotal.EditValue = "0";
            txttotal.Location = new Point(1441, 203);
            txttotal.Name = "txttotal";
            txttotal.RightToLeft = RightToLeft.Yes;
            txttotal.Size = new Size(147, 32);
            txttotal.StyleController = LayoutControl1;
            txttotal.TabIndex = 29;
            txtpotongan.EditValue = "0";
            txtpotongan.Location = new Point(1330, 203);
            txtpotongan.Name = "txtpotongan";
            txtpotongan.RightToLeft = RightToLeft.Yes;
            txtpotongan.Size = new Size(107, 32);
            txtpotongan.StyleController = LayoutControl1;
            txtpotongan.TabIndex = 28;
            txtdiskon3.EditValue = "0";
            txtdiskon3.Location = new Point(1219, 203);
            txtdiskon3.Name = "txtdiskon3";
            txtdiskon3.RightToLeft = RightToLeft.Yes;
            txtdiskon3.Size = new Size(107, 32);
            txtdiskon3.StyleController = LayoutControl1;
            txtdiskon3.TabIndex = 27;
            txtdiskon2.EditValue = "0";
            txtdiskon2.Location = new Point(1108, 203);
            txtdiskon2.Name = "txtdiskon2";
            txtdiskon2.RightToLeft = RightToLeft.Yes;
            txtdiskon2.Size = new Size(107, 32);
            txtdiskon2.StyleController = LayoutControl1;
            txtdiskon2.TabIndex = 26;
            txtdiskon1.EditValue = "0";
            txtdiskon1.Location = new Point(997, 203);
            txtdiskon1.Name = "txtdiskon1";
            txtdiskon1.RightToLeft = RightToLeft.Yes;
            txtdiskon1.Size = new Size(107, 32);
            txtdiskon1.StyleController = LayoutControl1;
            txtdiskon1.TabIndex = 25;
            cbosatuan.Location = new Point(726, 203);
            cbosatuan.Name = "cbosatuan";
            cbosatuan.Properties.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            cbosatuan.Size = new Size(112, 32);
            cbosatuan.StyleController = LayoutControl1;
            cbosatuan.TabIndex = 24;
            txtharga.EditValue = "0";
            txtharga.Location = new Point(842, 203);
            txtharga.Name = "txtharga";
            txtharga.RightToLeft = RightToLeft.Yes;
            txtharga.Size = new Size(151, 32);
            txtharga.StyleController = LayoutControl1;
            txtharga.TabIndex = 23;
            txtqty.EditValue = "1";
            txtqty.Location = new Point(587, 203);
            txtqty.Name = "txtqty";
            txtqty.RightToLeft = RightToLeft.Yes;
            txtqty.Size = new Size(135, 32);
            txtqty.StyleController = LayoutControl1;
            txtqty.TabIndex = 22;
            txtnamabarang.Location = new Point(205, 203);
            txtnamabarang.Name = "txtnamabarang";
            txtnamabarang.Size = new Size(378, 32);
            txtnamabarang.StyleController = LayoutControl1;
            txtnamabarang.TabIndex = 21;
            TXTNAMAPASIEN.Location = new Point(567, 143);
            TXTNAMAPASIEN.Name = "TXTNAMAPASIEN";
            TXTNAMAPASIEN.Properties.Appearance.BackColor = SystemColors.GradientActiveCaption;
            TXTNAMAPASIEN.Properties.Appearance.Options.UseBackColor = true;
            TXTNAMAPASIEN.Size = new Size(454, 32);
            TXTNAMAPASIEN.StyleController = LayoutControl1;
            TXTNAMAPASIEN.TabIndex = 20;
            lookupkonsultasi.Location = new Point(130, 143);
            lookupkonsultasi.Name = "lookupkonsultasi";
            lookupkonsultasi.Properties.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            lookupkonsultasi.Size = new Size(314, 32);
            lookupkonsultasi.StyleController = LayoutControl1;
            lookupkonsultasi.TabIndex = 19;
            TXTNILAITOTAL.EditValue = "0";
            TXTNILAITOTAL.Location = new Point(684, 11);
            TXTNILAITOTAL.Name = "TXTNILAITOTAL";
            TXTNILAITOTAL.Properties.Appearance.BackColor = Color.FromArgb(192, 255, 192);
            TXTNILAITOTAL.Properties.Appearance.Font = new Font("Tahoma", 38f);
            TXTNILAITOTAL.Properties.Appearance.Options.UseBackColor = true;
            TXTNILAITOTAL.Properties.Appearance.Options.UseFont = true;
            TXTNILAITOTAL.RightToLeft = RightToLeft.Yes;
            TXTNILAITOTAL.Size = new Size(914, 104);
            TXTNILAITOTAL.StyleController = LayoutControl1;
            TXTNILAITOTAL.TabIndex = 18;
            SimpleButton5.ImageOptions.SvgImage = null;
            SimpleButton5.Location = new Point(782, 838);
            SimpleButton5.Name = "SimpleButton5";
            SimpleButton5.Size = new Size(202, 68);
            SimpleButton5.StyleController = LayoutControl1;
            SimpleButton5.TabIndex = 17;
            SimpleButton5.Text = "LIST PENDING [F5]";
            SimpleButton4.ImageOptions.SvgImage = null;
            SimpleButton4.Location = new Point(599, 838);
            SimpleButton4.Name = "SimpleButton4";
            SimpleButton4.Size = new Size(179, 68);
            SimpleButton4.StyleController = LayoutControl1;
            SimpleButton4.TabIndex = 16;
            SimpleButton4.Text = "PENDING [F4]";
            SimpleButton3.ImageOptions.SvgImage = null;
            SimpleButton3.Location = new Point(427, 838);
            SimpleButton3.Name = "SimpleButton3";
            SimpleButton3.Size = new Size(168, 68);
            SimpleButton3.StyleController = LayoutControl1;
            SimpleButton3.TabIndex = 15;
            SimpleButton3.Text = "RETURAN [F3]";
            SimpleButton2.ImageOptions.SvgImage = null;
            SimpleButton2.Location = new Point(213, 838);
            SimpleButton2.Name = "SimpleButton2";
            SimpleButton2.Size = new Size(210, 68);
            SimpleButton2.StyleController = LayoutControl1;
            SimpleButton2.TabIndex = 14;
            SimpleButton2.Text = "CARI BARANG [F2]";
            SimpleButton1.ImageOptions.SvgImage = null;
            SimpleButton1.Location = new Point(11, 838);
            SimpleButton1.Name = "SimpleButton1";
            SimpleButton1.Size = new Size(198, 68);
            SimpleButton1.StyleController = LayoutControl1;
            SimpleButton1.TabIndex = 13;
            SimpleButton1.Text = "BAYAR [F1]";
            txtkodebarang.Location = new Point(11, 203);
            txtkodebarang.Name = "txtkodebarang";
            txtkodebarang.Size = new Size(190, 32);
            txtkodebarang.StyleController = LayoutControl1;
            txtkodebarang.TabIndex = 12;
            gridLevelNode.RelationName = "Level1";
            GridControl1.LevelTree.Nodes.AddRange(new DevExpress.XtraGrid.GridLevelNode[] { gridLevelNode });
            GridControl1.Location = new Point(11, 239);
            GridControl1.MainView = GridView1;
            GridControl1.Name = "GridControl1";
            GridControl1.Size = new Size(1587, 300);
            GridControl1.TabIndex = 9;
            GridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { GridView1 });
            GridView1.Appearance.FocusedRow.BackColor = Color.FromArgb(128, 255, 128);
            GridView1.Appearance.FocusedRow.Options.UseBackColor = true;
            GridView1.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { colNo, ColKodeBarang, ColNamaBarang, ColQty, ColSatuan, ColHargaSatuan, ColDisc1, ColDisc2, ColDisc3, ColPotongan, ColTotalHarga, ColPPN, ColPajakDetail, ColKAPenjualan, ColKAHPP, ColKAPersediaan, ColKonversi, ColHBKonversi, ColKAPotongan });
            GridView1.GridControl = GridControl1;
            GridView1.Name = "GridView1";
            GridView1.OptionsView.ShowFooter = true;
            GridView1.OptionsView.ShowGroupPanel = false;
            colNo.Caption = "No";
            colNo.FieldName = "No";
            colNo.MinWidth = 30;
            colNo.Name = "colNo";
            colNo.Visible = true;
            colNo.VisibleIndex = 0;
            colNo.Width = 61;
            ColKodeBarang.Caption = "KodeBarang";
            ColKodeBarang.FieldName = "kodebarang";
            ColKodeBarang.MinWidth = 30;
            ColKodeBarang.Name = "ColKodeBarang";
            ColKodeBarang.UnboundDataType = typeof(string);
            ColKodeBarang.Visible = true;
            ColKodeBarang.VisibleIndex = 1;
            ColKodeBarang.Width = 148;
            ColNamaBarang.Caption = "NamaBarang";
            ColNamaBarang.FieldName = "namabarang";
            ColNamaBarang.MinWidth = 30;
            ColNamaBarang.Name = "ColNamaBarang";
            ColNamaBarang.UnboundDataType = typeof(string);
            ColNamaBarang.Visible = true;
            ColNamaBarang.VisibleIndex = 2;
            ColNamaBarang.Width = 324;
            ColQty.AppearanceCell.Options.UseTextOptions = true;
            ColQty.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            ColQty.Caption = "Qty";
            ColQty.FieldName = "qty";
            ColQty.GroupInterval = DevExpress.XtraGrid.ColumnGroupInterval.DisplayText;
            ColQty.MinWidth = 30;
            ColQty.Name = "ColQty";
            ColQty.UnboundDataType = typeof(int);
            ColQty.Visible = true;
            ColQty.VisibleIndex = 3;
            ColQty.Width = 138;
            ColSatuan.Caption = "Satuan";
            ColSatuan.FieldName = "satuan";
            ColSatuan.MinWidth = 30;
            ColSatuan.Name = "ColSatuan";
            ColSatuan.UnboundDataType = typeof(string);
            ColSatuan.Visible = true;
            ColSatuan.VisibleIndex = 4;
            ColSatuan.Width = 120;
            ColHargaSatuan.AppearanceCell.Options.UseTextOptions = true;
            ColHargaSatuan.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            ColHargaSatuan.Caption = "HargaSatuan";
            ColHargaSatuan.FieldName = "hargasatuan";
            ColHargaSatuan.MinWidth = 30;
            ColHargaSatuan.Name = "ColHargaSatuan";
            ColHargaSatuan.UnboundDataType = typeof(decimal);
            ColHargaSatuan.Visible = true;
            ColHargaSatuan.VisibleIndex = 5;
            ColHargaSatuan.Width = 144;
            ColDisc1.AppearanceCell.Options.UseTextOptions = true;
            ColDisc1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            ColDisc1.Caption = "Disc1";
            ColDisc1.FieldName = "diskon1";
            ColDisc1.MinWidth = 30;
            ColDisc1.Name = "ColDisc1";
            ColDisc1.UnboundDataType = typeof(decimal);
            ColDisc1.Visible = true;
            ColDisc1.VisibleIndex = 6;
            ColDisc1.Width = 116;
            ColDisc2.AppearanceCell.Options.UseTextOptions = true;
            ColDisc2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            ColDisc2.Caption = "Disc2";
            ColDisc2.FieldName = "diskon2";
            ColDisc2.MinWidth = 30;
            ColDisc2.Name = "ColDisc2";
            ColDisc2.UnboundDataType = typeof(decimal);
            ColDisc2.Visible = true;
            ColDisc2.VisibleIndex = 7;
            ColDisc2.Width = 104;
            ColDisc3.AppearanceCell.Options.UseTextOptions = true;
            ColDisc3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            ColDisc3.Caption = "Disc3";
            ColDisc3.FieldName = "diskon3";
            ColDisc3.MinWidth = 30;
            ColDisc3.Name = "ColDisc3";
            ColDisc3.UnboundDataType = typeof(decimal);
            ColDisc3.Visible = true;
            ColDisc3.VisibleIndex = 8;
            ColDisc3.Width = 103;
            ColPotongan.AppearanceCell.Options.UseTextOptions = true;
            ColPotongan.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            ColPotongan.Caption = "Potongan";
            ColPotongan.FieldName = "potongan";
            ColPotongan.MinWidth = 30;
            ColPotongan.Name = "ColPotongan";
            ColPotongan.UnboundDataType = typeof(decimal);
            ColPotongan.Visible = true;
            ColPotongan.VisibleIndex = 9;
            ColPotongan.Width = 104;
            ColTotalHarga.AppearanceCell.Options.UseTextOptions = true;
            ColTotalHarga.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
            ColTotalHarga.Caption = "TotalHarga";
            ColTotalHarga.FieldName = "TotalHarga";
            ColTotalHarga.MinWidth = 30;
            ColTotalHarga.Name = "ColTotalHarga";
            ColTotalHarga.UnboundDataType = typeof(decimal);
            ColTotalHarga.Visible = true;
            ColTotalHarga.VisibleIndex = 10;
            ColTotalHarga.Width = 187;
            ColPPN.Caption = "PPN";
            ColPPN.FieldName = "ppn";
            ColPPN.MinWidth = 30;
            ColPPN.Name = "ColPPN";
            ColPPN.UnboundDataType = typeof(string);
            ColPPN.Width = 112;
            ColPajakDetail.Caption = "PajakDetail";
            ColPajakDetail.FieldName = "pajakdetail";
            ColPajakDetail.MinWidth = 30;
            ColPajakDetail.Name = "ColPajakDetail";
            ColPajakDetail.UnboundDataType = typeof(decimal);
            ColPajakDetail.Width = 112;
            ColKAPenjualan.Caption = "KAPenjualan";
            ColKAPenjualan.FieldName = "kodeakunpenjualan";
            ColKAPenjualan.MinWidth = 30;
            ColKAPenjualan.Name = "ColKAPenjualan";
            ColKAPenjualan.UnboundDataType = typeof(string);
            ColKAPenjualan.Width = 112;
            ColKAHPP.Caption = "KAHPP";
            ColKAHPP.FieldName = "KodeAkunHPP";
            ColKAHPP.MinWidth = 30;
            ColKAHPP.Name = "ColKAHPP";
            ColKAHPP.UnboundDataType = typeof(string);
            ColKAHPP.Width = 112;
            ColKAPersediaan.Caption = "KAPersediaan";
            ColKAPersediaan.FieldName = "kodeakunpersediaan";
            ColKAPersediaan.MinWidth = 30;
            ColKAPersediaan.Name = "ColKAPersediaan";
            ColKAPersediaan.UnboundDataType = typeof(string);
            ColKAPersediaan.Width = 112;
            ColKonversi.Caption = "Konversi";
            ColKonversi.FieldName = "konversi";
            ColKonversi.MinWidth = 30;
            ColKonversi.Name = "ColKonversi";
            ColKonversi.UnboundDataType = typeof(int);
            ColKonversi.Width = 112;
            ColHBKonversi.Caption = "HBKonversi";
            ColHBKonversi.FieldName = "hbkonversi";
            ColHBKonversi.MinWidth = 30;
            ColHBKonversi.Name = "ColHBKonversi";
            ColHBKonversi.UnboundDataType = typeof(int);
            ColHBKonversi.Width = 112;
            ColKAPotongan.Caption = "ColKAPotongan";
            ColKAPotongan.FieldName = "kodeakunpotongan";
            ColKAPotongan.MinWidth = 30;
            ColKAPotongan.Name = "ColKAPotongan";
            ColKAPotongan.UnboundDataType = typeof(string);
            ColKAPotongan.Width = 112;
            lbltelp.BackColor = Color.White;
            lbltelp.Location = new Point(11, 83);
            lbltelp.Name = "lbltelp";
            lbltelp.Size = new Size(554, 32);
            lbltelp.TabIndex = 6;
            lbltelp.Text = "TELP";
            lblalamat.BackColor = Color.White;
            lblalamat.Location = new Point(11, 47);
            lblalamat.Name = "lblalamat";
            lblalamat.Size = new Size(554, 32);
            lblalamat.TabIndex = 5;
            lblalamat.Text = "ALAMAT";
            lblnamausaha.BackColor = Color.White;
            lblnamausaha.Font = new Font("Tahoma", 14f, FontStyle.Bold, GraphicsUnit.Point, 0);
            lblnamausaha.Location = new Point(11, 11);
            lblnamausaha.Name = "lblnamausaha";
            lblnamausaha.Size = new Size(554, 32);
            lblnamausaha.TabIndex = 4;
            lblnamausaha.Text = "NAMA USAHA";
            Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True;
            Root.GroupBordersVisible = false;
            Root.Items.AddRange(new DevExpress.XtraLayout.BaseLayoutItem[] { LayoutControlItem1, LayoutControlItem2, LayoutControlItem3, LayoutControlItem6, LayoutControlItem8, LayoutControlItem10, LayoutControlItem11, LayoutControlItem12, LayoutControlItem9, LayoutControlItem4, EmptySpaceItem1, EmptySpaceItem2, LayoutControlItem7, LayoutControlItem13, LayoutControlItem5, LayoutControlItem14, LayoutControlItem15, LayoutControlItem16, LayoutControlItem18, LayoutControlItem19, LayoutControlItem20, LayoutControlItem21, LayoutControlItem22, LayoutControlItem23, LayoutControlItem25, LayoutControlItem26, LayoutControlItem24, EmptySpaceItem3, LayoutControlItem17, LayoutControlItem27, LayoutControlItem28 });
            Root.Name = "Root";
            Root.Size = new Size(1609, 917);
            Root.TextVisible = false;
            LayoutControlItem1.Control = lblnamausaha;
            LayoutControlItem1.Location = new Point(0, 0);
            LayoutControlItem1.MaxSize = new Size(558, 36);
            LayoutControlItem1.MinSize = new Size(558, 36);
            LayoutControlItem1.Name = "LayoutControlItem1";
            LayoutControlItem1.Size = new Size(558, 36);
            LayoutControlItem1.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem1.TextSize = new Size(0, 0);
            LayoutControlItem1.TextVisible = false;
            LayoutControlItem2.Control = lblalamat;
            LayoutControlItem2.Location = new Point(0, 36);
            LayoutControlItem2.MaxSize = new Size(558, 36);
            LayoutControlItem2.MinSize = new Size(558, 36);
            LayoutControlItem2.Name = "LayoutControlItem2";
            LayoutControlItem2.Size = new Size(558, 36);
            LayoutControlItem2.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem2.TextSize = new Size(0, 0);
            LayoutControlItem2.TextVisible = false;
            LayoutControlItem3.Control = lbltelp;
            LayoutControlItem3.Location = new Point(0, 72);
            LayoutControlItem3.MaxSize = new Size(558, 36);
            LayoutControlItem3.MinSize = new Size(558, 36);
            LayoutControlItem3.Name = "LayoutControlItem3";
            LayoutControlItem3.Size = new Size(558, 36);
            LayoutControlItem3.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem3.TextSize = new Size(0, 0);
            LayoutControlItem3.TextVisible = false;
            LayoutControlItem6.Control = GridControl1;
            LayoutControlItem6.Location = new Point(0, 228);
            LayoutControlItem6.Name = "LayoutControlItem6";
            LayoutControlItem6.Size = new Size(1591, 304);
            LayoutControlItem6.TextSize = new Size(0, 0);
            LayoutControlItem6.TextVisible = false;
            LayoutControlItem8.Control = SimpleButton1;
            LayoutControlItem8.Location = new Point(0, 827);
            LayoutControlItem8.MaxSize = new Size(202, 72);
            LayoutControlItem8.MinSize = new Size(202, 72);
            LayoutControlItem8.Name = "LayoutControlItem8";
            LayoutControlItem8.Size = new Size(202, 72);
            LayoutControlItem8.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem8.TextSize = new Size(0, 0);
            LayoutControlItem8.TextVisible = false;
            LayoutControlItem10.Control = SimpleButton3;
            LayoutControlItem10.Location = new Point(416, 827);
            LayoutControlItem10.MaxSize = new Size(172, 72);
            LayoutControlItem10.MinSize = new Size(172, 72);
            LayoutControlItem10.Name = "LayoutControlItem10";
            LayoutControlItem10.Size = new Size(172, 72);
            LayoutControlItem10.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem10.TextSize = new Size(0, 0);
            LayoutControlItem10.TextVisible = false;
            LayoutControlItem11.Control = SimpleButton4;
            LayoutControlItem11.Location = new Point(588, 827);
            LayoutControlItem11.MaxSize = new Size(183, 72);
            LayoutControlItem11.MinSize = new Size(183, 72);
            LayoutControlItem11.Name = "LayoutControlItem11";
            LayoutControlItem11.Size = new Size(183, 72);
            LayoutControlItem11.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem11.TextSize = new Size(0, 0);
            LayoutControlItem11.TextVisible = false;
            LayoutControlItem12.Control = SimpleButton5;
            LayoutControlItem12.Location = new Point(771, 827);
            LayoutControlItem12.MaxSize = new Size(206, 72);
            LayoutControlItem12.MinSize = new Size(206, 72);
            LayoutControlItem12.Name = "LayoutControlItem12";
            LayoutControlItem12.Size = new Size(206, 72);
            LayoutControlItem12.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem12.TextSize = new Size(0, 0);
            LayoutControlItem12.TextVisible = false;
            LayoutControlItem9.Control = SimpleButton2;
            LayoutControlItem9.Location = new Point(202, 827);
            LayoutControlItem9.MaxSize = new Size(214, 72);
            LayoutControlItem9.MinSize = new Size(214, 72);
            LayoutControlItem9.Name = "LayoutControlItem9";
            LayoutControlItem9.Size = new Size(214, 72);
            LayoutControlItem9.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem9.TextSize = new Size(0, 0);
            LayoutControlItem9.TextVisible = false;
            LayoutControlItem4.Control = TXTNILAITOTAL;
            LayoutControlItem4.Location = new Point(673, 0);
            LayoutControlItem4.Name = "LayoutControlItem4";
            LayoutControlItem4.Size = new Size(918, 108);
            LayoutControlItem4.TextSize = new Size(0, 0);
            LayoutControlItem4.TextVisible = false;
            EmptySpaceItem1.AllowHotTrack = false;
            EmptySpaceItem1.Location = new Point(558, 0);
            EmptySpaceItem1.Name = "EmptySpaceItem1";
            EmptySpaceItem1.Size = new Size(115, 108);
            EmptySpaceItem1.TextSize = new Size(0, 0);
            EmptySpaceItem2.AllowHotTrack = false;
            EmptySpaceItem2.Location = new Point(0, 108);
            EmptySpaceItem2.Name = "EmptySpaceItem2";
            EmptySpaceItem2.Size = new Size(1591, 24);
            EmptySpaceItem2.TextSize = new Size(0, 0);
            LayoutControlItem7.Control = txtkodebarang;
            LayoutControlItem7.Location = new Point(0, 168);
            LayoutControlItem7.MaxSize = new Size(194, 60);
            LayoutControlItem7.MinSize = new Size(194, 60);
            LayoutControlItem7.Name = "LayoutControlItem7";
            LayoutControlItem7.Size = new Size(194, 60);
            LayoutControlItem7.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem7.Text = "Scan Barcode :";
            LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem7.TextSize = new Size(107, 19);
            LayoutControlItem13.Control = lookupkonsultasi;
            LayoutControlItem13.Location = new Point(0, 132);
            LayoutControlItem13.MaxSize = new Size(437, 36);
            LayoutControlItem13.MinSize = new Size(437, 36);
            LayoutControlItem13.Name = "LayoutControlItem13";
            LayoutControlItem13.Size = new Size(437, 36);
            LayoutControlItem13.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem13.Text = "Konsultasi";
            LayoutControlItem13.TextSize = new Size(107, 19);
            LayoutControlItem5.Control = TXTNAMAPASIEN;
            LayoutControlItem5.Location = new Point(437, 132);
            LayoutControlItem5.Name = "LayoutControlItem5";
            LayoutControlItem5.Size = new Size(577, 36);
            LayoutControlItem5.Text = "Nama Pasien : ";
            LayoutControlItem5.TextSize = new Size(107, 19);
            LayoutControlItem14.Control = txtnamabarang;
            LayoutControlItem14.Location = new Point(194, 168);
            LayoutControlItem14.MaxSize = new Size(382, 60);
            LayoutControlItem14.MinSize = new Size(382, 60);
            LayoutControlItem14.Name = "LayoutControlItem14";
            LayoutControlItem14.Size = new Size(382, 60);
            LayoutControlItem14.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem14.Text = "Nama Barang";
            LayoutControlItem14.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem14.TextSize = new Size(107, 19);
            LayoutControlItem15.Control = txtqty;
            LayoutControlItem15.CustomizationFormText = "Qty";
            LayoutControlItem15.Location = new Point(576, 168);
            LayoutControlItem15.MaxSize = new Size(139, 60);
            LayoutControlItem15.MinSize = new Size(139, 60);
            LayoutControlItem15.Name = "LayoutControlItem15";
            LayoutControlItem15.Size = new Size(139, 60);
            LayoutControlItem15.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem15.Text = "Qty";
            LayoutControlItem15.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem15.TextSize = new Size(107, 19);
            LayoutControlItem16.Control = txtharga;
            LayoutControlItem16.Location = new Point(831, 168);
            LayoutControlItem16.MaxSize = new Size(155, 60);
            LayoutControlItem16.MinSize = new Size(155, 60);
            LayoutControlItem16.Name = "LayoutControlItem16";
            LayoutControlItem16.Size = new Size(155, 60);
            LayoutControlItem16.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem16.Text = "Harga";
            LayoutControlItem16.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem16.TextSize = new Size(107, 19);
            LayoutControlItem18.Control = txtdiskon1;
            LayoutControlItem18.Location = new Point(986, 168);
            LayoutControlItem18.MaxSize = new Size(111, 60);
            LayoutControlItem18.MinSize = new Size(111, 60);
            LayoutControlItem18.Name = "LayoutControlItem18";
            LayoutControlItem18.Size = new Size(111, 60);
            LayoutControlItem18.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem18.Text = "Disk 1";
            LayoutControlItem18.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem18.TextSize = new Size(107, 19);
            LayoutControlItem19.Control = txtdiskon2;
            LayoutControlItem19.Location = new Point(1097, 168);
            LayoutControlItem19.MaxSize = new Size(111, 60);
            LayoutControlItem19.MinSize = new Size(111, 60);
            LayoutControlItem19.Name = "LayoutControlItem19";
            LayoutControlItem19.Size = new Size(111, 60);
            LayoutControlItem19.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem19.Text = "Disk 2";
            LayoutControlItem19.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem19.TextSize = new Size(107, 19);
            LayoutControlItem20.Control = txtdiskon3;
            LayoutControlItem20.Location = new Point(1208, 168);
            LayoutControlItem20.MaxSize = new Size(111, 60);
            LayoutControlItem20.MinSize = new Size(111, 60);
            LayoutControlItem20.Name = "LayoutControlItem20";
            LayoutControlItem20.Size = new Size(111, 60);
            LayoutControlItem20.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem20.Text = "Disk 3";
            LayoutControlItem20.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem20.TextSize = new Size(107, 19);
            LayoutControlItem21.Control = txtpotongan;
            LayoutControlItem21.Location = new Point(1319, 168);
            LayoutControlItem21.MaxSize = new Size(111, 60);
            LayoutControlItem21.MinSize = new Size(111, 60);
            LayoutControlItem21.Name = "LayoutControlItem21";
            LayoutControlItem21.Size = new Size(111, 60);
            LayoutControlItem21.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem21.Text = "Potongan";
            LayoutControlItem21.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem21.TextSize = new Size(107, 19);
            LayoutControlItem22.Control = txttotal;
            LayoutControlItem22.Location = new Point(1430, 168);
            LayoutControlItem22.MaxSize = new Size(151, 60);
            LayoutControlItem22.MinSize = new Size(151, 60);
            LayoutControlItem22.Name = "LayoutControlItem22";
            LayoutControlItem22.Size = new Size(151, 60);
            LayoutControlItem22.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem22.Text = "Total";
            LayoutControlItem22.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem22.TextSize = new Size(107, 19);
            LayoutControlItem23.Control = SimpleButton6;
            LayoutControlItem23.Location = new Point(977, 827);
            LayoutControlItem23.MaxSize = new Size(255, 36);
            LayoutControlItem23.MinSize = new Size(255, 36);
            LayoutControlItem23.Name = "LayoutControlItem23";
            LayoutControlItem23.Size = new Size(255, 36);
            LayoutControlItem23.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem23.TextSize = new Size(0, 0);
            LayoutControlItem23.TextVisible = false;
            LayoutControlItem25.Control = CheckEdit1;
            LayoutControlItem25.Location = new Point(1232, 827);
            LayoutControlItem25.Name = "LayoutControlItem25";
            LayoutControlItem25.Size = new Size(162, 72);
            LayoutControlItem25.TextSize = new Size(0, 0);
            LayoutControlItem25.TextVisible = false;
            LayoutControlItem26.Control = SimpleButton8;
            LayoutControlItem26.Location = new Point(1394, 827);
            LayoutControlItem26.MaxSize = new Size(197, 72);
            LayoutControlItem26.MinSize = new Size(197, 72);
            LayoutControlItem26.Name = "LayoutControlItem26";
            LayoutControlItem26.Size = new Size(197, 72);
            LayoutControlItem26.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem26.TextSize = new Size(0, 0);
            LayoutControlItem26.TextVisible = false;
            LayoutControlItem24.Control = SimpleButton7;
            LayoutControlItem24.Location = new Point(977, 863);
            LayoutControlItem24.MaxSize = new Size(255, 36);
            LayoutControlItem24.MinSize = new Size(255, 36);
            LayoutControlItem24.Name = "LayoutControlItem24";
            LayoutControlItem24.Size = new Size(255, 36);
            LayoutControlItem24.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem24.TextSize = new Size(0, 0);
            LayoutControlItem24.TextVisible = false;
            EmptySpaceItem3.AllowHotTrack = false;
            EmptySpaceItem3.Location = new Point(1581, 168);
            EmptySpaceItem3.Name = "EmptySpaceItem3";
            EmptySpaceItem3.Size = new Size(10, 60);
            EmptySpaceItem3.TextSize = new Size(0, 0);
            LayoutControlItem17.Control = cbosatuan;
            LayoutControlItem17.Location = new Point(715, 168);
            LayoutControlItem17.MaxSize = new Size(116, 60);
            LayoutControlItem17.MinSize = new Size(116, 60);
            LayoutControlItem17.Name = "LayoutControlItem17";
            LayoutControlItem17.Size = new Size(116, 60);
            LayoutControlItem17.SizeConstraintsType = SizeConstraintsType.Custom;
            LayoutControlItem17.Text = "Satuan";
            LayoutControlItem17.TextLocation = DevExpress.Utils.Locations.Top;
            LayoutControlItem17.TextSize = new Size(107, 19);
            LayoutControlItem27.Control = lblnamabarang;
            LayoutControlItem27.Location = new Point(1014, 132);
            LayoutControlItem27.Name = "LayoutControlItem27";
            LayoutControlItem27.Size = new Size(577, 36);
            LayoutControlItem27.TextSize = new Size(0, 0);
            LayoutControlItem27.TextVisible = false;
            LayoutControlItem28.Control = GridControl2;
            LayoutControlItem28.Location = new Point(0, 532);
            LayoutControlItem28.Name = "LayoutControlItem28";
            LayoutControlItem28.Size = new Size(1591, 295);
            LayoutControlItem28.TextSize = new Size(0, 0);
            LayoutControlItem28.TextVisible = false;
            Panel1.Location = new Point(456, 0);
            Panel1.Name = "Panel1";
            Panel1.Size = new Size(8, 8);
            Panel1.TabIndex = 1;
            Appearance.BackColor = Color.White;
            Appearance.Options.UseBackColor = true;
            AutoScaleDimensions = new SizeF(9f, 19f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1609, 917);
            Controls.Add(Panel1);
            Controls.Add(LayoutControl1);
            IconOptions.Image = Resources.diagnosis;
            Name = nameof(FKASIR2);
            Text = "MEDICAL POS";
            WindowState = FormWindowState.Maximized;
            ((System.ComponentModel.ISupportInitialize)LayoutControl1).EndInit();
            LayoutControl1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)GridControl2).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView2).EndInit();
            ((System.ComponentModel.ISupportInitialize)CheckEdit1.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txttotal.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txtpotongan.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txtdiskon3.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txtdiskon2.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txtdiskon1.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)cbosatuan.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txtharga.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txtqty.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txtnamabarang.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)TXTNAMAPASIEN.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)lookupkonsultasi.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)TXTNILAITOTAL.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)txtkodebarang.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridControl1).EndInit();
            ((System.ComponentModel.ISupportInitialize)GridView1).EndInit();
            ((System.ComponentModel.ISupportInitialize)Root).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem1).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem2).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem3).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem6).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem8).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem10).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem11).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem12).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem9).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem4).EndInit();
            ((System.ComponentModel.ISupportInitialize)EmptySpaceItem1).EndInit();
            ((System.ComponentModel.ISupportInitialize)EmptySpaceItem2).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem7).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem13).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem5).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem14).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem15).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem16).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem18).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem19).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem20).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem21).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem22).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem23).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem25).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem26).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem24).EndInit();
            ((System.ComponentModel.ISupportInitialize)EmptySpaceItem3).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem17).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem27).EndInit();
            ((System.ComponentModel.ISupportInitialize)LayoutControlItem28).EndInit();
            ResumeLayout(false);
        }

        /// <summary>
        /// kodeakunbiaya, kodeakunppn and the next field are filled by isiakunheader from
        /// mssetupakun; kodeakuntotal holds the entry described as KODE AKUN BAYAR.
        /// </summary>
        public string kodeakunbiaya;

        public string kodeakunppn;

        public string kodeakuntotal;

        /// <summary>
        /// Per-item account codes: isitabel copies them into each new row, and
        /// GridControl1_DoubleClick restores them from the focused row.
        /// </summary>
        public string kodeakunpenjualan;

        public string kodeakunhpp;

        public string kodeakunpersediaan;

        /// <summary>
        /// Filled by isiakunheader; data_record writes it into every reloaded row because the
        /// pending-sale query does not return it.
        /// </summary>
        public string kodeakunpotongan;

        /// <summary>
        /// Code of the pending sale last loaded by data_record; it stays null until a load
        /// succeeds.
        /// </summary>
        public string kodeso;

        /// <summary>
        /// Set by hitungpajakdetail for the current entry and stored in the pajakdetail column of
        /// the new row.
        /// </summary>
        private decimal pajak_detail;

        private decimal totalbayar;

        /// <summary>
        /// isikonversi sets konversi, hjkonversi and hbkonversi for the chosen item and unit after
        /// resetting all three to 0, so a unit with no conversion row gives 0; isitabel stores
        /// konversi and hbkonversi in the row.
        /// </summary>
        private decimal konversi;

        private decimal hjkonversi;

        private decimal hbkonversi;

        /// <summary>
        /// Holds the last position written by hitunggrid, which is the row count when the grid is
        /// not empty.
        /// </summary>
        private int nomor;

        private string kodebarang2;

        /// <summary>
        /// Next sales code built by kodetransaksi when the form loads.
        /// </summary>
        public string kodekasir;

        /// <summary>
        /// Line items of the current sale. FKASIR2_Load creates it, isitabel binds it to
        /// GridControl1, and data_record replaces it.
        /// </summary>
        private DataTable dt;

        /// <summary>
        /// Load is subscribed before InitializeComponent, but the event fires only when the form is
        /// shown, so every control exists by then. SimpleButton3 gets its Click handler here
        /// because its property setter wires none.
        /// </summary>
        public FKASIR2()
        {
            Load += FKASIR2_Load;
            InitializeComponent();
            SimpleButton3.Click += SimpleButton3_Click;
        }

        /// <summary>
        /// Loads the pending sale kodePending into the grid, replacing the current cart. It returns
        /// true on success; on any exception it shows the message and returns false, and dt and
        /// kodeso keep their previous values.
        /// </summary>
        public bool data_record(string kodePending)
        {
            bool result;
            try
            {
                Koneksi.bukaDB();
                // Clone copies dt's 19 string columns without rows, so the query result lands in
                // the same layout as hand-entered lines. dt must already exist, which means
                // FKASIR2_Load has run; otherwise Clone throws and the method returns false.
                DataTable dtTmp = dt.Clone();
                // Result columns are matched to dtTmp by name, with hargatotal aliased to
                // TotalHarga. No and kodeakunpotongan are not selected, which is why the loop
                // below fills them.
                using (var cmd = new MySqlCommand("select kodebarang, namabarang, qty, satuan, hargasatuan, diskon1, diskon2, diskon3, potongan, hargatotal as TotalHarga, " +
                    "PPN, PajakDetail, kodeakunpenjualan, kodeakunhpp, kodeakunpersediaan, konversi, hbkonversi from vwdatarecordsodetail where kodeso = @kodeso order by namabarang", 
                    Koneksi.sqlConnection))
                {
                    cmd.Parameters.AddWithValue("@kodeso", kodePending);
                    using (var da = new MySqlDataAdapter(cmd)) da.Fill(dtTmp);
                }

                // Runs before the loop because the loop copies kodeakunpotongan, which
                // isiakunheader sets, into each row.
                isiakunheader();
                decimal total = 0m;
                // Example: three rows with TotalHarga 10000, 2500 and 7500 get No 1, 2 and 3, and
                // the total becomes 20000.
                for (int i = 0; i <= dtTmp.Rows.Count - 1; i++)
                {
                    dtTmp.Rows[i]["No"] = i + 1;
                    dtTmp.Rows[i]["kodeakunpotongan"] = kodeakunpotongan;
                    total += Conversions.ToDecimal(dtTmp.Rows[i]["TotalHarga"]);
                }

                // dt is assigned only after the fill and loop succeed, so a failure partway leaves
                // the previous cart in place.
                dt = dtTmp;
                GridControl1.DataSource = dt;
                GridView1.RefreshData();
                // The grand total comes from the loop sum here instead of the grid summary that
                // the other writers read.
                TXTNILAITOTAL.Text = total.ToString();
                kodeso = kodePending;
                // Clears the entry boxes so that no half-entered item stays on screen over the
                // loaded sale.
                bersihdetail();
                result = true;
            }
            catch (Exception ex)
            {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Exclamation, "List Pending");
                result = false;
            }

            return result;
        }

        private void SimpleButton8_Click(object sender, EventArgs e)
        {
            // Closes only when Yes is chosen; No leaves the form and the cart as they are.
            if(Interaction.MsgBox("Yakin Keluar Dari KASIR POS MEDICAL?", MsgBoxStyle.Question | MsgBoxStyle.YesNo, "Exit") == MsgBoxResult.Yes)
            {
                Close();
            }
        }

        private void txtqty_EditValueChanged(object sender, EventArgs e)
        {
            // Reformats the quantity with group separators as the user types; an empty box skips
            // the formatting but still calls hitungtotal.
            if (Operators.CompareString(txtqty.Text, string.Empty, false) != 0)
            {
                // Group separators are stripped first so the digits can be parsed and regrouped,
                // e.g. en-US "12,345" becomes "12345" and is shown again as "12,345".
                string value = txtqty.Text.Replace(NumberFormatInfo.CurrentInfo.NumberGroupSeparator, string.Empty);
                if (value.Contains(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator))
                {
                    // Splits on the culture's decimal separator and keeps the fraction text as
                    // typed, so "1234." becomes "1,234." and the user can keep typing digits after
                    // the point.
                    string[] array = value.Split(new char[]
                    {
                    Conversions.ToChar(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
                    });
                    // Only the first two pieces of the split are used; with one separator typed
                    // through KeyPress there are never more than two.
                    txtqty.Text = Conversions.ToDecimal(array[0]).ToString("N0") + NumberFormatInfo.CurrentInfo.NumberDecimalSeparator + array[1];
                    // Assigning Text moves the caret, so it is put back at the end to let typing
                    // continue.
                    txtqty.Select(txtqty.Text.Length, 0);
                }
                else if (Operators.CompareString(txtqty.Text, "-", false) != 0)
                {
                    // A lone "-" is skipped by the test above because it cannot be parsed yet;
                    // "-5" parses and is shown as "-5".
                    txtqty.Text = Conversions.ToDecimal(value).ToString("N0");
                    txtqty.Select(txtqty.Text.Length, 0);
                }
            }

            // Called for every change, including empty text and a lone minus.
            hitungtotal();
        }

        private void txtdiskon1_EditValueChanged(object sender, EventArgs e)
        {
            // An emptied box becomes "0", and that assignment raises this handler again with "0".
            if (Operators.CompareString(txtdiskon1.Text, "", false) == 0)
            {
                txtdiskon1.Text = Conversions.ToString(0);
            }

            hitungtotal();
        }

        /// <summary>
        /// Reads Perusahaan.ini from Koneksi.myPath four lines at a time: name, address and phone
        /// go to the header labels, and the fourth line is read and dropped. If the file holds
        /// several blocks, the last one wins. No exception is caught here, so an open or read error
        /// goes to FKASIR2_Load.
        /// </summary>
        public void ISIDATAPERUSAHAAN()
        {
            Koneksi.sr = File.OpenText(Koneksi.myPath + "Perusahaan.ini");
            while (Koneksi.sr.Peek() != -1)
            {
                lblnamausaha.Text = Koneksi.sr.ReadLine().Trim();
                lblalamat.Text = Koneksi.sr.ReadLine().Trim();
                lbltelp.Text = Koneksi.sr.ReadLine().Trim();
                Koneksi.sr.ReadLine().Trim();
            }

            Koneksi.sr.Close();
        }

        private void ComboBoxEdit1_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Any change of the chosen unit reloads the conversion values and the price.
            isikonversi();
        }

        /// <summary>
        /// Loads the conversion factor, sell price and buy price for Koneksi.kodebarang in the unit
        /// shown in cbosatuan. The three fields are zeroed first, so a unit with no matching row
        /// leaves them at 0 and leaves txtharga unchanged.
        /// </summary>
        public void isikonversi()
        {
            konversi = 0m;
            hjkonversi = 0m;
            hbkonversi = 0m;
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // Both item code and unit are parameters, so each item and unit pair gives one
                // conversion row.
                Koneksi.sqlCommand.CommandText = "select konversi, hjkonversi, hbkonversi from msbarangkonversi where kodebarang = @kodebarang and satuan = @satuan";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlCommand.Parameters.AddWithValue("@satuan", cbosatuan.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    // If several rows match, the last one read wins.
                    while (Koneksi.sqlReader.Read())
                    {
                        // Overwrites any price typed by hand, including when isitabel calls this
                        // method just before it adds a line.
                        txtharga.Text = Conversions.ToString(Koneksi.sqlReader["hJkonversi"]);
                        hjkonversi = Conversions.ToDecimal(Koneksi.sqlReader["hjkonversi"]);
                        hbkonversi = Conversions.ToDecimal(Koneksi.sqlReader["hbkonversi"]);
                        konversi = Conversions.ToDecimal(Koneksi.sqlReader["konversi"]);
                    }
                }

                // Koneksi.TutupDB runs on both the success and the error path.
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                // Errors are shown as a full exception text, and the conversion fields keep the
                // zeros set above.
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        private void txtdiskon2_EditValueChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtdiskon2.Text, "", false) == 0)
            {
                txtdiskon2.Text = Conversions.ToString(0);
            }

            hitungtotal();
        }

        private void txtdiskon3_EditValueChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtdiskon3.Text, "", false) == 0)
            {
                txtdiskon3.Text = Conversions.ToString(0);
            }

            hitungtotal();
        }

        /// <summary>
        /// Renumbers the No column 1..n in grid order after a deletion, e.g. deleting the second of
        /// four rows leaves 1, 2, 3; nomor ends at the last number, and an empty grid leaves nomor
        /// unchanged.
        /// </summary>
        public void hitunggrid()
        {
            int num = GridView1.RowCount - 1;
            for (int i = 0; i <= num; i++)
            {
                DataRow dataRow = GridView1.GetDataRow(i);
                // Column 0 is No, matching the column order built in FKASIR2_Load.
                dataRow[0] = i + 1;
                nomor = Conversions.ToInteger(dataRow[0]);
            }
        }

        /// <summary>
        /// Turns off editing on every GridView1 column, so lines change only through the entry
        /// boxes and the double-click round trip.
        /// </summary>
        public void Read_only()
        {
            int num = GridView1.Columns.Count - 1;
            for (int i = 0; i <= num; i++)
            {
                GridView1.Columns[i].OptionsColumn.AllowEdit = false;
            }
        }

        public void cari_barang()
        {
            // Spaces become % wildcards and single quotes are doubled for the filter string
            // literal; e.g. "para 500" matches names or barcodes containing "para" followed later
            // by "500".
            string path = txtkodebarang.Text.Replace(" ", "%").Replace("'", "''");
            // The filter is set on FLISTBARANGKASIR's grid before the callers show that form, so
            // it opens already filtered.
            My.MyProject.Forms.FLISTBARANGKASIR.GridView1.ActiveFilterString = "[NamaBarang] like '%" + path + "%' or [Barcode] like '%" + path + "%' ";
        }

        /// <summary>
        /// Refills cbosatuan's list with every unit in msbarangkonversi for Koneksi.kodebarang; the
        /// list is cleared before the reader loop, and the text in the box is not set here.
        /// </summary>
        public void isisatuan()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select satuan from msbarangkonversi where kodebarang = @kodebarang";
                Koneksi.sqlCommand.Parameters.Clear();
                Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                cbosatuan.Properties.Items.Clear();
                while (Koneksi.sqlReader.Read())
                {
                    cbosatuan.Properties.Items.Add(RuntimeHelpers.GetObjectValue(Koneksi.sqlReader["satuan"]));
                }

                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Sets pajak_detail from the current line total when Koneksi.PPN is "Y", otherwise sets it
        /// to 0. Koneksi.PPN comes from ISIDATA or from a double-clicked row.
        /// </summary>
        public void hitungpajakdetail()
        {
            if (Operators.CompareString(Koneksi.PPN, "Y", false) == 0)
            {
                // The product is rounded to whole units by FormatNumber and parsed back, e.g.
                // txttotal 11000 gives 1000, and 12345 gives 1122.27 formatted as "1,122" and read
                // back as 1122.
                pajak_detail = Conversions.ToDecimal(Strings.FormatNumber(0.09090909090909091 * Convert.ToDouble(Conversions.ToDecimal(txttotal.Text)), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault));
                return;
            }

            pajak_detail = 0m;
        }

        /// <summary>
        /// Puts the entry boxes back to their starting values: qty 1, money and discount boxes 0,
        /// unit list empty.
        /// </summary>
        public void bersihdetail()
        {
            // Koneksi.kodebarang is cleared first so that txtnamabarang_EditValueChanged, raised
            // by the assignments below, skips isisatuan and isiakun.
            Koneksi.kodebarang = "";
            txtkodebarang.Text = "";
            lblnamabarang.Text = "";
            txtnamabarang.Text = "";
            txtqty.Text = Conversions.ToString(1);
            cbosatuan.Properties.Items.Clear();
            cbosatuan.Text = "";
            txtharga.Text = Conversions.ToString(0);
            txtdiskon1.Text = Conversions.ToString(0);
            txtdiskon2.Text = Conversions.ToString(0);
            txtdiskon3.Text = Conversions.ToString(0);
            txtpotongan.Text = Conversions.ToString(0);
            txttotal.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Stock check that runs only when Koneksi.cek1 is "1". It sums qtyk for the item and, when
        /// the stock is below the typed quantity, clears the item boxes and lblnamabarang; isitabel
        /// reads that label afterwards to decide whether to stop.
        /// </summary>
        public void cekqty()
        {
            decimal num = default;
            if (Operators.CompareString(Koneksi.cek1, "1", false) == 0)
            {
                try
                {
                    Koneksi.bukaDB();
                    Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                    Koneksi.sqlCommand.CommandType = CommandType.Text;
                    // Sums qtyk over all rows of the item, without filtering by unit.
                    Koneksi.sqlCommand.CommandText = "select sum(qtyk) as qtyk from vwpersediaanbaranghargabeli where kodebarang = @kodebarang group by kodebarang";
                    Koneksi.sqlCommand.Parameters.Clear();
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    // With no rows the stock stays 0, so any positive quantity is refused while a
                    // zero or negative quantity passes.
                    if (Koneksi.sqlReader.HasRows)
                    {
                        while (Koneksi.sqlReader.Read())
                        {
                            num = Conversions.ToDecimal(Koneksi.sqlReader["qtyk"]);
                        }
                    }

                    Koneksi.TutupDB();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    Koneksi.TutupDB();
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                    // On a query error the method returns before comparing, so the line is not
                    // blocked.
                    return;
                }

                // Example: stock 5 and quantity 6 gives 5 < 6, so the line is refused; a quantity
                // of 5 passes.
                if (decimal.Compare(num, Conversions.ToDecimal(txtqty.Text)) < 0)
                {
                    Interaction.MsgBox("Stock Tidak Mencukupi", MsgBoxStyle.Information, "Peringatan");
                    Koneksi.kodebarang = "";
                    txtkodebarang.Text = "";
                    txtnamabarang.Text = "";
                    lblnamabarang.Text = "";
                }
            }
        }

        /// <summary>
        /// Minimum-price check that runs only when Koneksi.cek3 is "1". It compares the item's
        /// hbkonversi with the typed price and, if the price is lower, resets it; isitabel carries
        /// on adding either way.
        /// </summary>
        public void cekharga()
        {
            decimal num = default;
            if (Operators.CompareString(Koneksi.cek3, "1", false) == 0)
            {
                try
                {
                    Koneksi.bukaDB();
                    Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                    Koneksi.sqlCommand.CommandType = CommandType.Text;
                    // No unit filter is used here, so with several unit rows the last one read
                    // wins.
                    Koneksi.sqlCommand.CommandText = "select hbkonversi from msbarangkonversi where kodebarang = @kodebarang";
                    Koneksi.sqlCommand.Parameters.Clear();
                    Koneksi.sqlCommand.Parameters.AddWithValue("@kodebarang", Koneksi.kodebarang);
                    Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                    if (Koneksi.sqlReader.HasRows)
                    {
                        while (Koneksi.sqlReader.Read())
                        {
                            num = Conversions.ToDecimal(Koneksi.sqlReader["hbkonversi"]);
                        }
                    }

                    Koneksi.TutupDB();
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    Koneksi.TutupDB();
                    Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                    ProjectData.ClearProjectError();
                    return;
                }

                // Example: hbkonversi 8000 and typed price 7500 shows the warning, sets txtharga
                // to 8000 and moves focus to txttotal.
                if (decimal.Compare(num, Conversions.ToDecimal(txtharga.Text)) > 0)
                {
                    Interaction.MsgBox("Harga Jual Terlalu Rendah", MsgBoxStyle.Information, "Peringatan");
                    txtharga.Text = Conversions.ToString(num);
                    txttotal.Focus();
                }
            }
        }

        private void SimpleButton2_Click(object sender, EventArgs e)
        {
            // Koneksi.transaksi is set to KASIR before the list opens.
            Koneksi.transaksi = "KASIR";
            cari_barang();
            My.MyProject.Forms.FLISTBARANGKASIR.Show();
            My.MyProject.Forms.FLISTBARANGKASIR.Focus();
        }

        private void SimpleButton4_Click(object sender, EventArgs e)
        {
            // ShowDialog blocks until the pending form closes. Disposing the default instance
            // means the next access through My.MyProject.Forms creates a fresh form.
            My.MyProject.Forms.FSIMPANPENDING.ShowDialog(this);
            My.MyProject.Forms.FSIMPANPENDING.Dispose();
        }

        private void SimpleButton5_Click(object sender, EventArgs e)
        {
            // Show on the default instance reuses the same FLISTPENDING while it exists; Focus
            // brings it forward if it is already open.
            My.MyProject.Forms.FLISTPENDING.Show();
            My.MyProject.Forms.FLISTPENDING.Focus();
        }

        private void SimpleButton6_Click(object sender, EventArgs e)
        {
            // Non-modal, so the cashier screen stays usable while the report is open.
            My.MyProject.Forms.FCETAKLAPORANPENJUALAN.Show();
            My.MyProject.Forms.FCETAKLAPORANPENJUALAN.Focus();
        }

        private void SimpleButton7_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.FCETAKPENJUALANPERITEM.Show();
            My.MyProject.Forms.FCETAKPENJUALANPERITEM.Focus();
        }

        private void SimpleButton1_Click(object sender, EventArgs e)
        {
            // TXTBIAYA is zeroed after Show, on the same default instance that was just shown.
            My.MyProject.Forms.FPENGEMBALIAN.Show();
            My.MyProject.Forms.FPENGEMBALIAN.Focus();
            My.MyProject.Forms.FPENGEMBALIAN.TXTBIAYA.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Fills the consultation lookup with today's and later registrations that have tiba = 'N'
        /// and no trsiheader row. A blank row is prepended so that the lookup can start with
        /// nothing chosen.
        /// </summary>
        public void isikonsultasi()
        {
            // This local dt hides the form's dt field, so the line-item table is not touched here.
            DataTable dt = new DataTable();
            try
            {
                Koneksi.bukaDB();
                Koneksi.ds = new DataSet();
                // The first SELECT makes a row of empty strings that UNION ALL puts in front of
                // the real registrations.
                Koneksi.tabel = "select '' as idpendaftaran, '' as tanggal, '' as kodepasien, '' as namapasien, '' as namadokter, '' as jam, '' as tiba union all select a.idpendaftaran, a.tanggal, a.kodepasien, a.namapasien, a.namadokter, a.jam, a.tiba from vwpendaftaranheader a left join trsiheader b on a.idpendaftaran = b.idpendaftaran where b.idpendaftaran is null and a.tanggal >= curdate() and a.tiba = 'N'";
                using (var mySqlDataAdapter = new MySqlDataAdapter(Koneksi.tabel, Koneksi.sqlConnection))
                {
                    mySqlDataAdapter.Fill(dt);
                }

                LookUpEdit look_at = lookupkonsultasi;
                look_at.Properties.DataSource = null;
                look_at.Properties.DataSource = dt;
                // Column 0 (idpendaftaran) is the value and column 3 (namapasien) is the text
                // shown; auto-search uses column 1, the date.
                look_at.Properties.ValueMember = dt.Columns[0].ColumnName;
                look_at.Properties.DisplayMember = dt.Columns[3].ColumnName;
                look_at.Properties.AutoSearchColumnIndex = 1;
                look_at.Properties.BestFitMode = BestFitMode.BestFitResizePopup;
                look_at.Properties.BestFit();
                // Index 0 picks the blank row, so the patient name starts empty.
                look_at.ItemIndex = 0;
                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Reads four sales account codes from mssetupakun in four separate queries, each in its
        /// own try block, so one failure does not skip the others. A query with no row leaves its
        /// field at the previous value.
        /// </summary>
        public void isiakunheader()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // The KODE AKUN BIAYA row goes to kodeakunbiaya; the last matching row wins.
                Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN BIAYA'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        kodeakunbiaya = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                    }
                }

                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // The KODE AKUN PPN row goes to kodeakunppn.
                Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN PPN'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        kodeakunppn = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                    }
                }

                Koneksi.TutupDB();
            }
            catch (Exception ex2)
            {
                ProjectData.SetProjectError(ex2);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex2.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // The KODE AKUN POTONGAN row goes to kodeakunpotongan, which data_record and
                // isitabel copy into rows.
                Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN POTONGAN'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        kodeakunpotongan = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                    }
                }

                Koneksi.TutupDB();
            }
            catch (Exception ex3)
            {
                ProjectData.SetProjectError(ex3);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex3.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }

            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // The KODE AKUN BAYAR row is stored in kodeakuntotal.
                Koneksi.sqlCommand.CommandText = "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN BAYAR'";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        kodeakuntotal = Conversions.ToString(Koneksi.sqlReader["kodeakun"]);
                    }
                }

                Koneksi.TutupDB();
            }
            catch (Exception ex4)
            {
                ProjectData.SetProjectError(ex4);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex4.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Builds the next sales code into kodekasir as SI, two-digit year, two-digit month, the
        /// last two characters of Form1.KODE.Caption and a six-digit counter. The counter follows
        /// the highest existing code of the current month.
        /// </summary>
        public void kodetransaksi()
        {
            try
            {
                string dateTime = Strings.Format(DateAndTime.Now, "MM");
                string dateTime2 = Strings.Format(DateAndTime.Now, "yy");
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                // Only the first six characters (SI plus year and month) are matched, so codes
                // with any caption suffix share one counter; the zero-padded right six characters
                // sort as text in number order.
                Koneksi.sqlCommand.CommandText = "Select * from trsiheader where left(kodesi, 6)= 'SI" + dateTime2 + dateTime + "' order by right(kodesi, 6) asc";
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    // Rows come in ascending counter order, so the code left after the loop is the
                    // highest.
                    while (Koneksi.sqlReader.Read())
                    {
                        kodekasir = Conversions.ToString(Koneksi.sqlReader["kodesi"]);
                    }

                    // Example: a last code ending in 000041 gives Val 41 + 1 = 42, which has
                    // length 2, so "0000" is added to make 000042.
                    kodekasir = Conversions.ToString(Conversion.Val(Strings.Right(kodekasir, 6)) + 1.0);
                    // The branches pad the counter to six digits; a counter of seven digits
                    // matches no branch, and kodekasir then holds only the bare number.
                    if (Strings.Len(kodekasir) == 1)
                    {
                        kodekasir = "SI" + dateTime2 + dateTime + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "00000" + kodekasir;
                    }
                    else if (Strings.Len(kodekasir) == 2)
                    {
                        kodekasir = "SI" + dateTime2 + dateTime + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "0000" + kodekasir;
                    }
                    else if (Strings.Len(kodekasir) == 3)
                    {
                        kodekasir = "SI" + dateTime2 + dateTime + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "000" + kodekasir;
                    }
                    else if (Strings.Len(kodekasir) == 4)
                    {
                        kodekasir = "SI" + dateTime2 + dateTime + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "00" + kodekasir;
                    }
                    else if (Strings.Len(kodekasir) == 5)
                    {
                        kodekasir = "SI" + dateTime2 + dateTime + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "0" + kodekasir;
                    }
                    else if (Strings.Len(kodekasir) == 6)
                    {
                        kodekasir = "SI" + dateTime2 + dateTime + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + kodekasir;
                    }
                }
                else
                {
                    // With no code yet this month, the counter starts at 000001.
                    kodekasir = "SI" + dateTime2 + dateTime + Strings.Right(My.MyProject.Forms.Form1.KODE.Caption, 2) + "000001";
                }

                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Runs once when the form is shown. It fills the header, loads consultations, builds the
        /// next code, hides the batch grid and creates the empty cart table with its summaries.
        /// </summary>
        private void FKASIR2_Load(object sender, EventArgs e)
        {
            ISIDATAPERUSAHAAN();
            isikonsultasi();
            kodetransaksi();
            LayoutControlItem28.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never;
            // Columns added with only a name are string columns, so every value, including
            // quantities and prices, is stored as text and converted where it is read.
            dt = new DataTable();
            // The column order here is the index order isitabel writes in dataRow2[0] to
            // dataRow2[18]; adding, removing or moving a column means changing those indexes too.
            dt.Columns.Add("No");
            dt.Columns.Add("kodebarang");
            dt.Columns.Add("namabarang");
            dt.Columns.Add("qty");
            dt.Columns.Add("satuan");
            dt.Columns.Add("hargasatuan");
            dt.Columns.Add("diskon1");
            dt.Columns.Add("diskon2");
            dt.Columns.Add("diskon3");
            dt.Columns.Add("potongan");
            dt.Columns.Add("TotalHarga");
            dt.Columns.Add("ppn");
            dt.Columns.Add("pajakdetail");
            dt.Columns.Add("kodeakunpenjualan");
            dt.Columns.Add("KodeAkunHPP");
            dt.Columns.Add("kodeakunpersediaan");
            dt.Columns.Add("konversi");
            dt.Columns.Add("hbkonversi");
            dt.Columns.Add("kodeakunpotongan");
            // Forces the grid to create its columns before any data source is bound, so
            // Columns["TotalHarga"] resolves on the next lines.
            GridControl1.ForceInitialize();
            // Turns off the footer that InitializeComponent switched on; the Sum summary is still
            // computed and read in code.
            GridView1.OptionsView.ShowFooter = false;
            // This becomes Summary[0] on the TotalHarga column, which isitabel and
            // GridControl1_DoubleClick read for the grand total.
            GridView1.Columns["TotalHarga"].Summary.Add(DevExpress.Data.SummaryItemType.Sum, "TotalHarga", "{0:n2}");
            GridView1.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "TotalHarga", GridView1.Columns["TotalHarga"], "{0:n2}");
            Read_only();
        }

        /// <summary>
        /// Adds the current entry to the cart. It needs a nonblank lblnamabarang, set by ISIDATA or
        /// by a double-click; after cekqty it checks the label again, because a refused stock check
        /// clears it.
        /// </summary>
        public void isitabel()
        {
            if (Operators.CompareString(lblnamabarang.Text, "", false) != 0)
            {
                cekqty();
                if (Operators.CompareString(lblnamabarang.Text, "", false) != 0)
                {
                    // The order matters: isikonversi resets the price and conversion values, the
                    // account methods fill the codes, hitungpajakdetail reads txttotal, and
                    // cekharga may raise txtharga last.
                    isikonversi();
                    isiakunheader();
                    isiakun();
                    hitungpajakdetail();
                    cekharga();
                    // A blank unit stops the add and moves focus to the unit box; the entry boxes
                    // keep their values.
                    if (Operators.CompareString(cbosatuan.Text, "", false) == 0)
                    {
                        Interaction.MsgBox("Satuan Kosong", MsgBoxStyle.Information, null);
                        cbosatuan.Focus();
                    }
                    else
                    {
                        IEnumerator enumerator = dt.Rows.GetEnumerator();
                        try
                        {
                            while (enumerator.MoveNext())
                            {
                                DataRow dataRow = (DataRow)enumerator.Current;
                                // A row counts as the same line when its stored code equals the
                                // upper-cased Koneksi.kodebarang and its unit equals
                                // cbosatuan.Text, both compared case-sensitively.
                                if (Operators.CompareString(dataRow["kodebarang"].ToString(), Strings.UCase(Koneksi.kodebarang), false) == 0 && Operators.CompareString(dataRow["satuan"].ToString(), cbosatuan.Text, false) == 0)
                                {
                                    // Merging adds the typed quantity to the row's quantity and
                                    // then recomputes TotalHarga with the row's unit price and the
                                    // discounts now in the boxes. The row's own discount and
                                    // potongan columns keep their earlier values.
                                    dataRow["qty"] = Conversions.ToDecimal(dataRow["qty"]) + Conversions.ToDecimal(txtqty.Text);
                                    decimal d = Conversions.ToDecimal(dataRow["qty"]) * Conversions.ToDecimal(dataRow["hargasatuan"]);
                                    decimal d2 = d * Conversions.ToDecimal(txtdiskon1.Text) / 100m;
                                    decimal d3 = (d - d2) * Conversions.ToDecimal(txtdiskon2.Text) / 100m;
                                    // Discounts stack, each on what is left, e.g. qty 5 × price
                                    // 10000 = 50000, 10% takes 5000, 5% of 45000 takes 2250, 0%
                                    // takes 0, and potongan 1000 leaves 41750.
                                    decimal d4 = (d - d2 - d3) * Conversions.ToDecimal(txtdiskon3.Text) / 100m;
                                    dataRow["TotalHarga"] = d - d2 - d3 - d4 - Conversions.ToDecimal(txtpotongan.Text);
                                    GridView1.RefreshData();
                                    TXTNILAITOTAL.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.Columns["TotalHarga"].Summary[0].SummaryValue));
                                    bersihdetail();
                                    // Returning inside the try still runs the finally, which
                                    // disposes the enumerator, so no new row is added after a
                                    // merge.
                                    return;
                                }
                            }
                        }
                        finally
                        {
                            if (enumerator is IDisposable)
                            {
                                (enumerator as IDisposable).Dispose();
                            }
                        }

                        DataRow dataRow2 = dt.NewRow();
                        // With an ungrouped grid the new position is the current row count plus
                        // one, e.g. 4 when three lines exist.
                        dataRow2[0] = GridView1.RowCount + 1;
                        dataRow2[1] = Koneksi.kodebarang;
                        dataRow2[2] = lblnamabarang.Text;
                        // Quantity, price, discounts and totals are stored exactly as the boxes
                        // show them, group separators included.
                        dataRow2[3] = txtqty.Text;
                        dataRow2[4] = cbosatuan.Text;
                        dataRow2[5] = txtharga.Text;
                        dataRow2[6] = txtdiskon1.Text;
                        dataRow2[7] = txtdiskon2.Text;
                        dataRow2[8] = txtdiskon3.Text;
                        dataRow2[9] = txtpotongan.Text;
                        dataRow2[10] = txttotal.Text;
                        dataRow2[11] = Koneksi.PPN;
                        dataRow2[12] = pajak_detail;
                        dataRow2[13] = kodeakunpenjualan;
                        dataRow2[14] = kodeakunhpp;
                        dataRow2[15] = kodeakunpersediaan;
                        dataRow2[16] = konversi;
                        dataRow2[17] = hbkonversi;
                        dataRow2[18] = kodeakunpotongan;
                        dt.Rows.Add(dataRow2);
                        // Binding again to the same dt is needed for the first line, when the grid
                        // has no data source yet.
                        GridControl1.DataSource = dt;
                        TXTNILAITOTAL.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.Columns["TotalHarga"].Summary[0].SummaryValue));
                        bersihdetail();
                    }
                }
            }
        }

        /// <summary>
        /// Looks up the item by the barcode typed in txtkodebarang and loads its code, name, unit,
        /// sell price HJ and PPN flag. A barcode with no match changes nothing, so the previous
        /// item's label stays.
        /// </summary>
        public void ISIDATA()
        {
            try
            {
                Koneksi.bukaDB();
                Koneksi.sqlCommand.Connection = Koneksi.sqlConnection;
                Koneksi.sqlCommand.CommandType = CommandType.Text;
                Koneksi.sqlCommand.CommandText = "select * from msbarang where barcode = @barcode";
                Koneksi.sqlCommand.Parameters.Clear();
                // The barcode is passed as a parameter, so any characters typed are matched
                // literally.
                Koneksi.sqlCommand.Parameters.AddWithValue("@barcode", txtkodebarang.Text);
                Koneksi.sqlReader = Koneksi.sqlCommand.ExecuteReader();
                if (Koneksi.sqlReader.HasRows)
                {
                    while (Koneksi.sqlReader.Read())
                    {
                        Koneksi.kodebarang = Conversions.ToString(Koneksi.sqlReader["kodebarang"]);
                        lblnamabarang.Text = Conversions.ToString(Koneksi.sqlReader["namabarang"]);
                        cbosatuan.Text = Conversions.ToString(Koneksi.sqlReader["satuan"]);
                        txtharga.Text = Conversions.ToString(Conversions.ToDecimal(Koneksi.sqlReader["HJ"]));
                        Koneksi.PPN = Conversions.ToString(Koneksi.sqlReader["ppn"]);
                    }
                    // txtnamabarang receives the item code, not the name; it is set after the loop
                    // so its change handler sees Koneksi.kodebarang already filled and loads units
                    // and accounts.
                    txtnamabarang.Text = Koneksi.kodebarang;
                }

                Koneksi.TutupDB();
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Koneksi.TutupDB();
                Interaction.MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, null);
                ProjectData.ClearProjectError();
            }
        }

        private void txtnamabarang_EditValueChanged(object sender, EventArgs e)
        {
            // After bersihdetail, Koneksi.kodebarang is empty, so clearing the box does not query
            // the database.
            if (Operators.CompareString(Koneksi.kodebarang, "", false) != 0)
            {
                isisatuan();
                isiakun();
            }
        }

        private void lookupkonsultasi_EditValueChanged(object sender, EventArgs e)
        {
            // For the blank first row namapasien is an empty string, so the name box is cleared.
            if (lookupkonsultasi.EditValue != null)
            {
                // GetSelectedDataRow returns a row of the lookup's DataTable, read here through
                // late binding by column name.
                TXTNAMAPASIEN.Text = NewLateBinding.LateIndexGet(lookupkonsultasi.GetSelectedDataRow(), new object[]
                {
                    "namapasien"
                }, null).ToString();
            }
        }

        private void txtqty_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter with no item chosen opens the item list instead of adding a line.
            if (e.KeyChar == '\r')
            {
                if (Operators.CompareString(txtnamabarang.Text, "", false) == 0)
                {
                    Koneksi.transaksi = "KASIR";
                    cari_barang();
                    My.MyProject.Forms.FLISTBARANGKASIR.Show();
                    My.MyProject.Forms.FLISTBARANGKASIR.Focus();
                }
                else
                {
                    isitabel();
                }
            }

            // Only digits, backspace, a leading minus and one decimal separator get through; Enter
            // itself reaches the default branch and is suppressed after the work above.
            char keyChar = e.KeyChar;
            switch (keyChar)
            {
                case '\b':
                case '0':
                case '1':
                case '2':
                case '3':
                case '4':
                case '5':
                case '6':
                case '7':
                case '8':
                case '9':
                    e.Handled = false;
                    break;
                case '-':
                    // A minus is accepted only while the box is empty, so "-5" can be typed but
                    // "5-" cannot.
                    e.Handled = (txtqty.Text.Contains("-") || Operators.CompareString(txtqty.Text, string.Empty, false) != 0);
                    break;
                default:
                    if (keyChar == Conversions.ToChar(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator))
                    {
                        // A second decimal separator is refused once the text already holds one.
                        e.Handled = txtqty.Text.Contains(Conversions.ToString(Conversions.ToChar(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)));
                    }
                    else if (keyChar == Conversions.ToChar(NumberFormatInfo.CurrentInfo.NumberGroupSeparator))
                    {
                        // The group-separator key is turned into the decimal separator, e.g. in
                        // en-US a typed comma enters a point.
                        e.KeyChar = Conversions.ToChar(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator);
                    }
                    else
                    {
                        e.Handled = true;
                    }

                    break;
            }
        }

        private void txtqty_KeyDown(object sender, KeyEventArgs e)
        {
            // F3 flips the sign, e.g. "3" becomes "-3" and "-3" becomes "3".
            if (e.KeyCode == Keys.F3)
            {
                txtqty.Text = Conversions.ToString(decimal.Negate(Conversions.ToDecimal(txtqty.Text)));
            }
        }

        private void txttotal_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter in the line total adds the line without the empty-name check the qty and price
            // boxes make.
            if (e.KeyChar == '\r')
            {
                isitabel();
            }
        }

        /// <summary>
        /// Takes the focused line out of the cart for editing: copies every field back into the
        /// entry boxes and form fields, deletes the row, renumbers, and updates the grand total.
        /// </summary>
        private void GridControl1_DoubleClick(object sender, EventArgs e)
        {
            // An empty grid only shows a message, because GetFocusedDataRow would return no row to
            // read.
            if (GridView1.RowCount == 0)
            {
                Interaction.MsgBox("Gridview dalam keadaan kosong!", MsgBoxStyle.Information, null);
                return;
            }

            // txtnamabarang is set before Koneksi.kodebarang, so its change handler sees the code
            // that was current before this line.
            txtnamabarang.Text = GridView1.GetFocusedDataRow()["namabarang"].ToString();
            Koneksi.kodebarang = GridView1.GetFocusedDataRow()["kodebarang"].ToString();
            txtkodebarang.Text = Koneksi.kodebarang;
            lblnamabarang.Text = GridView1.GetFocusedDataRow()["namabarang"].ToString();
            // Numeric texts go through ToDecimal so the boxes show plain numbers, e.g. "2" stays
            // "2".
            txtqty.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.GetFocusedDataRow()["qty"].ToString()));
            cbosatuan.Text = GridView1.GetFocusedDataRow()["satuan"].ToString();
            txtharga.Text = GridView1.GetFocusedDataRow()["hargasatuan"].ToString();
            txtdiskon1.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.GetFocusedDataRow()["diskon1"].ToString()));
            txtdiskon2.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.GetFocusedDataRow()["diskon2"].ToString()));
            txtdiskon3.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.GetFocusedDataRow()["diskon3"].ToString()));
            txtpotongan.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.GetFocusedDataRow()["potongan"].ToString()));
            txttotal.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.GetFocusedDataRow()["TotalHarga"].ToString()));
            Koneksi.PPN = GridView1.GetFocusedDataRow()["ppn"].ToString();
            pajak_detail = Conversions.ToDecimal(GridView1.GetFocusedDataRow()["pajakdetail"].ToString());
            kodeakunpenjualan = GridView1.GetFocusedDataRow()["kodeakunpenjualan"].ToString();
            kodeakunhpp = GridView1.GetFocusedDataRow()["KodeAkunHPP"].ToString();
            kodeakunpersediaan = GridView1.GetFocusedDataRow()["kodeakunpersediaan"].ToString();
            konversi = Conversions.ToDecimal(GridView1.GetFocusedDataRow()["konversi"].ToString());
            hbkonversi = Conversions.ToDecimal(GridView1.GetFocusedDataRow()["hbkonversi"].ToString());
            kodeakunpotongan = GridView1.GetFocusedDataRow()["kodeakunpotongan"].ToString();
            // The row is deleted only after every field is read, since GetFocusedDataRow is called
            // for each one.
            GridView1.DeleteRow(GridView1.FocusedRowHandle);
            // Renumbering closes the gap left by the deleted row before the total is read.
            hitunggrid();
            TXTNILAITOTAL.Text = Conversions.ToString(Conversions.ToDecimal(GridView1.Columns["TotalHarga"].Summary[0].SummaryValue));
        }

        private void txtharga_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                // With no item chosen, Enter moves focus to the name box instead of adding a line.
                if (Operators.CompareString(txtnamabarang.Text, "", false) == 0)
                {
                    txtnamabarang.Focus();
                    return;
                }

                isitabel();
            }
        }
    }
}
