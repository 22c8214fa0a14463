Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSETUPAKUNSIMPANPINJAM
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
        XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Label1 = New Label()
        LOOKUPHUTANGBUNGA = New DevExpress.XtraEditors.LookUpEdit()
        Label2 = New Label()
        LOOKUPBEBANBUNGA = New DevExpress.XtraEditors.LookUpEdit()
        Button1 = New BtnSimpanFix()
        Button2 = New BtnKeluarFix()
        XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Label3 = New Label()
        LOOKUPPLATFORMPINJAMAN = New DevExpress.XtraEditors.LookUpEdit()
        Label4 = New Label()
        LOOKUPBIAYAADMIN = New DevExpress.XtraEditors.LookUpEdit()
        Label5 = New Label()
        LOOKUPASURANSI = New DevExpress.XtraEditors.LookUpEdit()
        Label6 = New Label()
        LOOKUPVOUCHER = New DevExpress.XtraEditors.LookUpEdit()
        Button3 = New BtnSimpanFix()
        Button4 = New BtnKeluarFix()
        XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Label7 = New Label()
        LOOKUPPLATFORMANGSURAN = New DevExpress.XtraEditors.LookUpEdit()
        Label8 = New Label()
        LOOKUPPENDAPATANBUNGA = New DevExpress.XtraEditors.LookUpEdit()
        Button5 = New BtnSimpanFix()
        Button6 = New BtnKeluarFix()
        XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Label9 = New Label()
        LOOKUPPENGHASILANDENDA = New DevExpress.XtraEditors.LookUpEdit()
        Label10 = New Label()
        LOOKUPPIUTANGDENDA = New DevExpress.XtraEditors.LookUpEdit()
        Button7 = New BtnSimpanFix()
        Button8 = New BtnKeluarFix()
        XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Label11 = New Label()
        LOOKUPPIUTANGBAYARDENDA = New DevExpress.XtraEditors.LookUpEdit()
        Button9 = New BtnSimpanFix()
        Button10 = New BtnKeluarFix()
        CType(XtraTabControl1, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabControl1.SuspendLayout()
        CType(LOOKUPHUTANGBUNGA.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPBEBANBUNGA.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPPLATFORMPINJAMAN.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPBIAYAADMIN.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPASURANSI.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPVOUCHER.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPPLATFORMANGSURAN.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPPENDAPATANBUNGA.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPPENGHASILANDENDA.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPPIUTANGDENDA.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPPIUTANGBAYARDENDA.Properties, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' XtraTabControl1
        ' 
        XtraTabControl1.Dock = DockStyle.Fill
        XtraTabControl1.Name = "XtraTabControl1"
        XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {XtraTabPage1, XtraTabPage2, XtraTabPage3, XtraTabPage4, XtraTabPage5})
        ' 
        ' XtraTabPage1
        ' 
        XtraTabPage1.Controls.Add(Label1)
        XtraTabPage1.Controls.Add(LOOKUPHUTANGBUNGA)
        XtraTabPage1.Controls.Add(Label2)
        XtraTabPage1.Controls.Add(LOOKUPBEBANBUNGA)
        XtraTabPage1.Controls.Add(Button1)
        XtraTabPage1.Controls.Add(Button2)
        XtraTabPage1.Name = "XtraTabPage1"
        XtraTabPage1.Text = "HITUNG BUNGA"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(23, 31)
        Label1.Name = "Label1"
        Label1.Text = "HUTANG BUNGA"
        ' 
        ' LOOKUPHUTANGBUNGA
        ' 
        LOOKUPHUTANGBUNGA.Location = New Point(300, 24)
        LOOKUPHUTANGBUNGA.Name = "LOOKUPHUTANGBUNGA"
        LOOKUPHUTANGBUNGA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPHUTANGBUNGA.Size = New Size(600, 40)
        LOOKUPHUTANGBUNGA.Tag = "HITUNG BUNGA|KODE AKUN HUTANG BUNGA"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(23, 81)
        Label2.Name = "Label2"
        Label2.Text = "BEBAN BUNGA"
        ' 
        ' LOOKUPBEBANBUNGA
        ' 
        LOOKUPBEBANBUNGA.Location = New Point(300, 74)
        LOOKUPBEBANBUNGA.Name = "LOOKUPBEBANBUNGA"
        LOOKUPBEBANBUNGA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPBEBANBUNGA.Size = New Size(600, 40)
        LOOKUPBEBANBUNGA.Tag = "HITUNG BUNGA|KODE AKUN BEBAN BUNGA"
        ' 
        ' Button1
        ' 
        Button1.Caption = "SIMPAN"
        Button1.Cursor = Cursors.Hand
        Button1.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button1.Location = New Point(36, 144)
        Button1.Name = "Button1"
        Button1.Size = New Size(253, 67)
        Button1.Text = "SIMPAN"
        ' 
        ' Button2
        ' 
        Button2.Caption = "KELUAR"
        Button2.ConfirmMessage = "Yakin ingin keluar?"
        Button2.ConfirmTitle = "Exit"
        Button2.Cursor = Cursors.Hand
        Button2.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button2.Location = New Point(647, 144)
        Button2.Name = "Button2"
        Button2.Size = New Size(253, 67)
        Button2.Text = "KELUAR"
        ' 
        ' XtraTabPage2
        ' 
        XtraTabPage2.Controls.Add(Label3)
        XtraTabPage2.Controls.Add(LOOKUPPLATFORMPINJAMAN)
        XtraTabPage2.Controls.Add(Label4)
        XtraTabPage2.Controls.Add(LOOKUPBIAYAADMIN)
        XtraTabPage2.Controls.Add(Label5)
        XtraTabPage2.Controls.Add(LOOKUPASURANSI)
        XtraTabPage2.Controls.Add(Label6)
        XtraTabPage2.Controls.Add(LOOKUPVOUCHER)
        XtraTabPage2.Controls.Add(Button3)
        XtraTabPage2.Controls.Add(Button4)
        XtraTabPage2.Name = "XtraTabPage2"
        XtraTabPage2.Text = "PINJAMAN"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(23, 31)
        Label3.Name = "Label3"
        Label3.Text = "PLATFORM"
        ' 
        ' LOOKUPPLATFORMPINJAMAN
        ' 
        LOOKUPPLATFORMPINJAMAN.Location = New Point(300, 24)
        LOOKUPPLATFORMPINJAMAN.Name = "LOOKUPPLATFORMPINJAMAN"
        LOOKUPPLATFORMPINJAMAN.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPPLATFORMPINJAMAN.Size = New Size(600, 40)
        LOOKUPPLATFORMPINJAMAN.Tag = "PINJAMAN|KODE AKUN PLATFORM"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(23, 81)
        Label4.Name = "Label4"
        Label4.Text = "BIAYA ADMIN"
        ' 
        ' LOOKUPBIAYAADMIN
        ' 
        LOOKUPBIAYAADMIN.Location = New Point(300, 74)
        LOOKUPBIAYAADMIN.Name = "LOOKUPBIAYAADMIN"
        LOOKUPBIAYAADMIN.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPBIAYAADMIN.Size = New Size(600, 40)
        LOOKUPBIAYAADMIN.Tag = "PINJAMAN|KODE AKUN BIAYA ADMIN"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(23, 131)
        Label5.Name = "Label5"
        Label5.Text = "ASURANSI"
        ' 
        ' LOOKUPASURANSI
        ' 
        LOOKUPASURANSI.Location = New Point(300, 124)
        LOOKUPASURANSI.Name = "LOOKUPASURANSI"
        LOOKUPASURANSI.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPASURANSI.Size = New Size(600, 40)
        LOOKUPASURANSI.Tag = "PINJAMAN|KODE AKUN ASURANSI"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(23, 181)
        Label6.Name = "Label6"
        Label6.Text = "VOUCHER"
        ' 
        ' LOOKUPVOUCHER
        ' 
        LOOKUPVOUCHER.Location = New Point(300, 174)
        LOOKUPVOUCHER.Name = "LOOKUPVOUCHER"
        LOOKUPVOUCHER.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPVOUCHER.Size = New Size(600, 40)
        LOOKUPVOUCHER.Tag = "PINJAMAN|KODE AKUN VOUCHER"
        ' 
        ' Button3
        ' 
        Button3.Caption = "SIMPAN"
        Button3.Cursor = Cursors.Hand
        Button3.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button3.Location = New Point(36, 244)
        Button3.Name = "Button3"
        Button3.Size = New Size(253, 67)
        Button3.Text = "SIMPAN"
        ' 
        ' Button4
        ' 
        Button4.Caption = "KELUAR"
        Button4.ConfirmMessage = "Yakin ingin keluar?"
        Button4.ConfirmTitle = "Exit"
        Button4.Cursor = Cursors.Hand
        Button4.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button4.Location = New Point(647, 244)
        Button4.Name = "Button4"
        Button4.Size = New Size(253, 67)
        Button4.Text = "KELUAR"
        ' 
        ' XtraTabPage3
        ' 
        XtraTabPage3.Controls.Add(Label7)
        XtraTabPage3.Controls.Add(LOOKUPPLATFORMANGSURAN)
        XtraTabPage3.Controls.Add(Label8)
        XtraTabPage3.Controls.Add(LOOKUPPENDAPATANBUNGA)
        XtraTabPage3.Controls.Add(Button5)
        XtraTabPage3.Controls.Add(Button6)
        XtraTabPage3.Name = "XtraTabPage3"
        XtraTabPage3.Text = "PEMBAYARAN ANGSURAN"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(23, 31)
        Label7.Name = "Label7"
        Label7.Text = "PLATFORM"
        ' 
        ' LOOKUPPLATFORMANGSURAN
        ' 
        LOOKUPPLATFORMANGSURAN.Location = New Point(300, 24)
        LOOKUPPLATFORMANGSURAN.Name = "LOOKUPPLATFORMANGSURAN"
        LOOKUPPLATFORMANGSURAN.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPPLATFORMANGSURAN.Size = New Size(600, 40)
        LOOKUPPLATFORMANGSURAN.Tag = "PEMBAYARAN ANGSURAN|KODE AKUN PLATFORM"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(23, 81)
        Label8.Name = "Label8"
        Label8.Text = "PENDAPATAN BUNGA"
        ' 
        ' LOOKUPPENDAPATANBUNGA
        ' 
        LOOKUPPENDAPATANBUNGA.Location = New Point(300, 74)
        LOOKUPPENDAPATANBUNGA.Name = "LOOKUPPENDAPATANBUNGA"
        LOOKUPPENDAPATANBUNGA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPPENDAPATANBUNGA.Size = New Size(600, 40)
        LOOKUPPENDAPATANBUNGA.Tag = "PEMBAYARAN ANGSURAN|KODE AKUN PENDAPATAN BUNGA"
        ' 
        ' Button5
        ' 
        Button5.Caption = "SIMPAN"
        Button5.Cursor = Cursors.Hand
        Button5.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button5.Location = New Point(36, 144)
        Button5.Name = "Button5"
        Button5.Size = New Size(253, 67)
        Button5.Text = "SIMPAN"
        ' 
        ' Button6
        ' 
        Button6.Caption = "KELUAR"
        Button6.ConfirmMessage = "Yakin ingin keluar?"
        Button6.ConfirmTitle = "Exit"
        Button6.Cursor = Cursors.Hand
        Button6.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button6.Location = New Point(647, 144)
        Button6.Name = "Button6"
        Button6.Size = New Size(253, 67)
        Button6.Text = "KELUAR"
        ' 
        ' XtraTabPage4
        ' 
        XtraTabPage4.Controls.Add(Label9)
        XtraTabPage4.Controls.Add(LOOKUPPENGHASILANDENDA)
        XtraTabPage4.Controls.Add(Label10)
        XtraTabPage4.Controls.Add(LOOKUPPIUTANGDENDA)
        XtraTabPage4.Controls.Add(Button7)
        XtraTabPage4.Controls.Add(Button8)
        XtraTabPage4.Name = "XtraTabPage4"
        XtraTabPage4.Text = "PERHITUNGAN DENDA"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Location = New Point(23, 31)
        Label9.Name = "Label9"
        Label9.Text = "PENGHASILAN"
        ' 
        ' LOOKUPPENGHASILANDENDA
        ' 
        LOOKUPPENGHASILANDENDA.Location = New Point(300, 24)
        LOOKUPPENGHASILANDENDA.Name = "LOOKUPPENGHASILANDENDA"
        LOOKUPPENGHASILANDENDA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPPENGHASILANDENDA.Size = New Size(600, 40)
        LOOKUPPENGHASILANDENDA.Tag = "PERHITUNGAN DENDA|KODE AKUN PENGHASILAN"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Location = New Point(23, 81)
        Label10.Name = "Label10"
        Label10.Text = "PIUTANG"
        ' 
        ' LOOKUPPIUTANGDENDA
        ' 
        LOOKUPPIUTANGDENDA.Location = New Point(300, 74)
        LOOKUPPIUTANGDENDA.Name = "LOOKUPPIUTANGDENDA"
        LOOKUPPIUTANGDENDA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPPIUTANGDENDA.Size = New Size(600, 40)
        LOOKUPPIUTANGDENDA.Tag = "PERHITUNGAN DENDA|KODE AKUN PIUTANG"
        ' 
        ' Button7
        ' 
        Button7.Caption = "SIMPAN"
        Button7.Cursor = Cursors.Hand
        Button7.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button7.Location = New Point(36, 144)
        Button7.Name = "Button7"
        Button7.Size = New Size(253, 67)
        Button7.Text = "SIMPAN"
        ' 
        ' Button8
        ' 
        Button8.Caption = "KELUAR"
        Button8.ConfirmMessage = "Yakin ingin keluar?"
        Button8.ConfirmTitle = "Exit"
        Button8.Cursor = Cursors.Hand
        Button8.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button8.Location = New Point(647, 144)
        Button8.Name = "Button8"
        Button8.Size = New Size(253, 67)
        Button8.Text = "KELUAR"
        ' 
        ' XtraTabPage5
        ' 
        XtraTabPage5.Controls.Add(Label11)
        XtraTabPage5.Controls.Add(LOOKUPPIUTANGBAYARDENDA)
        XtraTabPage5.Controls.Add(Button9)
        XtraTabPage5.Controls.Add(Button10)
        XtraTabPage5.Name = "XtraTabPage5"
        XtraTabPage5.Text = "PEMBAYARAN DENDA"
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Location = New Point(23, 31)
        Label11.Name = "Label11"
        Label11.Text = "PIUTANG"
        ' 
        ' LOOKUPPIUTANGBAYARDENDA
        ' 
        LOOKUPPIUTANGBAYARDENDA.Location = New Point(300, 24)
        LOOKUPPIUTANGBAYARDENDA.Name = "LOOKUPPIUTANGBAYARDENDA"
        LOOKUPPIUTANGBAYARDENDA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPPIUTANGBAYARDENDA.Size = New Size(600, 40)
        LOOKUPPIUTANGBAYARDENDA.Tag = "PEMBAYARAN DENDA|KODE AKUN PIUTANG"
        ' 
        ' Button9
        ' 
        Button9.Caption = "SIMPAN"
        Button9.Cursor = Cursors.Hand
        Button9.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button9.Location = New Point(36, 94)
        Button9.Name = "Button9"
        Button9.Size = New Size(253, 67)
        Button9.Text = "SIMPAN"
        ' 
        ' Button10
        ' 
        Button10.Caption = "KELUAR"
        Button10.ConfirmMessage = "Yakin ingin keluar?"
        Button10.ConfirmTitle = "Exit"
        Button10.Cursor = Cursors.Hand
        Button10.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button10.Location = New Point(647, 94)
        Button10.Name = "Button10"
        Button10.Size = New Size(253, 67)
        Button10.Text = "KELUAR"
        ' 
        ' FSETUPAKUNSIMPANPINJAM
        ' 
        AutoScaleDimensions = New SizeF(12F, 25F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(960, 420)
        Controls.Add(XtraTabControl1)
        Name = "FSETUPAKUNSIMPANPINJAM"
        StartPosition = FormStartPosition.CenterScreen
        Text = "SETUP AKUN SIMPAN PINJAM"
        CType(XtraTabControl1, ComponentModel.ISupportInitialize).EndInit()
        XtraTabControl1.ResumeLayout(False)
        CType(LOOKUPHUTANGBUNGA.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPBEBANBUNGA.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPPLATFORMPINJAMAN.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPBIAYAADMIN.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPASURANSI.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPVOUCHER.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPPLATFORMANGSURAN.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPPENDAPATANBUNGA.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPPENGHASILANDENDA.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPPIUTANGDENDA.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPPIUTANGBAYARDENDA.Properties, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents LOOKUPHUTANGBUNGA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents LOOKUPBEBANBUNGA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Button1 As BtnSimpanFix
    Friend WithEvents Button2 As BtnKeluarFix
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label3 As Label
    Friend WithEvents LOOKUPPLATFORMPINJAMAN As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label4 As Label
    Friend WithEvents LOOKUPBIAYAADMIN As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label5 As Label
    Friend WithEvents LOOKUPASURANSI As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label6 As Label
    Friend WithEvents LOOKUPVOUCHER As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Button3 As BtnSimpanFix
    Friend WithEvents Button4 As BtnKeluarFix
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label7 As Label
    Friend WithEvents LOOKUPPLATFORMANGSURAN As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label8 As Label
    Friend WithEvents LOOKUPPENDAPATANBUNGA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Button5 As BtnSimpanFix
    Friend WithEvents Button6 As BtnKeluarFix
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label9 As Label
    Friend WithEvents LOOKUPPENGHASILANDENDA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label10 As Label
    Friend WithEvents LOOKUPPIUTANGDENDA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Button7 As BtnSimpanFix
    Friend WithEvents Button8 As BtnKeluarFix
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label11 As Label
    Friend WithEvents LOOKUPPIUTANGBAYARDENDA As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Button9 As BtnSimpanFix
    Friend WithEvents Button10 As BtnKeluarFix
End Class
End Namespace
