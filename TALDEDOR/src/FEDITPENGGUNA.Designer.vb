Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEDITPENGGUNA
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtkodepengguna = New DevExpress.XtraEditors.TextEdit()
        Me.txtnamapengguna = New DevExpress.XtraEditors.TextEdit()
        Me.txtpassword = New System.Windows.Forms.TextBox()
        Me.cbohakakses = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lookupdivisi = New DevExpress.XtraEditors.LookUpEdit()
        Me.btnsimpan = New DevExpress.XtraEditors.SimpleButton()
        Me.btnkeluar = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "KODE PENGGUNA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "NAMA PENGGUNA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "PASSWORD"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "HAK AKSES"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "DIVISI"
        '
        'txtkodepengguna
        '
        Me.txtkodepengguna.Location = New System.Drawing.Point(150, 20)
        Me.txtkodepengguna.Name = "txtkodepengguna"
        Me.txtkodepengguna.Size = New System.Drawing.Size(200, 22)
        Me.txtkodepengguna.TabIndex = 0
        '
        'txtnamapengguna
        '
        Me.txtnamapengguna.Location = New System.Drawing.Point(150, 55)
        Me.txtnamapengguna.Name = "txtnamapengguna"
        Me.txtnamapengguna.Size = New System.Drawing.Size(200, 22)
        Me.txtnamapengguna.TabIndex = 1
        '
        'txtpassword
        '
        Me.txtpassword.Location = New System.Drawing.Point(150, 90)
        Me.txtpassword.Name = "txtpassword"
        Me.txtpassword.Size = New System.Drawing.Size(200, 22)
        Me.txtpassword.TabIndex = 2
        Me.txtpassword.UseSystemPasswordChar = True
        '
        'cbohakakses
        '
        Me.cbohakakses.Location = New System.Drawing.Point(150, 125)
        Me.cbohakakses.Name = "cbohakakses"
        Me.cbohakakses.Properties.Items.AddRange(New Object() {"OWNER", "ADMIN", "KASIR", "ACCOUNTING"})
        Me.cbohakakses.Size = New System.Drawing.Size(200, 22)
        Me.cbohakakses.TabIndex = 3
        '
        'lookupdivisi
        '
        Me.lookupdivisi.Location = New System.Drawing.Point(150, 160)
        Me.lookupdivisi.Name = "lookupdivisi"
        Me.lookupdivisi.Size = New System.Drawing.Size(200, 22)
        Me.lookupdivisi.TabIndex = 4
        '
        'btnsimpan
        '
        Me.btnsimpan.Location = New System.Drawing.Point(150, 205)
        Me.btnsimpan.Name = "btnsimpan"
        Me.btnsimpan.Size = New System.Drawing.Size(95, 30)
        Me.btnsimpan.TabIndex = 5
        Me.btnsimpan.Text = "SIMPAN"
        '
        'btnkeluar
        '
        Me.btnkeluar.Location = New System.Drawing.Point(255, 205)
        Me.btnkeluar.Name = "btnkeluar"
        Me.btnkeluar.Size = New System.Drawing.Size(95, 30)
        Me.btnkeluar.TabIndex = 6
        Me.btnkeluar.Text = "KELUAR"
        '
        'FEDITPENGGUNA
        '
        Me.ClientSize = New System.Drawing.Size(380, 255)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtkodepengguna)
        Me.Controls.Add(Me.txtnamapengguna)
        Me.Controls.Add(Me.txtpassword)
        Me.Controls.Add(Me.cbohakakses)
        Me.Controls.Add(Me.lookupdivisi)
        Me.Controls.Add(Me.btnsimpan)
        Me.Controls.Add(Me.btnkeluar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEDITPENGGUNA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TAMBAH PENGGUNA"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtkodepengguna As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtnamapengguna As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtpassword As System.Windows.Forms.TextBox
    Friend WithEvents cbohakakses As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lookupdivisi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnsimpan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnkeluar As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
