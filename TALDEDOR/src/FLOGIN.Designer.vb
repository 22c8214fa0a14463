Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLOGIN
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Label1 = New Label()
        Label2 = New Label()
        Label3 = New Label()
        Label4 = New Label()
        Label5 = New Label()
        TextBox1 = New TextBox()
        TextBox2 = New TextBox()
        Label6 = New Label()
        Label7 = New Label()
        Label8 = New Label()
        lblsisa = New Label()
        lblhostname = New Label()
        SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Viner Hand ITC", 26F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.Location = New Point(15, 48)
        Label1.Name = "Label1"
        Label1.Size = New Size(264, 113)
        Label1.TabIndex = 0
        Label1.Text = "LOGIN"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label2.Location = New Point(77, 205)
        Label2.Name = "Label2"
        Label2.Size = New Size(177, 39)
        Label2.TabIndex = 1
        Label2.Text = "USERNAME"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label3.Location = New Point(77, 314)
        Label3.Name = "Label3"
        Label3.Size = New Size(184, 39)
        Label3.TabIndex = 2
        Label3.Text = "PASSWORD"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label4.Location = New Point(297, 209)
        Label4.Name = "Label4"
        Label4.Size = New Size(39, 39)
        Label4.TabIndex = 3
        Label4.Text = "::"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label5.Location = New Point(297, 314)
        Label5.Name = "Label5"
        Label5.Size = New Size(39, 39)
        Label5.TabIndex = 4
        Label5.Text = "::"
        ' 
        ' TextBox1
        ' 
        TextBox1.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        TextBox1.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox1.Location = New Point(363, 205)
        TextBox1.Margin = New Padding(3, 5, 3, 5)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(460, 46)
        TextBox1.TabIndex = 5
        ' 
        ' TextBox2
        ' 
        TextBox2.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        TextBox2.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox2.Location = New Point(363, 311)
        TextBox2.Margin = New Padding(3, 5, 3, 5)
        TextBox2.Name = "TextBox2"
        TextBox2.PasswordChar = "X"c
        TextBox2.Size = New Size(460, 46)
        TextBox2.TabIndex = 6
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label6.Location = New Point(46, 598)
        Label6.Name = "Label6"
        Label6.Size = New Size(698, 39)
        Label6.TabIndex = 9
        Label6.Text = "*) Gunakan Login Anda Sesuai Hak Akses Anda!"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label7.Location = New Point(60, 678)
        Label7.Name = "Label7"
        Label7.Size = New Size(192, 39)
        Label7.TabIndex = 10
        Label7.Text = "HOST NAME"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label8.Location = New Point(297, 678)
        Label8.Name = "Label8"
        Label8.Size = New Size(39, 39)
        Label8.TabIndex = 12
        Label8.Text = "::"
        ' 
        ' lblsisa
        ' 
        lblsisa.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        lblsisa.AutoSize = True
        lblsisa.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblsisa.ForeColor = Color.Blue
        lblsisa.Location = New Point(717, 726)
        lblsisa.Name = "lblsisa"
        lblsisa.Size = New Size(117, 39)
        lblsisa.TabIndex = 13
        lblsisa.Text = "0 HARI"
        ' 
        ' lblhostname
        ' 
        lblhostname.AutoSize = True
        lblhostname.Font = New Font("Tahoma", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        lblhostname.Location = New Point(357, 678)
        lblhostname.Name = "lblhostname"
        lblhostname.Size = New Size(0, 39)
        lblhostname.TabIndex = 14
        ' 
        ' SimpleButton1
        ' 
        SimpleButton1.Appearance.Font = New Font("Tahoma", 12F, FontStyle.Bold)
        SimpleButton1.Appearance.Options.UseFont = True
        SimpleButton1.ImageOptions.SvgImage = My.Resources.Resources.encrypt
        SimpleButton1.Location = New Point(53, 502)
        SimpleButton1.Name = "SimpleButton1"
        SimpleButton1.Size = New Size(209, 92)
        SimpleButton1.TabIndex = 15
        SimpleButton1.Text = "LOGIN"
        ' 
        ' SimpleButton2
        ' 
        SimpleButton2.Appearance.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(192))
        SimpleButton2.Appearance.Font = New Font("Tahoma", 12F, FontStyle.Bold)
        SimpleButton2.Appearance.Options.UseBackColor = True
        SimpleButton2.Appearance.Options.UseFont = True
        SimpleButton2.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter
        SimpleButton2.Location = New Point(625, 502)
        SimpleButton2.Name = "SimpleButton2"
        SimpleButton2.Size = New Size(209, 92)
        SimpleButton2.TabIndex = 16
        SimpleButton2.Text = "&KELUAR"
        ' 
        ' FLOGIN
        ' 
        AutoScaleDimensions = New SizeF(12F, 25F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1042, 900)
        Controls.Add(SimpleButton2)
        Controls.Add(SimpleButton1)
        Controls.Add(lblhostname)
        Controls.Add(lblsisa)
        Controls.Add(Label8)
        Controls.Add(Label7)
        Controls.Add(Label6)
        Controls.Add(TextBox2)
        Controls.Add(TextBox1)
        Controls.Add(Label5)
        Controls.Add(Label4)
        Controls.Add(Label3)
        Controls.Add(Label2)
        Controls.Add(Label1)
        Margin = New Padding(3, 5, 3, 5)
        Name = "FLOGIN"
        Text = "LOGIN"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblsisa As Label
    Friend WithEvents lblhostname As Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
