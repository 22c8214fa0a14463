Namespace TALDEDOR
Partial Class FSETUPAKUNTRANSAKSI
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSETUPAKUNTRANSAKSI))
        XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        TXTKDAKUNPOTONGANPB = New DevExpress.XtraEditors.LookUpEdit()
        Label13 = New Label()
        Button2 = New BtnKeluarFix()
        Button1 = New BtnSimpanFix()
        LookUpEdit3 = New DevExpress.XtraEditors.LookUpEdit()
        LookUpEdit2 = New DevExpress.XtraEditors.LookUpEdit()
        LookUpEdit1 = New DevExpress.XtraEditors.LookUpEdit()
        Label3 = New Label()
        Label2 = New Label()
        Label1 = New Label()
        XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Button3 = New BtnKeluarFix()
        Button4 = New BtnSimpanFix()
        LookUpEdit4 = New DevExpress.XtraEditors.LookUpEdit()
        LookUpEdit5 = New DevExpress.XtraEditors.LookUpEdit()
        LookUpEdit6 = New DevExpress.XtraEditors.LookUpEdit()
        Label4 = New Label()
        Label5 = New Label()
        Label6 = New Label()
        XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        TXTKDAKUNPOTONGANPJ = New DevExpress.XtraEditors.LookUpEdit()
        Label14 = New Label()
        Button5 = New BtnKeluarFix()
        Button6 = New BtnSimpanFix()
        TXTKDAKUNBIAYAPJ = New DevExpress.XtraEditors.LookUpEdit()
        TXTKDAKUNPPNPJ = New DevExpress.XtraEditors.LookUpEdit()
        TXTKDAKUNBYRPJ = New DevExpress.XtraEditors.LookUpEdit()
        Label7 = New Label()
        Label8 = New Label()
        Label9 = New Label()
        XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Button7 = New BtnKeluarFix()
        Button8 = New BtnSimpanFix()
        TXTKDAKUNBIAYARPJ = New DevExpress.XtraEditors.LookUpEdit()
        TXTKDAKUNPPNRPJ = New DevExpress.XtraEditors.LookUpEdit()
        TXTKDAKUNRETURRPJ = New DevExpress.XtraEditors.LookUpEdit()
        Label10 = New Label()
        Label11 = New Label()
        Label12 = New Label()
        XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        TXTKODEAKUNBIAYAPELUNASANHUTANG = New DevExpress.XtraEditors.LookUpEdit()
        Label22 = New Label()
        Button9 = New BtnKeluarFix()
        Button10 = New BtnSimpanFix()
        TXTKODEAKUNPOTPELUNASANHUTANG = New DevExpress.XtraEditors.LookUpEdit()
        Label15 = New Label()
        XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        TXTKODEAKUNBIAYAPIUTANG = New DevExpress.XtraEditors.LookUpEdit()
        Label23 = New Label()
        Button11 = New BtnKeluarFix()
        Button12 = New BtnSimpanFix()
        TXTKODEAKUNPOTONGANPIUTANG = New DevExpress.XtraEditors.LookUpEdit()
        Label16 = New Label()
        XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Button14 = New BtnKeluarFix()
        Button13 = New BtnSimpanFix()
        LOOKUPAKUNKREDIT = New DevExpress.XtraEditors.LookUpEdit()
        LOOKUPAKUNTUNAI = New DevExpress.XtraEditors.LookUpEdit()
        Label18 = New Label()
        Label17 = New Label()
        XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Button16 = New BtnKeluarFix()
        Button15 = New BtnSimpanFix()
        LookUpLabaRugiBerjalan = New DevExpress.XtraEditors.LookUpEdit()
        Label19 = New Label()
        XtraTabPage9 = New DevExpress.XtraTab.XtraTabPage()
        Button17 = New BtnKeluarFix()
        Button18 = New BtnSimpanFix()
        LOOKUPAKUNHITUNGFISIKK = New DevExpress.XtraEditors.LookUpEdit()
        LOOKUPAKUNHITUNGFISIKD = New DevExpress.XtraEditors.LookUpEdit()
        Label20 = New Label()
        Label21 = New Label()
        CType(XtraTabControl1, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabControl1.SuspendLayout()
        XtraTabPage1.SuspendLayout()
        CType(TXTKDAKUNPOTONGANPB.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LookUpEdit3.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LookUpEdit2.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LookUpEdit1.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage2.SuspendLayout()
        CType(LookUpEdit4.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LookUpEdit5.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LookUpEdit6.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage3.SuspendLayout()
        CType(TXTKDAKUNPOTONGANPJ.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(TXTKDAKUNBIAYAPJ.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(TXTKDAKUNPPNPJ.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(TXTKDAKUNBYRPJ.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage4.SuspendLayout()
        CType(TXTKDAKUNBIAYARPJ.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(TXTKDAKUNPPNRPJ.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(TXTKDAKUNRETURRPJ.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage5.SuspendLayout()
        CType(TXTKODEAKUNBIAYAPELUNASANHUTANG.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(TXTKODEAKUNPOTPELUNASANHUTANG.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage6.SuspendLayout()
        CType(TXTKODEAKUNBIAYAPIUTANG.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(TXTKODEAKUNPOTONGANPIUTANG.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage7.SuspendLayout()
        CType(LOOKUPAKUNKREDIT.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPAKUNTUNAI.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage8.SuspendLayout()
        CType(LookUpLabaRugiBerjalan.Properties, ComponentModel.ISupportInitialize).BeginInit()
        XtraTabPage9.SuspendLayout()
        CType(LOOKUPAKUNHITUNGFISIKK.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(LOOKUPAKUNHITUNGFISIKD.Properties, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' XtraTabControl1
        ' 
        XtraTabControl1.Dock = DockStyle.Fill
        XtraTabControl1.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Left
        XtraTabControl1.HeaderOrientation = DevExpress.XtraTab.TabOrientation.Horizontal
        XtraTabControl1.Location = New Point(0, 0)
        XtraTabControl1.Margin = New Padding(3, 5, 3, 5)
        XtraTabControl1.Name = "XtraTabControl1"
        XtraTabControl1.SelectedTabPage = XtraTabPage1
        XtraTabControl1.Size = New Size(1365, 716)
        XtraTabControl1.TabIndex = 0
        XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {XtraTabPage1, XtraTabPage2, XtraTabPage3, XtraTabPage4, XtraTabPage5, XtraTabPage6, XtraTabPage7, XtraTabPage8, XtraTabPage9})
        ' 
        ' XtraTabPage1
        ' 
        XtraTabPage1.Controls.Add(TXTKDAKUNPOTONGANPB)
        XtraTabPage1.Controls.Add(Label13)
        XtraTabPage1.Controls.Add(Button2)
        XtraTabPage1.Controls.Add(Button1)
        XtraTabPage1.Controls.Add(LookUpEdit3)
        XtraTabPage1.Controls.Add(LookUpEdit2)
        XtraTabPage1.Controls.Add(LookUpEdit1)
        XtraTabPage1.Controls.Add(Label3)
        XtraTabPage1.Controls.Add(Label2)
        XtraTabPage1.Controls.Add(Label1)
        XtraTabPage1.Margin = New Padding(3, 5, 3, 5)
        XtraTabPage1.Name = "XtraTabPage1"
        XtraTabPage1.Size = New Size(1011, 712)
        XtraTabPage1.Text = "PEMBELIAN"
        ' 
        ' TXTKDAKUNPOTONGANPB
        ' 
        TXTKDAKUNPOTONGANPB.Location = New Point(307, 67)
        TXTKDAKUNPOTONGANPB.Margin = New Padding(3, 5, 3, 5)
        TXTKDAKUNPOTONGANPB.Name = "TXTKDAKUNPOTONGANPB"
        TXTKDAKUNPOTONGANPB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKDAKUNPOTONGANPB.Size = New Size(694, 40)
        TXTKDAKUNPOTONGANPB.TabIndex = 8
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Location = New Point(28, 76)
        Label13.Name = "Label13"
        Label13.Size = New Size(241, 25)
        Label13.TabIndex = 9
        Label13.Text = "KODE AKUN POTONGAN"
        ' 
        ' Button2
        ' 
        Button2.BackColor = Color.White
        Button2.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button2.Caption = "KELUAR"
        Button2.ConfirmMessage = "Yakin ingin keluar?"
        Button2.ConfirmTitle = "Exit"
        Button2.Cursor = Cursors.Hand
        Button2.Font = New Font("Segoe UI", 12F)
        Button2.Glyph = "?"
        Button2.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button2.GlyphColor = Color.White
        Button2.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button2.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button2.Location = New Point(748, 239)
        Button2.Margin = New Padding(3, 5, 3, 5)
        Button2.Name = "Button2"
        Button2.Size = New Size(253, 67)
        Button2.TabIndex = 7
        Button2.Text = "KELUAR"
        Button2.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button1
        ' 
        Button1.BackColor = Color.White
        Button1.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button1.Caption = "SIMPAN"
        Button1.Cursor = Cursors.Hand
        Button1.Font = New Font("Segoe UI", 12F)
        Button1.Glyph = "?"
        Button1.GlyphBackColor = Color.White
        Button1.GlyphColor = Color.DimGray
        Button1.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button1.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button1.Location = New Point(33, 239)
        Button1.Margin = New Padding(3, 5, 3, 5)
        Button1.Name = "Button1"
        Button1.Size = New Size(253, 67)
        Button1.TabIndex = 6
        Button1.Text = "SIMPAN"
        Button1.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' LookUpEdit3
        ' 
        LookUpEdit3.Location = New Point(307, 171)
        LookUpEdit3.Margin = New Padding(3, 5, 3, 5)
        LookUpEdit3.Name = "LookUpEdit3"
        LookUpEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LookUpEdit3.Size = New Size(694, 40)
        LookUpEdit3.TabIndex = 5
        ' 
        ' LookUpEdit2
        ' 
        LookUpEdit2.Location = New Point(307, 119)
        LookUpEdit2.Margin = New Padding(3, 5, 3, 5)
        LookUpEdit2.Name = "LookUpEdit2"
        LookUpEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LookUpEdit2.Size = New Size(694, 40)
        LookUpEdit2.TabIndex = 4
        ' 
        ' LookUpEdit1
        ' 
        LookUpEdit1.Location = New Point(307, 15)
        LookUpEdit1.Margin = New Padding(3, 5, 3, 5)
        LookUpEdit1.Name = "LookUpEdit1"
        LookUpEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LookUpEdit1.Size = New Size(694, 40)
        LookUpEdit1.TabIndex = 1
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(28, 184)
        Label3.Name = "Label3"
        Label3.Size = New Size(191, 25)
        Label3.TabIndex = 3
        Label3.Text = "KODE AKUN BIAYA"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(28, 130)
        Label2.Name = "Label2"
        Label2.Size = New Size(170, 25)
        Label2.TabIndex = 2
        Label2.Text = "KODE AKUN PPN"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(28, 22)
        Label1.Name = "Label1"
        Label1.Size = New Size(196, 25)
        Label1.TabIndex = 1
        Label1.Text = "KODE AKUN BAYAR"
        ' 
        ' XtraTabPage2
        ' 
        XtraTabPage2.Controls.Add(Button3)
        XtraTabPage2.Controls.Add(Button4)
        XtraTabPage2.Controls.Add(LookUpEdit4)
        XtraTabPage2.Controls.Add(LookUpEdit5)
        XtraTabPage2.Controls.Add(LookUpEdit6)
        XtraTabPage2.Controls.Add(Label4)
        XtraTabPage2.Controls.Add(Label5)
        XtraTabPage2.Controls.Add(Label6)
        XtraTabPage2.Margin = New Padding(3, 5, 3, 5)
        XtraTabPage2.Name = "XtraTabPage2"
        XtraTabPage2.Size = New Size(1011, 712)
        XtraTabPage2.Text = "RETUR PEMBELIAN"
        ' 
        ' Button3
        ' 
        Button3.BackColor = Color.White
        Button3.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button3.Caption = "KELUAR"
        Button3.ConfirmMessage = "Yakin ingin keluar?"
        Button3.ConfirmTitle = "Exit"
        Button3.Cursor = Cursors.Hand
        Button3.Font = New Font("Segoe UI", 12F)
        Button3.Glyph = "?"
        Button3.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button3.GlyphColor = Color.White
        Button3.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button3.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button3.Location = New Point(785, 180)
        Button3.Margin = New Padding(3, 5, 3, 5)
        Button3.Name = "Button3"
        Button3.Size = New Size(253, 67)
        Button3.TabIndex = 13
        Button3.Text = "KELUAR"
        Button3.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button4
        ' 
        Button4.BackColor = Color.White
        Button4.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button4.Caption = "SIMPAN"
        Button4.Cursor = Cursors.Hand
        Button4.Font = New Font("Segoe UI", 12F)
        Button4.Glyph = "?"
        Button4.GlyphBackColor = Color.White
        Button4.GlyphColor = Color.DimGray
        Button4.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button4.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button4.Location = New Point(30, 180)
        Button4.Margin = New Padding(3, 5, 3, 5)
        Button4.Name = "Button4"
        Button4.Size = New Size(253, 67)
        Button4.TabIndex = 12
        Button4.Text = "SIMPAN"
        Button4.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' LookUpEdit4
        ' 
        LookUpEdit4.Location = New Point(289, 121)
        LookUpEdit4.Margin = New Padding(3, 5, 3, 5)
        LookUpEdit4.Name = "LookUpEdit4"
        LookUpEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LookUpEdit4.Size = New Size(712, 40)
        LookUpEdit4.TabIndex = 11
        ' 
        ' LookUpEdit5
        ' 
        LookUpEdit5.Location = New Point(289, 67)
        LookUpEdit5.Margin = New Padding(3, 5, 3, 5)
        LookUpEdit5.Name = "LookUpEdit5"
        LookUpEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LookUpEdit5.Size = New Size(712, 40)
        LookUpEdit5.TabIndex = 10
        ' 
        ' LookUpEdit6
        ' 
        LookUpEdit6.Location = New Point(289, 12)
        LookUpEdit6.Margin = New Padding(3, 5, 3, 5)
        LookUpEdit6.Name = "LookUpEdit6"
        LookUpEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LookUpEdit6.Size = New Size(712, 40)
        LookUpEdit6.TabIndex = 6
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(25, 128)
        Label4.Name = "Label4"
        Label4.Size = New Size(191, 25)
        Label4.TabIndex = 9
        Label4.Text = "KODE AKUN BIAYA"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(25, 74)
        Label5.Name = "Label5"
        Label5.Size = New Size(170, 25)
        Label5.TabIndex = 8
        Label5.Text = "KODE AKUN PPN"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(25, 19)
        Label6.Name = "Label6"
        Label6.Size = New Size(196, 25)
        Label6.TabIndex = 7
        Label6.Text = "KODE AKUN BAYAR"
        ' 
        ' XtraTabPage3
        ' 
        XtraTabPage3.Controls.Add(TXTKDAKUNPOTONGANPJ)
        XtraTabPage3.Controls.Add(Label14)
        XtraTabPage3.Controls.Add(Button5)
        XtraTabPage3.Controls.Add(Button6)
        XtraTabPage3.Controls.Add(TXTKDAKUNBIAYAPJ)
        XtraTabPage3.Controls.Add(TXTKDAKUNPPNPJ)
        XtraTabPage3.Controls.Add(TXTKDAKUNBYRPJ)
        XtraTabPage3.Controls.Add(Label7)
        XtraTabPage3.Controls.Add(Label8)
        XtraTabPage3.Controls.Add(Label9)
        XtraTabPage3.Margin = New Padding(3, 5, 3, 5)
        XtraTabPage3.Name = "XtraTabPage3"
        XtraTabPage3.Size = New Size(1011, 712)
        XtraTabPage3.Text = "PENJUALAN"
        ' 
        ' TXTKDAKUNPOTONGANPJ
        ' 
        TXTKDAKUNPOTONGANPJ.Location = New Point(318, 68)
        TXTKDAKUNPOTONGANPJ.Margin = New Padding(3, 5, 3, 5)
        TXTKDAKUNPOTONGANPJ.Name = "TXTKDAKUNPOTONGANPJ"
        TXTKDAKUNPOTONGANPJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKDAKUNPOTONGANPJ.Size = New Size(683, 40)
        TXTKDAKUNPOTONGANPJ.TabIndex = 20
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Location = New Point(19, 75)
        Label14.Name = "Label14"
        Label14.Size = New Size(241, 25)
        Label14.TabIndex = 21
        Label14.Text = "KODE AKUN POTONGAN"
        ' 
        ' Button5
        ' 
        Button5.BackColor = Color.White
        Button5.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button5.Caption = "KELUAR"
        Button5.ConfirmMessage = "Yakin ingin keluar?"
        Button5.ConfirmTitle = "Exit"
        Button5.Cursor = Cursors.Hand
        Button5.Font = New Font("Segoe UI", 12F)
        Button5.Glyph = "?"
        Button5.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button5.GlyphColor = Color.White
        Button5.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button5.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button5.Location = New Point(794, 251)
        Button5.Margin = New Padding(3, 5, 3, 5)
        Button5.Name = "Button5"
        Button5.Size = New Size(253, 67)
        Button5.TabIndex = 19
        Button5.Text = "KELUAR"
        Button5.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button6
        ' 
        Button6.BackColor = Color.White
        Button6.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button6.Caption = "SIMPAN"
        Button6.Cursor = Cursors.Hand
        Button6.Font = New Font("Segoe UI", 12F)
        Button6.Glyph = "?"
        Button6.GlyphBackColor = Color.White
        Button6.GlyphColor = Color.DimGray
        Button6.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button6.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button6.Location = New Point(24, 251)
        Button6.Margin = New Padding(3, 5, 3, 5)
        Button6.Name = "Button6"
        Button6.Size = New Size(253, 67)
        Button6.TabIndex = 18
        Button6.Text = "SIMPAN"
        Button6.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' TXTKDAKUNBIAYAPJ
        ' 
        TXTKDAKUNBIAYAPJ.Location = New Point(318, 176)
        TXTKDAKUNBIAYAPJ.Margin = New Padding(3, 5, 3, 5)
        TXTKDAKUNBIAYAPJ.Name = "TXTKDAKUNBIAYAPJ"
        TXTKDAKUNBIAYAPJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKDAKUNBIAYAPJ.Size = New Size(683, 40)
        TXTKDAKUNBIAYAPJ.TabIndex = 17
        ' 
        ' TXTKDAKUNPPNPJ
        ' 
        TXTKDAKUNPPNPJ.Location = New Point(318, 122)
        TXTKDAKUNPPNPJ.Margin = New Padding(3, 5, 3, 5)
        TXTKDAKUNPPNPJ.Name = "TXTKDAKUNPPNPJ"
        TXTKDAKUNPPNPJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKDAKUNPPNPJ.Size = New Size(683, 40)
        TXTKDAKUNPPNPJ.TabIndex = 16
        ' 
        ' TXTKDAKUNBYRPJ
        ' 
        TXTKDAKUNBYRPJ.Location = New Point(318, 14)
        TXTKDAKUNBYRPJ.Margin = New Padding(3, 5, 3, 5)
        TXTKDAKUNBYRPJ.Name = "TXTKDAKUNBYRPJ"
        TXTKDAKUNBYRPJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKDAKUNBYRPJ.Size = New Size(683, 40)
        TXTKDAKUNBYRPJ.TabIndex = 12
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(19, 183)
        Label7.Name = "Label7"
        Label7.Size = New Size(191, 25)
        Label7.TabIndex = 15
        Label7.Text = "KODE AKUN BIAYA"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(19, 128)
        Label8.Name = "Label8"
        Label8.Size = New Size(170, 25)
        Label8.TabIndex = 14
        Label8.Text = "KODE AKUN PPN"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Location = New Point(19, 21)
        Label9.Name = "Label9"
        Label9.Size = New Size(196, 25)
        Label9.TabIndex = 13
        Label9.Text = "KODE AKUN BAYAR"
        ' 
        ' XtraTabPage4
        ' 
        XtraTabPage4.Controls.Add(Button7)
        XtraTabPage4.Controls.Add(Button8)
        XtraTabPage4.Controls.Add(TXTKDAKUNBIAYARPJ)
        XtraTabPage4.Controls.Add(TXTKDAKUNPPNRPJ)
        XtraTabPage4.Controls.Add(TXTKDAKUNRETURRPJ)
        XtraTabPage4.Controls.Add(Label10)
        XtraTabPage4.Controls.Add(Label11)
        XtraTabPage4.Controls.Add(Label12)
        XtraTabPage4.Margin = New Padding(3, 5, 3, 5)
        XtraTabPage4.Name = "XtraTabPage4"
        XtraTabPage4.Size = New Size(1011, 712)
        XtraTabPage4.Text = "RETUR PENJUALAN"
        ' 
        ' Button7
        ' 
        Button7.BackColor = Color.White
        Button7.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button7.Caption = "KELUAR"
        Button7.ConfirmMessage = "Yakin ingin keluar?"
        Button7.ConfirmTitle = "Exit"
        Button7.Cursor = Cursors.Hand
        Button7.Font = New Font("Segoe UI", 12F)
        Button7.Glyph = "?"
        Button7.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button7.GlyphColor = Color.White
        Button7.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button7.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button7.Location = New Point(799, 184)
        Button7.Margin = New Padding(3, 5, 3, 5)
        Button7.Name = "Button7"
        Button7.Size = New Size(253, 67)
        Button7.TabIndex = 19
        Button7.Text = "KELUAR"
        Button7.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button8
        ' 
        Button8.BackColor = Color.White
        Button8.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button8.Caption = "SIMPAN"
        Button8.Cursor = Cursors.Hand
        Button8.Font = New Font("Segoe UI", 12F)
        Button8.Glyph = "?"
        Button8.GlyphBackColor = Color.White
        Button8.GlyphColor = Color.DimGray
        Button8.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button8.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button8.Location = New Point(22, 184)
        Button8.Margin = New Padding(3, 5, 3, 5)
        Button8.Name = "Button8"
        Button8.Size = New Size(253, 67)
        Button8.TabIndex = 18
        Button8.Text = "SIMPAN"
        Button8.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' TXTKDAKUNBIAYARPJ
        ' 
        TXTKDAKUNBIAYARPJ.Location = New Point(260, 119)
        TXTKDAKUNBIAYARPJ.Margin = New Padding(3, 5, 3, 5)
        TXTKDAKUNBIAYARPJ.Name = "TXTKDAKUNBIAYARPJ"
        TXTKDAKUNBIAYARPJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKDAKUNBIAYARPJ.Size = New Size(741, 40)
        TXTKDAKUNBIAYARPJ.TabIndex = 17
        ' 
        ' TXTKDAKUNPPNRPJ
        ' 
        TXTKDAKUNPPNRPJ.Location = New Point(260, 66)
        TXTKDAKUNPPNRPJ.Margin = New Padding(3, 5, 3, 5)
        TXTKDAKUNPPNRPJ.Name = "TXTKDAKUNPPNRPJ"
        TXTKDAKUNPPNRPJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKDAKUNPPNRPJ.Size = New Size(741, 40)
        TXTKDAKUNPPNRPJ.TabIndex = 16
        ' 
        ' TXTKDAKUNRETURRPJ
        ' 
        TXTKDAKUNRETURRPJ.Location = New Point(260, 13)
        TXTKDAKUNRETURRPJ.Margin = New Padding(3, 5, 3, 5)
        TXTKDAKUNRETURRPJ.Name = "TXTKDAKUNRETURRPJ"
        TXTKDAKUNRETURRPJ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKDAKUNRETURRPJ.Size = New Size(741, 40)
        TXTKDAKUNRETURRPJ.TabIndex = 12
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Location = New Point(17, 126)
        Label10.Name = "Label10"
        Label10.Size = New Size(191, 25)
        Label10.TabIndex = 15
        Label10.Text = "KODE AKUN BIAYA"
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Location = New Point(17, 73)
        Label11.Name = "Label11"
        Label11.Size = New Size(170, 25)
        Label11.TabIndex = 14
        Label11.Text = "KODE AKUN PPN"
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Location = New Point(17, 20)
        Label12.Name = "Label12"
        Label12.Size = New Size(196, 25)
        Label12.TabIndex = 13
        Label12.Text = "KODE AKUN RETUR"
        ' 
        ' XtraTabPage5
        ' 
        XtraTabPage5.Controls.Add(TXTKODEAKUNBIAYAPELUNASANHUTANG)
        XtraTabPage5.Controls.Add(Label22)
        XtraTabPage5.Controls.Add(Button9)
        XtraTabPage5.Controls.Add(Button10)
        XtraTabPage5.Controls.Add(TXTKODEAKUNPOTPELUNASANHUTANG)
        XtraTabPage5.Controls.Add(Label15)
        XtraTabPage5.Margin = New Padding(3, 5, 3, 5)
        XtraTabPage5.Name = "XtraTabPage5"
        XtraTabPage5.Size = New Size(1011, 712)
        XtraTabPage5.Text = "POTONGAN PELUNASAN HUTANG"
        ' 
        ' TXTKODEAKUNBIAYAPELUNASANHUTANG
        ' 
        TXTKODEAKUNBIAYAPELUNASANHUTANG.Location = New Point(333, 62)
        TXTKODEAKUNBIAYAPELUNASANHUTANG.Margin = New Padding(3, 5, 3, 5)
        TXTKODEAKUNBIAYAPELUNASANHUTANG.Name = "TXTKODEAKUNBIAYAPELUNASANHUTANG"
        TXTKODEAKUNBIAYAPELUNASANHUTANG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKODEAKUNBIAYAPELUNASANHUTANG.Size = New Size(668, 40)
        TXTKODEAKUNBIAYAPELUNASANHUTANG.TabIndex = 23
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Location = New Point(15, 69)
        Label22.Name = "Label22"
        Label22.Size = New Size(191, 25)
        Label22.TabIndex = 22
        Label22.Text = "KODE AKUN BIAYA"
        ' 
        ' Button9
        ' 
        Button9.BackColor = Color.White
        Button9.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button9.Caption = "KELUAR"
        Button9.ConfirmMessage = "Yakin ingin keluar?"
        Button9.ConfirmTitle = "Exit"
        Button9.Cursor = Cursors.Hand
        Button9.Font = New Font("Segoe UI", 12F)
        Button9.Glyph = "?"
        Button9.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button9.GlyphColor = Color.White
        Button9.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button9.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button9.Location = New Point(783, 133)
        Button9.Margin = New Padding(3, 5, 3, 5)
        Button9.Name = "Button9"
        Button9.Size = New Size(253, 67)
        Button9.TabIndex = 21
        Button9.Text = "KELUAR"
        Button9.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button10
        ' 
        Button10.BackColor = Color.White
        Button10.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button10.Caption = "SIMPAN"
        Button10.Cursor = Cursors.Hand
        Button10.Font = New Font("Segoe UI", 12F)
        Button10.Glyph = "?"
        Button10.GlyphBackColor = Color.White
        Button10.GlyphColor = Color.DimGray
        Button10.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button10.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button10.Location = New Point(20, 133)
        Button10.Margin = New Padding(3, 5, 3, 5)
        Button10.Name = "Button10"
        Button10.Size = New Size(253, 67)
        Button10.TabIndex = 20
        Button10.Text = "SIMPAN"
        Button10.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' TXTKODEAKUNPOTPELUNASANHUTANG
        ' 
        TXTKODEAKUNPOTPELUNASANHUTANG.Location = New Point(333, 12)
        TXTKODEAKUNPOTPELUNASANHUTANG.Margin = New Padding(3, 5, 3, 5)
        TXTKODEAKUNPOTPELUNASANHUTANG.Name = "TXTKODEAKUNPOTPELUNASANHUTANG"
        TXTKODEAKUNPOTPELUNASANHUTANG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKODEAKUNPOTPELUNASANHUTANG.Size = New Size(668, 40)
        TXTKODEAKUNPOTPELUNASANHUTANG.TabIndex = 19
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Location = New Point(15, 19)
        Label15.Name = "Label15"
        Label15.Size = New Size(241, 25)
        Label15.TabIndex = 18
        Label15.Text = "KODE AKUN POTONGAN"
        ' 
        ' XtraTabPage6
        ' 
        XtraTabPage6.Controls.Add(TXTKODEAKUNBIAYAPIUTANG)
        XtraTabPage6.Controls.Add(Label23)
        XtraTabPage6.Controls.Add(Button11)
        XtraTabPage6.Controls.Add(Button12)
        XtraTabPage6.Controls.Add(TXTKODEAKUNPOTONGANPIUTANG)
        XtraTabPage6.Controls.Add(Label16)
        XtraTabPage6.Margin = New Padding(3, 5, 3, 5)
        XtraTabPage6.Name = "XtraTabPage6"
        XtraTabPage6.Size = New Size(1011, 712)
        XtraTabPage6.Text = "POTONGAN PELUNASAN PIUTANG"
        ' 
        ' TXTKODEAKUNBIAYAPIUTANG
        ' 
        TXTKODEAKUNBIAYAPIUTANG.Location = New Point(330, 75)
        TXTKODEAKUNBIAYAPIUTANG.Margin = New Padding(3, 5, 3, 5)
        TXTKODEAKUNBIAYAPIUTANG.Name = "TXTKODEAKUNBIAYAPIUTANG"
        TXTKODEAKUNBIAYAPIUTANG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKODEAKUNBIAYAPIUTANG.Size = New Size(671, 40)
        TXTKODEAKUNBIAYAPIUTANG.TabIndex = 25
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Location = New Point(20, 82)
        Label23.Name = "Label23"
        Label23.Size = New Size(191, 25)
        Label23.TabIndex = 24
        Label23.Text = "KODE AKUN BIAYA"
        ' 
        ' Button11
        ' 
        Button11.BackColor = Color.White
        Button11.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button11.Caption = "KELUAR"
        Button11.ConfirmMessage = "Yakin ingin keluar?"
        Button11.ConfirmTitle = "Exit"
        Button11.Cursor = Cursors.Hand
        Button11.Font = New Font("Segoe UI", 12F)
        Button11.Glyph = "?"
        Button11.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button11.GlyphColor = Color.White
        Button11.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button11.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button11.Location = New Point(780, 125)
        Button11.Margin = New Padding(3, 5, 3, 5)
        Button11.Name = "Button11"
        Button11.Size = New Size(253, 67)
        Button11.TabIndex = 21
        Button11.Text = "KELUAR"
        Button11.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button12
        ' 
        Button12.BackColor = Color.White
        Button12.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button12.Caption = "SIMPAN"
        Button12.Cursor = Cursors.Hand
        Button12.Font = New Font("Segoe UI", 12F)
        Button12.Glyph = "?"
        Button12.GlyphBackColor = Color.White
        Button12.GlyphColor = Color.DimGray
        Button12.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button12.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button12.Location = New Point(25, 125)
        Button12.Margin = New Padding(3, 5, 3, 5)
        Button12.Name = "Button12"
        Button12.Size = New Size(253, 67)
        Button12.TabIndex = 20
        Button12.Text = "SIMPAN"
        Button12.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' TXTKODEAKUNPOTONGANPIUTANG
        ' 
        TXTKODEAKUNPOTONGANPIUTANG.Location = New Point(330, 25)
        TXTKODEAKUNPOTONGANPIUTANG.Margin = New Padding(3, 5, 3, 5)
        TXTKODEAKUNPOTONGANPIUTANG.Name = "TXTKODEAKUNPOTONGANPIUTANG"
        TXTKODEAKUNPOTONGANPIUTANG.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        TXTKODEAKUNPOTONGANPIUTANG.Size = New Size(671, 40)
        TXTKODEAKUNPOTONGANPIUTANG.TabIndex = 19
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Location = New Point(20, 32)
        Label16.Name = "Label16"
        Label16.Size = New Size(241, 25)
        Label16.TabIndex = 18
        Label16.Text = "KODE AKUN POTONGAN"
        ' 
        ' XtraTabPage7
        ' 
        XtraTabPage7.Controls.Add(Button14)
        XtraTabPage7.Controls.Add(Button13)
        XtraTabPage7.Controls.Add(LOOKUPAKUNKREDIT)
        XtraTabPage7.Controls.Add(LOOKUPAKUNTUNAI)
        XtraTabPage7.Controls.Add(Label18)
        XtraTabPage7.Controls.Add(Label17)
        XtraTabPage7.Margin = New Padding(3, 5, 3, 5)
        XtraTabPage7.Name = "XtraTabPage7"
        XtraTabPage7.Size = New Size(1011, 712)
        XtraTabPage7.Text = "KASIR"
        ' 
        ' Button14
        ' 
        Button14.BackColor = Color.White
        Button14.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button14.Caption = "KELUAR"
        Button14.ConfirmMessage = "Yakin ingin keluar?"
        Button14.ConfirmTitle = "Exit"
        Button14.Cursor = Cursors.Hand
        Button14.Font = New Font("Segoe UI", 12F)
        Button14.Glyph = "?"
        Button14.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button14.GlyphColor = Color.White
        Button14.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button14.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button14.Location = New Point(785, 128)
        Button14.Margin = New Padding(3, 5, 3, 5)
        Button14.Name = "Button14"
        Button14.Size = New Size(253, 67)
        Button14.TabIndex = 22
        Button14.Text = "KELUAR"
        Button14.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button13
        ' 
        Button13.BackColor = Color.White
        Button13.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button13.Caption = "SIMPAN"
        Button13.Cursor = Cursors.Hand
        Button13.Font = New Font("Segoe UI", 12F)
        Button13.Glyph = "?"
        Button13.GlyphBackColor = Color.White
        Button13.GlyphColor = Color.DimGray
        Button13.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button13.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button13.Location = New Point(30, 128)
        Button13.Margin = New Padding(3, 5, 3, 5)
        Button13.Name = "Button13"
        Button13.Size = New Size(253, 67)
        Button13.TabIndex = 11
        Button13.Text = "SIMPAN"
        Button13.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' LOOKUPAKUNKREDIT
        ' 
        LOOKUPAKUNKREDIT.Location = New Point(215, 78)
        LOOKUPAKUNKREDIT.Margin = New Padding(3, 5, 3, 5)
        LOOKUPAKUNKREDIT.Name = "LOOKUPAKUNKREDIT"
        LOOKUPAKUNKREDIT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPAKUNKREDIT.Size = New Size(786, 40)
        LOOKUPAKUNKREDIT.TabIndex = 10
        ' 
        ' LOOKUPAKUNTUNAI
        ' 
        LOOKUPAKUNTUNAI.Location = New Point(215, 28)
        LOOKUPAKUNTUNAI.Margin = New Padding(3, 5, 3, 5)
        LOOKUPAKUNTUNAI.Name = "LOOKUPAKUNTUNAI"
        LOOKUPAKUNTUNAI.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPAKUNTUNAI.Size = New Size(786, 40)
        LOOKUPAKUNTUNAI.TabIndex = 9
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Location = New Point(25, 93)
        Label18.Name = "Label18"
        Label18.Size = New Size(83, 25)
        Label18.TabIndex = 8
        Label18.Text = "KREDIT"
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Location = New Point(25, 35)
        Label17.Name = "Label17"
        Label17.Size = New Size(73, 25)
        Label17.TabIndex = 7
        Label17.Text = "TUNAI"
        ' 
        ' XtraTabPage8
        ' 
        XtraTabPage8.Controls.Add(Button16)
        XtraTabPage8.Controls.Add(Button15)
        XtraTabPage8.Controls.Add(LookUpLabaRugiBerjalan)
        XtraTabPage8.Controls.Add(Label19)
        XtraTabPage8.Margin = New Padding(3, 5, 3, 5)
        XtraTabPage8.Name = "XtraTabPage8"
        XtraTabPage8.Size = New Size(1011, 712)
        XtraTabPage8.Text = "LABA RUGI TAHUN BERJALAN"
        ' 
        ' Button16
        ' 
        Button16.BackColor = Color.White
        Button16.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button16.Caption = "KELUAR"
        Button16.ConfirmMessage = "Yakin ingin keluar?"
        Button16.ConfirmTitle = "Exit"
        Button16.Cursor = Cursors.Hand
        Button16.Font = New Font("Segoe UI", 12F)
        Button16.Glyph = "?"
        Button16.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button16.GlyphColor = Color.White
        Button16.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button16.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button16.Location = New Point(793, 80)
        Button16.Margin = New Padding(3, 5, 3, 5)
        Button16.Name = "Button16"
        Button16.Size = New Size(253, 67)
        Button16.TabIndex = 3
        Button16.Text = "KELUAR"
        Button16.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button15
        ' 
        Button15.BackColor = Color.White
        Button15.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button15.Caption = "SIMPAN "
        Button15.Cursor = Cursors.Hand
        Button15.Font = New Font("Segoe UI", 12F)
        Button15.Glyph = "?"
        Button15.GlyphBackColor = Color.White
        Button15.GlyphColor = Color.DimGray
        Button15.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button15.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button15.Location = New Point(28, 80)
        Button15.Margin = New Padding(3, 5, 3, 5)
        Button15.Name = "Button15"
        Button15.Size = New Size(253, 67)
        Button15.TabIndex = 2
        Button15.Text = "SIMPAN "
        Button15.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' LookUpLabaRugiBerjalan
        ' 
        LookUpLabaRugiBerjalan.Location = New Point(379, 24)
        LookUpLabaRugiBerjalan.Margin = New Padding(3, 5, 3, 5)
        LookUpLabaRugiBerjalan.Name = "LookUpLabaRugiBerjalan"
        LookUpLabaRugiBerjalan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LookUpLabaRugiBerjalan.Size = New Size(610, 40)
        LookUpLabaRugiBerjalan.TabIndex = 1
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Location = New Point(23, 31)
        Label19.Name = "Label19"
        Label19.Size = New Size(295, 25)
        Label19.TabIndex = 0
        Label19.Text = "LABA RUGI TAHUN BERJALAN"
        ' 
        ' XtraTabPage9
        ' 
        XtraTabPage9.Controls.Add(Button17)
        XtraTabPage9.Controls.Add(Button18)
        XtraTabPage9.Controls.Add(LOOKUPAKUNHITUNGFISIKK)
        XtraTabPage9.Controls.Add(LOOKUPAKUNHITUNGFISIKD)
        XtraTabPage9.Controls.Add(Label20)
        XtraTabPage9.Controls.Add(Label21)
        XtraTabPage9.Margin = New Padding(5)
        XtraTabPage9.Name = "XtraTabPage9"
        XtraTabPage9.Size = New Size(1011, 712)
        XtraTabPage9.Text = "HITUNG FISIK"
        ' 
        ' Button17
        ' 
        Button17.BackColor = Color.White
        Button17.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button17.Caption = "KELUAR"
        Button17.ConfirmMessage = "Yakin ingin keluar?"
        Button17.ConfirmTitle = "Exit"
        Button17.Cursor = Cursors.Hand
        Button17.Font = New Font("Segoe UI", 12F)
        Button17.Glyph = "?"
        Button17.GlyphBackColor = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button17.GlyphColor = Color.White
        Button17.IconBorderColorFix = Color.FromArgb(CByte(232), CByte(48), CByte(66))
        Button17.IconKind = FixedActionButtonBase.FixedIconKind.CloseX
        Button17.Location = New Point(803, 124)
        Button17.Margin = New Padding(3, 5, 3, 5)
        Button17.Name = "Button17"
        Button17.Size = New Size(253, 67)
        Button17.TabIndex = 16
        Button17.Text = "KELUAR"
        Button17.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' Button18
        ' 
        Button18.BackColor = Color.White
        Button18.BorderColorFix = Color.FromArgb(CByte(170), CByte(170), CByte(170))
        Button18.Caption = "SIMPAN "
        Button18.Cursor = Cursors.Hand
        Button18.Font = New Font("Segoe UI", 12F)
        Button18.Glyph = "?"
        Button18.GlyphBackColor = Color.White
        Button18.GlyphColor = Color.DimGray
        Button18.IconBorderColorFix = Color.FromArgb(CByte(120), CByte(120), CByte(120))
        Button18.IconKind = FixedActionButtonBase.FixedIconKind.Save
        Button18.Location = New Point(36, 124)
        Button18.Margin = New Padding(3, 5, 3, 5)
        Button18.Name = "Button18"
        Button18.Size = New Size(253, 67)
        Button18.TabIndex = 15
        Button18.Text = "SIMPAN "
        Button18.TextColorFix = Color.FromArgb(CByte(45), CByte(60), CByte(90))
        ' 
        ' LOOKUPAKUNHITUNGFISIKK
        ' 
        LOOKUPAKUNHITUNGFISIKK.Location = New Point(219, 63)
        LOOKUPAKUNHITUNGFISIKK.Margin = New Padding(3, 5, 3, 5)
        LOOKUPAKUNHITUNGFISIKK.Name = "LOOKUPAKUNHITUNGFISIKK"
        LOOKUPAKUNHITUNGFISIKK.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPAKUNHITUNGFISIKK.Size = New Size(782, 40)
        LOOKUPAKUNHITUNGFISIKK.TabIndex = 14
        ' 
        ' LOOKUPAKUNHITUNGFISIKD
        ' 
        LOOKUPAKUNHITUNGFISIKD.Location = New Point(219, 13)
        LOOKUPAKUNHITUNGFISIKD.Margin = New Padding(3, 5, 3, 5)
        LOOKUPAKUNHITUNGFISIKD.Name = "LOOKUPAKUNHITUNGFISIKD"
        LOOKUPAKUNHITUNGFISIKD.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        LOOKUPAKUNHITUNGFISIKD.Size = New Size(782, 40)
        LOOKUPAKUNHITUNGFISIKD.TabIndex = 13
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Location = New Point(31, 78)
        Label20.Name = "Label20"
        Label20.Size = New Size(83, 25)
        Label20.TabIndex = 12
        Label20.Text = "KREDIT"
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Location = New Point(31, 28)
        Label21.Name = "Label21"
        Label21.Size = New Size(75, 25)
        Label21.TabIndex = 11
        Label21.Text = "DEBET"
        ' 
        ' FSETUPAKUNTRANSAKSI
        ' 
        AutoScaleDimensions = New SizeF(12F, 25F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1365, 716)
        Controls.Add(XtraTabControl1)
        IconOptions.Image = CType(resources.GetObject("FSETUPAKUNTRANSAKSI.IconOptions.Image"), Image)
        Margin = New Padding(3, 5, 3, 5)
        Name = "FSETUPAKUNTRANSAKSI"
        StartPosition = FormStartPosition.CenterScreen
        Text = "SETUP AKUN TRANSAKSI"
        CType(XtraTabControl1, ComponentModel.ISupportInitialize).EndInit()
        XtraTabControl1.ResumeLayout(False)
        XtraTabPage1.ResumeLayout(False)
        XtraTabPage1.PerformLayout()
        CType(TXTKDAKUNPOTONGANPB.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LookUpEdit3.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LookUpEdit2.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LookUpEdit1.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage2.ResumeLayout(False)
        XtraTabPage2.PerformLayout()
        CType(LookUpEdit4.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LookUpEdit5.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LookUpEdit6.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage3.ResumeLayout(False)
        XtraTabPage3.PerformLayout()
        CType(TXTKDAKUNPOTONGANPJ.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(TXTKDAKUNBIAYAPJ.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(TXTKDAKUNPPNPJ.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(TXTKDAKUNBYRPJ.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage4.ResumeLayout(False)
        XtraTabPage4.PerformLayout()
        CType(TXTKDAKUNBIAYARPJ.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(TXTKDAKUNPPNRPJ.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(TXTKDAKUNRETURRPJ.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage5.ResumeLayout(False)
        XtraTabPage5.PerformLayout()
        CType(TXTKODEAKUNBIAYAPELUNASANHUTANG.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(TXTKODEAKUNPOTPELUNASANHUTANG.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage6.ResumeLayout(False)
        XtraTabPage6.PerformLayout()
        CType(TXTKODEAKUNBIAYAPIUTANG.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(TXTKODEAKUNPOTONGANPIUTANG.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage7.ResumeLayout(False)
        XtraTabPage7.PerformLayout()
        CType(LOOKUPAKUNKREDIT.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPAKUNTUNAI.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage8.ResumeLayout(False)
        XtraTabPage8.PerformLayout()
        CType(LookUpLabaRugiBerjalan.Properties, ComponentModel.ISupportInitialize).EndInit()
        XtraTabPage9.ResumeLayout(False)
        XtraTabPage9.PerformLayout()
        CType(LOOKUPAKUNHITUNGFISIKK.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(LOOKUPAKUNHITUNGFISIKD.Properties, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
End Class
End Namespace
