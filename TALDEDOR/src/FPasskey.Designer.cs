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
    public partial class FPasskey : System.Windows.Forms.Form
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
            this.TextBox1 = new System.Windows.Forms.TextBox();
            this.Label1 = new System.Windows.Forms.Label();
            this.Button1 = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // TextBox1
            // 
            this.TextBox1.Location = new System.Drawing.Point(215, 60);
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.PasswordChar = Microsoft.VisualBasic.Strings.ChrW(88);
            this.TextBox1.Size = new System.Drawing.Size(283, 31);
            this.TextBox1.TabIndex = 0;
            // Label1
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(25, 63);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(111, 25);
            this.Label1.TabIndex = 1;
            this.Label1.Text = "Kode Unik";
            // 
            // Button1
            // 
            this.Button1.Location = new System.Drawing.Point(285, 128);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(213, 53);
            this.Button1.TabIndex = 2;
            this.Button1.Text = "Konfirm";
            this.Button1.UseVisualStyleBackColor = true;
            // 
            // FPasskey
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(12.0f, 25.0f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(520, 264);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.TextBox1);
            this.Name = "FPasskey";
            this.Text = "FPasskey";
            this.ResumeLayout(false);
            this.PerformLayout();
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
