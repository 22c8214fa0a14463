Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSETTINGSTOCK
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
        CheckBox1 = New CheckBox()
        CheckBox2 = New CheckBox()
        CheckBox3 = New CheckBox()
        Button1 = New Button()
        Button2 = New Button()
        SuspendLayout()
        ' 
        ' CheckBox1
        ' 
        CheckBox1.Location = New Point(20, 20)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(480, 24)
        CheckBox1.Text = "CEK STOCK DI KASIR (TOLAK PENJUALAN MELEBIHI STOCK)"
        ' 
        ' CheckBox2
        ' 
        CheckBox2.Location = New Point(20, 55)
        CheckBox2.Name = "CheckBox2"
        CheckBox2.Size = New Size(480, 24)
        CheckBox2.Text = "HANYA BARANG AKTIF"
        ' 
        ' CheckBox3
        ' 
        CheckBox3.Location = New Point(20, 90)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New Size(480, 24)
        CheckBox3.Text = "CEK HARGA JUAL MINIMAL DI KASIR (HARGA BELI)"
        ' 
        ' Button1
        ' 
        Button1.Location = New Point(180, 135)
        Button1.Name = "Button1"
        Button1.Size = New Size(150, 35)
        Button1.Text = "SIMPAN"
        ' 
        ' Button2
        ' 
        Button2.Location = New Point(350, 135)
        Button2.Name = "Button2"
        Button2.Size = New Size(150, 35)
        Button2.Text = "KELUAR"
        ' 
        ' FSETTINGSTOCK
        ' 
        ClientSize = New Size(530, 190)
        Controls.Add(CheckBox1)
        Controls.Add(CheckBox2)
        Controls.Add(CheckBox3)
        Controls.Add(Button1)
        Controls.Add(Button2)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "FSETTINGSTOCK"
        StartPosition = FormStartPosition.CenterParent
        Text = "SETTING STOCK"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
End Namespace
