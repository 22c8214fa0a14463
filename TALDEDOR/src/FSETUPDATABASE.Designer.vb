Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSETUPDATABASE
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
        txtserver = New TextBox()
        Label2 = New Label()
        txtuser = New TextBox()
        Label3 = New Label()
        txtpassword = New TextBox()
        Label4 = New Label()
        txtdatabase = New TextBox()
        Button1 = New Button()
        Button2 = New Button()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(20, 23)
        Label1.Name = "Label1"
        Label1.Text = "SERVER"
        ' 
        ' txtserver
        ' 
        txtserver.Location = New Point(180, 20)
        txtserver.Name = "txtserver"
        txtserver.Size = New Size(320, 23)
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(20, 58)
        Label2.Name = "Label2"
        Label2.Text = "USER"
        ' 
        ' txtuser
        ' 
        txtuser.Location = New Point(180, 55)
        txtuser.Name = "txtuser"
        txtuser.Size = New Size(320, 23)
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(20, 93)
        Label3.Name = "Label3"
        Label3.Text = "PASSWORD"
        ' 
        ' txtpassword
        ' 
        txtpassword.Location = New Point(180, 90)
        txtpassword.Name = "txtpassword"
        txtpassword.Size = New Size(320, 23)
        txtpassword.PasswordChar = "*"c
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(20, 128)
        Label4.Name = "Label4"
        Label4.Text = "DATABASE"
        ' 
        ' txtdatabase
        ' 
        txtdatabase.Location = New Point(180, 125)
        txtdatabase.Name = "txtdatabase"
        txtdatabase.Size = New Size(320, 23)
        ' 
        ' Button1
        ' 
        Button1.Location = New Point(180, 170)
        Button1.Name = "Button1"
        Button1.Size = New Size(150, 35)
        Button1.Text = "SIMPAN"
        ' 
        ' Button2
        ' 
        Button2.Location = New Point(350, 170)
        Button2.Name = "Button2"
        Button2.Size = New Size(150, 35)
        Button2.Text = "KELUAR"
        ' 
        ' FSETUPDATABASE
        ' 
        ClientSize = New Size(530, 225)
        Controls.Add(Label1)
        Controls.Add(txtserver)
        Controls.Add(Label2)
        Controls.Add(txtuser)
        Controls.Add(Label3)
        Controls.Add(txtpassword)
        Controls.Add(Label4)
        Controls.Add(txtdatabase)
        Controls.Add(Button1)
        Controls.Add(Button2)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "FSETUPDATABASE"
        StartPosition = FormStartPosition.CenterParent
        Text = "SETUP DATABASE"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtserver As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtuser As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtpassword As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtdatabase As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
End Namespace
