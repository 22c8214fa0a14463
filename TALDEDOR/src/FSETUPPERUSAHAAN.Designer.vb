Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSETUPPERUSAHAAN
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Label1 = New Label()
        txtnama = New TextBox()
        Label2 = New Label()
        txtalamat = New TextBox()
        Label3 = New Label()
        txttelp = New TextBox()
        Label4 = New Label()
        txtemail = New TextBox()
        Label5 = New Label()
        txtfootnote = New TextBox()
        Button1 = New Button()
        Button2 = New Button()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(20, 23)
        Label1.Name = "Label1"
        Label1.Text = "NAMA PERUSAHAAN"
        ' 
        ' txtnama
        ' 
        txtnama.Location = New Point(180, 20)
        txtnama.Name = "txtnama"
        txtnama.Size = New Size(320, 23)
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(20, 58)
        Label2.Name = "Label2"
        Label2.Text = "ALAMAT"
        ' 
        ' txtalamat
        ' 
        txtalamat.Location = New Point(180, 55)
        txtalamat.Name = "txtalamat"
        txtalamat.Size = New Size(320, 23)
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(20, 93)
        Label3.Name = "Label3"
        Label3.Text = "TELP"
        ' 
        ' txttelp
        ' 
        txttelp.Location = New Point(180, 90)
        txttelp.Name = "txttelp"
        txttelp.Size = New Size(320, 23)
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(20, 128)
        Label4.Name = "Label4"
        Label4.Text = "EMAIL"
        ' 
        ' txtemail
        ' 
        txtemail.Location = New Point(180, 125)
        txtemail.Name = "txtemail"
        txtemail.Size = New Size(320, 23)
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(20, 163)
        Label5.Name = "Label5"
        Label5.Text = "FOOTNOTE INVOICE"
        ' 
        ' txtfootnote
        ' 
        txtfootnote.Location = New Point(180, 160)
        txtfootnote.Name = "txtfootnote"
        txtfootnote.Size = New Size(320, 23)
        ' 
        ' Button1
        ' 
        Button1.Location = New Point(180, 205)
        Button1.Name = "Button1"
        Button1.Size = New Size(150, 35)
        Button1.Text = "SIMPAN"
        ' 
        ' Button2
        ' 
        Button2.Location = New Point(350, 205)
        Button2.Name = "Button2"
        Button2.Size = New Size(150, 35)
        Button2.Text = "KELUAR"
        ' 
        ' FSETUPPERUSAHAAN
        ' 
        ClientSize = New Size(530, 260)
        Controls.Add(Label1)
        Controls.Add(txtnama)
        Controls.Add(Label2)
        Controls.Add(txtalamat)
        Controls.Add(Label3)
        Controls.Add(txttelp)
        Controls.Add(Label4)
        Controls.Add(txtemail)
        Controls.Add(Label5)
        Controls.Add(txtfootnote)
        Controls.Add(Button1)
        Controls.Add(Button2)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "FSETUPPERUSAHAAN"
        StartPosition = FormStartPosition.CenterParent
        Text = "SETUP PERUSAHAAN"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtnama As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtalamat As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txttelp As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtemail As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtfootnote As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
End Namespace
