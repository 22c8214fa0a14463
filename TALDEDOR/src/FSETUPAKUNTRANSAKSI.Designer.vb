Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSETUPAKUNTRANSAKSI
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Button2 As BtnKeluarFix
    Friend WithEvents Button1 As BtnSimpanFix
    Friend WithEvents LookUpEdit3 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpEdit2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpEdit1 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Button3 As BtnKeluarFix
    Friend WithEvents Button4 As BtnSimpanFix
    Friend WithEvents LookUpEdit4 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpEdit5 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpEdit6 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TXTKDAKUNBIAYAPJ As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXTKDAKUNPPNPJ As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXTKDAKUNBYRPJ As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TXTKDAKUNBIAYARPJ As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXTKDAKUNPPNRPJ As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TXTKDAKUNRETURRPJ As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Button5 As BtnKeluarFix
    Friend WithEvents Button6 As BtnSimpanFix
    Friend WithEvents Button7 As BtnKeluarFix
    Friend WithEvents Button8 As BtnSimpanFix
    Friend WithEvents TXTKDAKUNPOTONGANPB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label13 As Label
    Friend WithEvents TXTKDAKUNPOTONGANPJ As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label14 As Label
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TXTKODEAKUNPOTPELUNASANHUTANG As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label15 As Label
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TXTKODEAKUNPOTONGANPIUTANG As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label16 As Label
    Friend WithEvents Button9 As BtnKeluarFix
    Friend WithEvents Button10 As BtnSimpanFix
    Friend WithEvents Button11 As BtnKeluarFix
    Friend WithEvents Button12 As BtnSimpanFix
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LOOKUPAKUNKREDIT As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LOOKUPAKUNTUNAI As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Button13 As BtnSimpanFix
    Friend WithEvents Button14 As BtnKeluarFix
    Friend WithEvents XtraTabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Button16 As BtnKeluarFix
    Friend WithEvents Button15 As BtnSimpanFix
    Friend WithEvents LookUpLabaRugiBerjalan As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label19 As Label
    Friend WithEvents XtraTabPage9 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Button17 As BtnKeluarFix
    Friend WithEvents Button18 As BtnSimpanFix
    Friend WithEvents LOOKUPAKUNHITUNGFISIKK As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LOOKUPAKUNHITUNGFISIKD As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents TXTKODEAKUNBIAYAPELUNASANHUTANG As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label22 As Label
    Friend WithEvents TXTKODEAKUNBIAYAPIUTANG As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label23 As Label
End Class
End Namespace
