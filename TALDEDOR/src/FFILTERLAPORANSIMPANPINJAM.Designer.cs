namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FFILTERLAPORANSIMPANPINJAM : global::DevExpress.XtraEditors.XtraForm
    {
        // Form overrides dispose to clean up the component list.
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components is not null)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private global::System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            NavBarGroup1 = new global::DevExpress.XtraNavBar.NavBarGroup();
            NavBarItem1 = new global::DevExpress.XtraNavBar.NavBarItem();
            NavBarItem2 = new global::DevExpress.XtraNavBar.NavBarItem();
            NavBarItem3 = new global::DevExpress.XtraNavBar.NavBarItem();
            NavBarGroup2 = new global::DevExpress.XtraNavBar.NavBarGroup();
            NavBarItem4 = new global::DevExpress.XtraNavBar.NavBarItem();
            NavBarItem5 = new global::DevExpress.XtraNavBar.NavBarItem();
            NavBarItem6 = new global::DevExpress.XtraNavBar.NavBarItem();
            NavBarControl1 = new global::DevExpress.XtraNavBar.NavBarControl();
            NavBarGroup3 = new global::DevExpress.XtraNavBar.NavBarGroup();
            NavBarItem7 = new global::DevExpress.XtraNavBar.NavBarItem();
            NavBarItem8 = new global::DevExpress.XtraNavBar.NavBarItem();
            CHANGGOTA = new global::System.Windows.Forms.CheckBox();
            Button2 = new global::System.Windows.Forms.Button();
            Button1 = new global::System.Windows.Forms.Button();
            LOOKUPANGGOTA = new global::DevExpress.XtraEditors.LookUpEdit();
            Label8 = new global::System.Windows.Forms.Label();
            Label7 = new global::System.Windows.Forms.Label();
            Label3 = new global::System.Windows.Forms.Label();
            Label2 = new global::System.Windows.Forms.Label();
            Label1 = new global::System.Windows.Forms.Label();
            SAMPAITANGGAL = new global::System.Windows.Forms.DateTimePicker();
            DRTANGGAL = new global::System.Windows.Forms.DateTimePicker();
            chpeminjam = new global::System.Windows.Forms.CheckBox();
            LOOKUPPEMINJAM = new global::DevExpress.XtraEditors.LookUpEdit();
            Label4 = new global::System.Windows.Forms.Label();
            CHUNITKERJA = new global::System.Windows.Forms.CheckBox();
            LOOKUPUNITKERJA = new global::DevExpress.XtraEditors.LookUpEdit();
            Label5 = new global::System.Windows.Forms.Label();
            ((global::System.ComponentModel.ISupportInitialize)NavBarControl1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)LOOKUPANGGOTA.Properties).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)LOOKUPPEMINJAM.Properties).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)LOOKUPUNITKERJA.Properties).BeginInit();
            SuspendLayout();
            // 
            // NavBarGroup1
            // 
            NavBarGroup1.Caption = "SIMPANAN";
            NavBarGroup1.Expanded = true;
            NavBarGroup1.ItemLinks.AddRange(new global::DevExpress.XtraNavBar.NavBarItemLink[] { new global::DevExpress.XtraNavBar.NavBarItemLink(NavBarItem1), new global::DevExpress.XtraNavBar.NavBarItemLink(NavBarItem2), new global::DevExpress.XtraNavBar.NavBarItemLink(NavBarItem3) });
            NavBarGroup1.Name = "NavBarGroup1";
            // 
            // NavBarItem1
            // 
            NavBarItem1.Caption = "LAPORAN SIMPANAN ANGGOTA";
            NavBarItem1.Name = "NavBarItem1";
            // 
            // NavBarItem2
            // 
            NavBarItem2.Caption = "LAPORAN TUNGGAKAN SIMPANAN ANGGOTA";
            NavBarItem2.Name = "NavBarItem2";
            // 
            // NavBarItem3
            // 
            NavBarItem3.Caption = "LAPORAN SALDO SIMPANAN ANGGOTA";
            NavBarItem3.Name = "NavBarItem3";
            // 
            // NavBarGroup2
            // 
            NavBarGroup2.Caption = "PINJAMAN";
            NavBarGroup2.Expanded = true;
            NavBarGroup2.ItemLinks.AddRange(new global::DevExpress.XtraNavBar.NavBarItemLink[] { new global::DevExpress.XtraNavBar.NavBarItemLink(NavBarItem4), new global::DevExpress.XtraNavBar.NavBarItemLink(NavBarItem5), new global::DevExpress.XtraNavBar.NavBarItemLink(NavBarItem6) });
            NavBarGroup2.Name = "NavBarGroup2";
            // 
            // NavBarItem4
            // 
            NavBarItem4.Caption = "LAPORAN PINJAMAN";
            NavBarItem4.Name = "NavBarItem4";
            // 
            // NavBarItem5
            // 
            NavBarItem5.Caption = "LAPORAN TUNGGAKAN PINJAMAN";
            NavBarItem5.Name = "NavBarItem5";
            // 
            // NavBarItem6
            // 
            NavBarItem6.Caption = "LAPORAN PEMBAYARAN ANGSURAN";
            NavBarItem6.Name = "NavBarItem6";
            // 
            // NavBarControl1
            // 
            NavBarControl1.ActiveGroup = NavBarGroup2;
            NavBarControl1.Dock = global::System.Windows.Forms.DockStyle.Left;
            NavBarControl1.Groups.AddRange(new global::DevExpress.XtraNavBar.NavBarGroup[] { NavBarGroup1, NavBarGroup2, NavBarGroup3 });
            NavBarControl1.Items.AddRange(new global::DevExpress.XtraNavBar.NavBarItem[] { NavBarItem1, NavBarItem2, NavBarItem3, NavBarItem4, NavBarItem5, NavBarItem6, NavBarItem7, NavBarItem8 });
            NavBarControl1.Location = new global::System.Drawing.Point(0, 0);
            NavBarControl1.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            NavBarControl1.Name = "NavBarControl1";
            NavBarControl1.OptionsNavPane.ExpandedWidth = 409;
            NavBarControl1.Size = new global::System.Drawing.Size(409, 600);
            NavBarControl1.TabIndex = 46;
            NavBarControl1.Text = "PEMBELIAN";
            // 
            // NavBarGroup3
            // 
            NavBarGroup3.Caption = "DENDA";
            NavBarGroup3.Expanded = true;
            NavBarGroup3.ItemLinks.AddRange(new global::DevExpress.XtraNavBar.NavBarItemLink[] { new global::DevExpress.XtraNavBar.NavBarItemLink(NavBarItem7), new global::DevExpress.XtraNavBar.NavBarItemLink(NavBarItem8) });
            NavBarGroup3.Name = "NavBarGroup3";
            // 
            // NavBarItem7
            // 
            NavBarItem7.Caption = "LAPORAN DENDA";
            NavBarItem7.Name = "NavBarItem7";
            // 
            // NavBarItem8
            // 
            NavBarItem8.Caption = "LAPORAN PEMBAYARAN DENDA";
            NavBarItem8.Name = "NavBarItem8";
            // 
            // CHANGGOTA
            // 
            CHANGGOTA.AutoSize = true;
            CHANGGOTA.Enabled = false;
            CHANGGOTA.Location = new global::System.Drawing.Point(484, 41);
            CHANGGOTA.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            CHANGGOTA.Name = "CHANGGOTA";
            CHANGGOTA.Size = new global::System.Drawing.Size(91, 21);
            CHANGGOTA.TabIndex = 90;
            CHANGGOTA.Text = "ANGGOTA";
            CHANGGOTA.UseVisualStyleBackColor = true;
            // 
            // Button2
            // 
            Button2.Location = new global::System.Drawing.Point(844, 349);
            Button2.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            Button2.Name = "Button2";
            Button2.Size = new global::System.Drawing.Size(98, 42);
            Button2.TabIndex = 100;
            Button2.Text = "KELUAR";
            Button2.UseVisualStyleBackColor = true;
            // 
            // Button1
            // 
            Button1.Location = new global::System.Drawing.Point(484, 349);
            Button1.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            Button1.Name = "Button1";
            Button1.Size = new global::System.Drawing.Size(98, 42);
            Button1.TabIndex = 99;
            Button1.Text = "PREVIEW";
            Button1.UseVisualStyleBackColor = true;
            // 
            // LOOKUPANGGOTA
            // 
            LOOKUPANGGOTA.Enabled = false;
            LOOKUPANGGOTA.Location = new global::System.Drawing.Point(692, 42);
            LOOKUPANGGOTA.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            LOOKUPANGGOTA.Name = "LOOKUPANGGOTA";
            LOOKUPANGGOTA.Properties.Buttons.AddRange(new global::DevExpress.XtraEditors.Controls.EditorButton[] { new global::DevExpress.XtraEditors.Controls.EditorButton(global::DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            LOOKUPANGGOTA.Size = new global::System.Drawing.Size(250, 22);
            LOOKUPANGGOTA.TabIndex = 98;
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Location = new global::System.Drawing.Point(656, 291);
            Label8.Margin = new global::System.Windows.Forms.Padding(2, 0, 2, 0);
            Label8.Name = "Label8";
            Label8.Size = new global::System.Drawing.Size(18, 17);
            Label8.TabIndex = 97;
            Label8.Text = "::";
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new global::System.Drawing.Point(656, 260);
            Label7.Margin = new global::System.Windows.Forms.Padding(2, 0, 2, 0);
            Label7.Name = "Label7";
            Label7.Size = new global::System.Drawing.Size(18, 17);
            Label7.TabIndex = 96;
            Label7.Text = "::";
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new global::System.Drawing.Point(655, 44);
            Label3.Margin = new global::System.Windows.Forms.Padding(2, 0, 2, 0);
            Label3.Name = "Label3";
            Label3.Size = new global::System.Drawing.Size(18, 17);
            Label3.TabIndex = 95;
            Label3.Text = "::";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new global::System.Drawing.Point(481, 291);
            Label2.Margin = new global::System.Windows.Forms.Padding(2, 0, 2, 0);
            Label2.Name = "Label2";
            Label2.Size = new global::System.Drawing.Size(116, 17);
            Label2.TabIndex = 94;
            Label2.Text = "SAMPAI TANGGAL";
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new global::System.Drawing.Point(481, 260);
            Label1.Margin = new global::System.Windows.Forms.Padding(2, 0, 2, 0);
            Label1.Name = "Label1";
            Label1.Size = new global::System.Drawing.Size(105, 17);
            Label1.TabIndex = 93;
            Label1.Text = "DARI TANGGAL ";
            // 
            // SAMPAITANGGAL
            // 
            SAMPAITANGGAL.Format = global::System.Windows.Forms.DateTimePickerFormat.Short;
            SAMPAITANGGAL.Location = new global::System.Drawing.Point(693, 286);
            SAMPAITANGGAL.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            SAMPAITANGGAL.Name = "SAMPAITANGGAL";
            SAMPAITANGGAL.Size = new global::System.Drawing.Size(251, 23);
            SAMPAITANGGAL.TabIndex = 92;
            // 
            // DRTANGGAL
            // 
            DRTANGGAL.Format = global::System.Windows.Forms.DateTimePickerFormat.Short;
            DRTANGGAL.Location = new global::System.Drawing.Point(693, 255);
            DRTANGGAL.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            DRTANGGAL.Name = "DRTANGGAL";
            DRTANGGAL.Size = new global::System.Drawing.Size(251, 23);
            DRTANGGAL.TabIndex = 91;
            // 
            // chpeminjam
            // 
            chpeminjam.AutoSize = true;
            chpeminjam.Enabled = false;
            chpeminjam.Location = new global::System.Drawing.Point(484, 69);
            chpeminjam.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            chpeminjam.Name = "chpeminjam";
            chpeminjam.Size = new global::System.Drawing.Size(93, 21);
            chpeminjam.TabIndex = 101;
            chpeminjam.Text = "PEMINJAM";
            chpeminjam.UseVisualStyleBackColor = true;
            // 
            // LOOKUPPEMINJAM
            // 
            LOOKUPPEMINJAM.Enabled = false;
            LOOKUPPEMINJAM.Location = new global::System.Drawing.Point(692, 70);
            LOOKUPPEMINJAM.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            LOOKUPPEMINJAM.Name = "LOOKUPPEMINJAM";
            LOOKUPPEMINJAM.Properties.Buttons.AddRange(new global::DevExpress.XtraEditors.Controls.EditorButton[] { new global::DevExpress.XtraEditors.Controls.EditorButton(global::DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            LOOKUPPEMINJAM.Size = new global::System.Drawing.Size(250, 22);
            LOOKUPPEMINJAM.TabIndex = 103;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new global::System.Drawing.Point(655, 72);
            Label4.Margin = new global::System.Windows.Forms.Padding(2, 0, 2, 0);
            Label4.Name = "Label4";
            Label4.Size = new global::System.Drawing.Size(18, 17);
            Label4.TabIndex = 102;
            Label4.Text = "::";
            // 
            // CHUNITKERJA
            // 
            CHUNITKERJA.AutoSize = true;
            CHUNITKERJA.Enabled = false;
            CHUNITKERJA.Location = new global::System.Drawing.Point(484, 97);
            CHUNITKERJA.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            CHUNITKERJA.Name = "CHUNITKERJA";
            CHUNITKERJA.Size = new global::System.Drawing.Size(103, 21);
            CHUNITKERJA.TabIndex = 104;
            CHUNITKERJA.Text = "UNIT KERJA";
            CHUNITKERJA.UseVisualStyleBackColor = true;
            // 
            // LOOKUPUNITKERJA
            // 
            LOOKUPUNITKERJA.AllowDrop = true;
            LOOKUPUNITKERJA.Enabled = false;
            LOOKUPUNITKERJA.Location = new global::System.Drawing.Point(692, 98);
            LOOKUPUNITKERJA.Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            LOOKUPUNITKERJA.Name = "LOOKUPUNITKERJA";
            LOOKUPUNITKERJA.Properties.Buttons.AddRange(new global::DevExpress.XtraEditors.Controls.EditorButton[] { new global::DevExpress.XtraEditors.Controls.EditorButton(global::DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            LOOKUPUNITKERJA.Size = new global::System.Drawing.Size(250, 22);
            LOOKUPUNITKERJA.TabIndex = 106;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new global::System.Drawing.Point(655, 100);
            Label5.Margin = new global::System.Windows.Forms.Padding(2, 0, 2, 0);
            Label5.Name = "Label5";
            Label5.Size = new global::System.Drawing.Size(18, 17);
            Label5.TabIndex = 105;
            Label5.Text = "::";
            // 
            // FFILTERLAPORANSIMPANPINJAM
            // 
            AutoScaleDimensions = new global::System.Drawing.SizeF(7F, 16F);
            AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new global::System.Drawing.Size(1053, 600);
            Controls.Add(CHUNITKERJA);
            Controls.Add(LOOKUPUNITKERJA);
            Controls.Add(Label5);
            Controls.Add(chpeminjam);
            Controls.Add(LOOKUPPEMINJAM);
            Controls.Add(Label4);
            Controls.Add(CHANGGOTA);
            Controls.Add(Button2);
            Controls.Add(Button1);
            Controls.Add(LOOKUPANGGOTA);
            Controls.Add(Label8);
            Controls.Add(Label7);
            Controls.Add(Label3);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Controls.Add(SAMPAITANGGAL);
            Controls.Add(DRTANGGAL);
            Controls.Add(NavBarControl1);
            Margin = new global::System.Windows.Forms.Padding(2, 3, 2, 3);
            Name = "FFILTERLAPORANSIMPANPINJAM";
            Text = "FILTER LAPORAN SIMPAN PINJAM";
            ((global::System.ComponentModel.ISupportInitialize)NavBarControl1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)LOOKUPANGGOTA.Properties).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)LOOKUPPEMINJAM.Properties).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)LOOKUPUNITKERJA.Properties).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarGroup1")]
        private global::DevExpress.XtraNavBar.NavBarGroup _NavBarGroup1;

        internal virtual global::DevExpress.XtraNavBar.NavBarGroup NavBarGroup1
        {
            get
            {
                return _NavBarGroup1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _NavBarGroup1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarGroup2")]
        private global::DevExpress.XtraNavBar.NavBarGroup _NavBarGroup2;

        internal virtual global::DevExpress.XtraNavBar.NavBarGroup NavBarGroup2
        {
            get
            {
                return _NavBarGroup2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _NavBarGroup2 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarControl1")]
        private global::DevExpress.XtraNavBar.NavBarControl _NavBarControl1;

        internal virtual global::DevExpress.XtraNavBar.NavBarControl NavBarControl1
        {
            get
            {
                return _NavBarControl1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _NavBarControl1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarItem1")]
        private global::DevExpress.XtraNavBar.NavBarItem _NavBarItem1;

        internal virtual global::DevExpress.XtraNavBar.NavBarItem NavBarItem1
        {
            get
            {
                return _NavBarItem1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _NavBarItem1_LinkClicked = new global::DevExpress.XtraNavBar.NavBarLinkEventHandler(NavBarItem1_LinkClicked);
                if (_NavBarItem1 is not null)
                {
                    _NavBarItem1.LinkClicked -= _NavBarItem1_LinkClicked;
                }

                _NavBarItem1 = value;
                if (_NavBarItem1 is not null)
                {
                    _NavBarItem1.LinkClicked += _NavBarItem1_LinkClicked;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarItem2")]
        private global::DevExpress.XtraNavBar.NavBarItem _NavBarItem2;

        internal virtual global::DevExpress.XtraNavBar.NavBarItem NavBarItem2
        {
            get
            {
                return _NavBarItem2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _NavBarItem2_LinkClicked = new global::DevExpress.XtraNavBar.NavBarLinkEventHandler(NavBarItem2_LinkClicked);
                if (_NavBarItem2 is not null)
                {
                    _NavBarItem2.LinkClicked -= _NavBarItem2_LinkClicked;
                }

                _NavBarItem2 = value;
                if (_NavBarItem2 is not null)
                {
                    _NavBarItem2.LinkClicked += _NavBarItem2_LinkClicked;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarItem3")]
        private global::DevExpress.XtraNavBar.NavBarItem _NavBarItem3;

        internal virtual global::DevExpress.XtraNavBar.NavBarItem NavBarItem3
        {
            get
            {
                return _NavBarItem3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _NavBarItem3_LinkClicked = new global::DevExpress.XtraNavBar.NavBarLinkEventHandler(NavBarItem3_LinkClicked);
                if (_NavBarItem3 is not null)
                {
                    _NavBarItem3.LinkClicked -= _NavBarItem3_LinkClicked;
                }

                _NavBarItem3 = value;
                if (_NavBarItem3 is not null)
                {
                    _NavBarItem3.LinkClicked += _NavBarItem3_LinkClicked;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarItem4")]
        private global::DevExpress.XtraNavBar.NavBarItem _NavBarItem4;

        internal virtual global::DevExpress.XtraNavBar.NavBarItem NavBarItem4
        {
            get
            {
                return _NavBarItem4;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _NavBarItem4_LinkClicked = new global::DevExpress.XtraNavBar.NavBarLinkEventHandler(NavBarItem4_LinkClicked);
                if (_NavBarItem4 is not null)
                {
                    _NavBarItem4.LinkClicked -= _NavBarItem4_LinkClicked;
                }

                _NavBarItem4 = value;
                if (_NavBarItem4 is not null)
                {
                    _NavBarItem4.LinkClicked += _NavBarItem4_LinkClicked;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarItem5")]
        private global::DevExpress.XtraNavBar.NavBarItem _NavBarItem5;

        internal virtual global::DevExpress.XtraNavBar.NavBarItem NavBarItem5
        {
            get
            {
                return _NavBarItem5;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _NavBarItem5_LinkClicked = new global::DevExpress.XtraNavBar.NavBarLinkEventHandler(NavBarItem5_LinkClicked);
                if (_NavBarItem5 is not null)
                {
                    _NavBarItem5.LinkClicked -= _NavBarItem5_LinkClicked;
                }

                _NavBarItem5 = value;
                if (_NavBarItem5 is not null)
                {
                    _NavBarItem5.LinkClicked += _NavBarItem5_LinkClicked;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarItem6")]
        private global::DevExpress.XtraNavBar.NavBarItem _NavBarItem6;

        internal virtual global::DevExpress.XtraNavBar.NavBarItem NavBarItem6
        {
            get
            {
                return _NavBarItem6;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _NavBarItem6_LinkClicked = new global::DevExpress.XtraNavBar.NavBarLinkEventHandler(NavBarItem6_LinkClicked);
                if (_NavBarItem6 is not null)
                {
                    _NavBarItem6.LinkClicked -= _NavBarItem6_LinkClicked;
                }

                _NavBarItem6 = value;
                if (_NavBarItem6 is not null)
                {
                    _NavBarItem6.LinkClicked += _NavBarItem6_LinkClicked;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarGroup3")]
        private global::DevExpress.XtraNavBar.NavBarGroup _NavBarGroup3;

        internal virtual global::DevExpress.XtraNavBar.NavBarGroup NavBarGroup3
        {
            get
            {
                return _NavBarGroup3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _NavBarGroup3 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarItem7")]
        private global::DevExpress.XtraNavBar.NavBarItem _NavBarItem7;

        internal virtual global::DevExpress.XtraNavBar.NavBarItem NavBarItem7
        {
            get
            {
                return _NavBarItem7;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _NavBarItem7_LinkClicked = new global::DevExpress.XtraNavBar.NavBarLinkEventHandler(NavBarItem7_LinkClicked);
                if (_NavBarItem7 is not null)
                {
                    _NavBarItem7.LinkClicked -= _NavBarItem7_LinkClicked;
                }

                _NavBarItem7 = value;
                if (_NavBarItem7 is not null)
                {
                    _NavBarItem7.LinkClicked += _NavBarItem7_LinkClicked;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("NavBarItem8")]
        private global::DevExpress.XtraNavBar.NavBarItem _NavBarItem8;

        internal virtual global::DevExpress.XtraNavBar.NavBarItem NavBarItem8
        {
            get
            {
                return _NavBarItem8;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _NavBarItem8_LinkClicked = new global::DevExpress.XtraNavBar.NavBarLinkEventHandler(NavBarItem8_LinkClicked);
                if (_NavBarItem8 is not null)
                {
                    _NavBarItem8.LinkClicked -= _NavBarItem8_LinkClicked;
                }

                _NavBarItem8 = value;
                if (_NavBarItem8 is not null)
                {
                    _NavBarItem8.LinkClicked += _NavBarItem8_LinkClicked;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("CHANGGOTA")]
        private global::System.Windows.Forms.CheckBox _CHANGGOTA;

        internal virtual global::System.Windows.Forms.CheckBox CHANGGOTA
        {
            get
            {
                return _CHANGGOTA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _CHANGGOTA_CheckedChanged = new global::System.EventHandler(CHANGGOTA_CheckedChanged);
                if (_CHANGGOTA is not null)
                {
                    _CHANGGOTA.CheckedChanged -= _CHANGGOTA_CheckedChanged;
                }

                _CHANGGOTA = value;
                if (_CHANGGOTA is not null)
                {
                    _CHANGGOTA.CheckedChanged += _CHANGGOTA_CheckedChanged;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Button2")]
        private global::System.Windows.Forms.Button _Button2;

        internal virtual global::System.Windows.Forms.Button Button2
        {
            get
            {
                return _Button2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Button2 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Button1")]
        private global::System.Windows.Forms.Button _Button1;

        internal virtual global::System.Windows.Forms.Button Button1
        {
            get
            {
                return _Button1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _Button1_Click = new global::System.EventHandler(Button1_Click);
                if (_Button1 is not null)
                {
                    _Button1.Click -= _Button1_Click;
                }

                _Button1 = value;
                if (_Button1 is not null)
                {
                    _Button1.Click += _Button1_Click;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LOOKUPANGGOTA")]
        private global::DevExpress.XtraEditors.LookUpEdit _LOOKUPANGGOTA;

        internal virtual global::DevExpress.XtraEditors.LookUpEdit LOOKUPANGGOTA
        {
            get
            {
                return _LOOKUPANGGOTA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _LOOKUPANGGOTA = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label8")]
        private global::System.Windows.Forms.Label _Label8;

        internal virtual global::System.Windows.Forms.Label Label8
        {
            get
            {
                return _Label8;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label8 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label7")]
        private global::System.Windows.Forms.Label _Label7;

        internal virtual global::System.Windows.Forms.Label Label7
        {
            get
            {
                return _Label7;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label3")]
        private global::System.Windows.Forms.Label _Label3;

        internal virtual global::System.Windows.Forms.Label Label3
        {
            get
            {
                return _Label3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label2")]
        private global::System.Windows.Forms.Label _Label2;

        internal virtual global::System.Windows.Forms.Label Label2
        {
            get
            {
                return _Label2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label1")]
        private global::System.Windows.Forms.Label _Label1;

        internal virtual global::System.Windows.Forms.Label Label1
        {
            get
            {
                return _Label1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("SAMPAITANGGAL")]
        private global::System.Windows.Forms.DateTimePicker _SAMPAITANGGAL;

        internal virtual global::System.Windows.Forms.DateTimePicker SAMPAITANGGAL
        {
            get
            {
                return _SAMPAITANGGAL;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SAMPAITANGGAL = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("DRTANGGAL")]
        private global::System.Windows.Forms.DateTimePicker _DRTANGGAL;

        internal virtual global::System.Windows.Forms.DateTimePicker DRTANGGAL
        {
            get
            {
                return _DRTANGGAL;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _DRTANGGAL = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("chpeminjam")]
        private global::System.Windows.Forms.CheckBox _chpeminjam;

        internal virtual global::System.Windows.Forms.CheckBox chpeminjam
        {
            get
            {
                return _chpeminjam;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _chpeminjam_CheckedChanged = new global::System.EventHandler(chpeminjam_CheckedChanged);
                if (_chpeminjam is not null)
                {
                    _chpeminjam.CheckedChanged -= _chpeminjam_CheckedChanged;
                }

                _chpeminjam = value;
                if (_chpeminjam is not null)
                {
                    _chpeminjam.CheckedChanged += _chpeminjam_CheckedChanged;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LOOKUPPEMINJAM")]
        private global::DevExpress.XtraEditors.LookUpEdit _LOOKUPPEMINJAM;

        internal virtual global::DevExpress.XtraEditors.LookUpEdit LOOKUPPEMINJAM
        {
            get
            {
                return _LOOKUPPEMINJAM;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _LOOKUPPEMINJAM = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label4")]
        private global::System.Windows.Forms.Label _Label4;

        internal virtual global::System.Windows.Forms.Label Label4
        {
            get
            {
                return _Label4;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("CHUNITKERJA")]
        private global::System.Windows.Forms.CheckBox _CHUNITKERJA;

        internal virtual global::System.Windows.Forms.CheckBox CHUNITKERJA
        {
            get
            {
                return _CHUNITKERJA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var _CHUNITKERJA_CheckedChanged = new global::System.EventHandler(CHUNITKERJA_CheckedChanged);
                if (_CHUNITKERJA is not null)
                {
                    _CHUNITKERJA.CheckedChanged -= _CHUNITKERJA_CheckedChanged;
                }

                _CHUNITKERJA = value;
                if (_CHUNITKERJA is not null)
                {
                    _CHUNITKERJA.CheckedChanged += _CHUNITKERJA_CheckedChanged;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LOOKUPUNITKERJA")]
        private global::DevExpress.XtraEditors.LookUpEdit _LOOKUPUNITKERJA;

        internal virtual global::DevExpress.XtraEditors.LookUpEdit LOOKUPUNITKERJA
        {
            get
            {
                return _LOOKUPUNITKERJA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _LOOKUPUNITKERJA = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label5")]
        private global::System.Windows.Forms.Label _Label5;

        internal virtual global::System.Windows.Forms.Label Label5
        {
            get
            {
                return _Label5;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }
    }
}
