using System;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data;

namespace TALDEDOR
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FSETUPWA : System.Windows.Forms.Form
    {
        // Form overrides dispose to clean up the component list.
        [DebuggerNonUserCode()]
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

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.chauto = new System.Windows.Forms.CheckBox();
            this.Label1 = new System.Windows.Forms.Label();
            this.chnama = new System.Windows.Forms.CheckBox();
            this.chalamat = new System.Windows.Forms.CheckBox();
            this.TextBox1 = new System.Windows.Forms.TextBox();
            this.TextBox2 = new System.Windows.Forms.TextBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.Label10 = new System.Windows.Forms.Label();
            this.Button2 = new System.Windows.Forms.Button();
            this.Button1 = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // chauto
            // 
            this.chauto.AutoSize = true;
            this.chauto.Location = new System.Drawing.Point(22, 25);
            this.chauto.Name = "chauto";
            this.chauto.Size = new System.Drawing.Size(185, 24);
            this.chauto.TabIndex = 0;
            this.chauto.Text = "AUTO WA PELANGGAN";
            this.chauto.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(18, 160);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(122, 20);
            this.Label1.TabIndex = 1;
            this.Label1.Text = "HEADER PESAN :";
            // 
            // chnama
            // 
            this.chnama.AutoSize = true;
            this.chnama.Location = new System.Drawing.Point(22, 55);
            this.chnama.Name = "chnama";
            this.chnama.Size = new System.Drawing.Size(268, 24);
            this.chnama.TabIndex = 2;
            this.chnama.Text = "MUNCULKAN NAMA PERUSAHAAN";
            this.chnama.UseVisualStyleBackColor = true;
            // 
            // chalamat
            // 
            this.chalamat.AutoSize = true;
            this.chalamat.Location = new System.Drawing.Point(22, 85);
            this.chalamat.Name = "chalamat";
            this.chalamat.Size = new System.Drawing.Size(182, 24);
            this.chalamat.TabIndex = 3;
            this.chalamat.Text = "MUNCULKAN ALAMAT";
            this.chalamat.UseVisualStyleBackColor = true;
            // 
            // TextBox1
            // 
            this.TextBox1.Location = new System.Drawing.Point(158, 160);
            this.TextBox1.Multiline = true;
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new System.Drawing.Size(465, 141);
            this.TextBox1.TabIndex = 4;
            // 
            // TextBox2
            // 
            this.TextBox2.Location = new System.Drawing.Point(158, 316);
            this.TextBox2.Multiline = true;
            this.TextBox2.Name = "TextBox2";
            this.TextBox2.Size = new System.Drawing.Size(465, 141);
            this.TextBox2.TabIndex = 6;
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(18, 316);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(129, 20);
            this.Label2.TabIndex = 5;
            this.Label2.Text = "AKHIRAN PESAN :";
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.Location = new System.Drawing.Point(18, 472);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(519, 20);
            this.Label10.TabIndex = 16;
            this.Label10.Text = "*) JIKA INGIN MENGGUNAKAN ENTER MAKA KETIKKAN %0a DIAHIRAN LINE";
            // 
            // Button2
            // 
            this.Button2.BackColor = System.Drawing.Color.Red;
            this.Button2.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Button2.ForeColor = System.Drawing.Color.White;
            this.Button2.Location = new System.Drawing.Point(490, 495);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(109, 50);
            this.Button2.TabIndex = 18;
            this.Button2.Text = "KELUAR";
            this.Button2.UseVisualStyleBackColor = false;
            // 
            // Button1
            // 
            this.Button1.BackColor = System.Drawing.Color.Blue;
            this.Button1.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Button1.ForeColor = System.Drawing.Color.White;
            this.Button1.Location = new System.Drawing.Point(76, 495);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(109, 50);
            this.Button1.TabIndex = 17;
            this.Button1.Text = "KIRIM";
            this.Button1.UseVisualStyleBackColor = false;
            // 
            // FSETUPWA
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(8F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.White;
            this.ClientSize = new System.Drawing.Size(671, 562);
            this.Controls.Add(this.Button2);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.Label10);
            this.Controls.Add(this.TextBox2);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.TextBox1);
            this.Controls.Add(this.chalamat);
            this.Controls.Add(this.chnama);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.chauto);
            this.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Margin = new System.Windows.Forms.Padding(3, 4, 3, 4);
            this.Name = "FSETUPWA";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "SETUP WA";
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        private CheckBox _chauto;

        internal virtual CheckBox chauto
        {
            get
            {
                return _chauto;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = chauto_CheckedChanged;
                if (_chauto != null)
                {
                    _chauto.CheckedChanged -= eventHandler;
                }

                _chauto = value;
                if (_chauto != null)
                {
                    _chauto.CheckedChanged += eventHandler;
                }
            }
        }

        private Label _Label1;

        internal virtual Label Label1
        {
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private CheckBox _chnama;

        internal virtual CheckBox chnama
        {
            get
            {
                return _chnama;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = chnama_CheckedChanged;
                if (_chnama != null)
                {
                    _chnama.CheckedChanged -= eventHandler;
                }

                _chnama = value;
                if (_chnama != null)
                {
                    _chnama.CheckedChanged += eventHandler;
                }
            }
        }

        private CheckBox _chalamat;

        internal virtual CheckBox chalamat
        {
            get
            {
                return _chalamat;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = chalamat_CheckedChanged;
                if (_chalamat != null)
                {
                    _chalamat.CheckedChanged -= eventHandler;
                }

                _chalamat = value;
                if (_chalamat != null)
                {
                    _chalamat.CheckedChanged += eventHandler;
                }
            }
        }

        private TextBox _TextBox1;

        internal virtual TextBox TextBox1
        {
            get
            {
                return _TextBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox1 = value;
            }
        }

        private TextBox _TextBox2;

        internal virtual TextBox TextBox2
        {
            get
            {
                return _TextBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox2 = value;
            }
        }

        private Label _Label2;

        internal virtual Label Label2
        {
            get
            {
                return _Label2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private Label _Label10;

        internal virtual Label Label10
        {
            get
            {
                return _Label10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }

        private Button _Button2;

        internal virtual Button Button2
        {
            get
            {
                return _Button2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = Button2_Click;
                if (_Button2 != null)
                {
                    _Button2.Click -= eventHandler;
                }

                _Button2 = value;
                if (_Button2 != null)
                {
                    _Button2.Click += eventHandler;
                }
            }
        }

        private Button _Button1;

        internal virtual Button Button1
        {
            get
            {
                return _Button1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = Button1_Click;
                if (_Button1 != null)
                {
                    _Button1.Click -= eventHandler;
                }

                _Button1 = value;
                if (_Button1 != null)
                {
                    _Button1.Click += eventHandler;
                }
            }
        }
    }
}
