Namespace TALDEDOR
Partial Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents BarButtonItem53 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSIMPANAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRCETAKBUKUTABUNGAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSIMPANANANGGOTA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRHITUNGBUNGA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPINJAMAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRCETAKPINJAMAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRANGSURANJATUHTEMPO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRHITUNGDENDA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRJENISSIMPANAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSETUPAKUNSIMPANPINJAM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRTARIKKAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPEMBAYARANANGSURAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPEMINJAM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem67 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem68 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem69 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRHITUNGFISIK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem71 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSETTINGSTOCK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BRLISTBGKELUAR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLISTPENCAIRANBGKELUAR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup26 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BRHAKAKSES As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLISTBGMASUK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPENCAIRANBGMASUK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup27 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BRPEMBAYARANDENDA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRTIPEJURNAL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRJENISOUTLET As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRTINGKATHARGA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRGUDANG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRTRANSFERSTOCK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSETTINGHARGA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSTOCKGUDANG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLPRPENGIRIMAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup14 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BRPENGIRIMAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage4 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup17 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRRTP As DevExpress.XtraBars.BarButtonItem

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        iExit = New DevExpress.XtraBars.BarButtonItem()
        siStatus = New DevExpress.XtraBars.BarStaticItem()
        rgbiSkins = New DevExpress.XtraBars.RibbonGalleryBarItem()
        helpRibbonPage = New DevExpress.XtraBars.Ribbon.RibbonPage()
        helpRibbonPageGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        iHelp = New DevExpress.XtraBars.BarButtonItem()
        iAbout = New DevExpress.XtraBars.BarButtonItem()
        appMenu = New DevExpress.XtraBars.Ribbon.ApplicationMenu()
        ribbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        ribbonImageCollection = New DevExpress.Utils.ImageCollection(components)
        ribbonImageCollectionLarge = New DevExpress.Utils.ImageCollection(components)
        mailGroup = New DevExpress.XtraNavBar.NavBarGroup()
        organizerGroup = New DevExpress.XtraNavBar.NavBarGroup()
        inboxItem = New DevExpress.XtraNavBar.NavBarItem()
        outboxItem = New DevExpress.XtraNavBar.NavBarItem()
        draftsItem = New DevExpress.XtraNavBar.NavBarItem()
        trashItem = New DevExpress.XtraNavBar.NavBarItem()
        calendarItem = New DevExpress.XtraNavBar.NavBarItem()
        tasksItem = New DevExpress.XtraNavBar.NavBarItem()
        navbarImageCollection = New DevExpress.Utils.ImageCollection(components)
        navbarImageCollectionLarge = New DevExpress.Utils.ImageCollection(components)
        BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup2 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup3 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup4 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup5 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup6 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup7 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup8 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup9 = New DevExpress.XtraBars.BarButtonGroup()
        BarButtonGroup10 = New DevExpress.XtraBars.BarButtonGroup()
        BRMERK = New DevExpress.XtraBars.BarButtonItem()
        BRKATEGORI = New DevExpress.XtraBars.BarButtonItem()
        BRBARANG = New DevExpress.XtraBars.BarButtonItem()
        BRSUPPLIER = New DevExpress.XtraBars.BarButtonItem()
        BRANGGOTA = New DevExpress.XtraBars.BarButtonItem()
        BRPELANGGAN = New DevExpress.XtraBars.BarButtonItem()
        BRJALURSALES = New DevExpress.XtraBars.BarButtonItem()
        BRJUDULAKUN = New DevExpress.XtraBars.BarButtonItem()
        BRSUBJUDULAKUN = New DevExpress.XtraBars.BarButtonItem()
        BRNAMAAKUN = New DevExpress.XtraBars.BarButtonItem()
        BRKUNCIAKUN = New DevExpress.XtraBars.BarButtonItem()
        BRDIVISI = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        BRSALES = New DevExpress.XtraBars.BarButtonItem()
        RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPage6 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPage7 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit()
        RepositoryItemSpreadsheetFontSizeEdit1 = New DevExpress.XtraSpreadsheet.Design.RepositoryItemSpreadsheetFontSizeEdit()
        RepositoryItemPopupGalleryEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupGalleryEdit()
        CommandBarGalleryDropDown1 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown2 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown3 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown4 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown5 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown6 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown7 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown8 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown9 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown10 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown11 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown12 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown13 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown14 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown15 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown16 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown17 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown18 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown19 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown20 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown21 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown22 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown23 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        CommandBarGalleryDropDown24 = New DevExpress.XtraBars.Commands.CommandBarGalleryDropDown()
        TANGGAL = New DevExpress.XtraBars.BarButtonItem()
        WAKTU = New DevExpress.XtraBars.BarButtonItem()
        BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        NAMA = New DevExpress.XtraBars.BarStaticItem()
        BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        HAKAKSES = New DevExpress.XtraBars.BarStaticItem()
        Timer1 = New System.Windows.Forms.Timer(components)
        KODE = New DevExpress.XtraBars.BarStaticItem()
        BRORDERPEMBELIAN = New DevExpress.XtraBars.BarButtonItem()
        BRPEMBELIAN = New DevExpress.XtraBars.BarButtonItem()
        BRRETURPEMBELIAN = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        BRPEMBAYARANHUTANG = New DevExpress.XtraBars.BarButtonItem()
        RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup13 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup15 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup16 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BRORDERPENJUALAN = New DevExpress.XtraBars.BarButtonItem()
        BRPENJUALAN = New DevExpress.XtraBars.BarButtonItem()
        BRRETURPENJUALAN = New DevExpress.XtraBars.BarButtonItem()
        BRPEMBAYARANPENJUALAN = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        BRLISTJURNAL = New DevExpress.XtraBars.BarButtonItem()
        BRJURNAL = New DevExpress.XtraBars.BarButtonItem()
        BRKASMASUK = New DevExpress.XtraBars.BarButtonItem()
        BRKASKELUAR = New DevExpress.XtraBars.BarButtonItem()
        BRTUTUPJURNAL = New DevExpress.XtraBars.BarButtonItem()
        RibbonPageGroup18 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BRSETUPAKUN = New DevExpress.XtraBars.BarButtonItem()
        BRSETUPPERUSAHAAN = New DevExpress.XtraBars.BarButtonItem()
        BRSETUPDATABASE = New DevExpress.XtraBars.BarButtonItem()
        BROPNAME = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem34 = New DevExpress.XtraBars.BarButtonItem()
        BRRAKITAN = New DevExpress.XtraBars.BarButtonItem()
        RibbonPage8 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup19 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup21 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BRLPRPEMBELIAN = New DevExpress.XtraBars.BarButtonItem()
        BRLPRPENJUALAN = New DevExpress.XtraBars.BarButtonItem()
        BRLPRAKUNTANSI = New DevExpress.XtraBars.BarButtonItem()
        BRLPRSTOCK = New DevExpress.XtraBars.BarButtonItem()
        BRLPRSIMPANPINJAM = New DevExpress.XtraBars.BarButtonItem()
        BRLPRHUTANG = New DevExpress.XtraBars.BarButtonItem()
        BRLPRPIUTANG = New DevExpress.XtraBars.BarButtonItem()
        BRKASIR = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem44 = New DevExpress.XtraBars.BarButtonItem()
        BRSETUPOPNAME = New DevExpress.XtraBars.BarButtonItem()
        BRBARCODE = New DevExpress.XtraBars.BarButtonItem()
        BRPENGGUNA = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem48 = New DevExpress.XtraBars.BarButtonItem()
        BRVOUCHER = New DevExpress.XtraBars.BarButtonItem()
        BRKONSINYASI = New DevExpress.XtraBars.BarButtonItem()
        BRPEMBAYARANKONSINYASI = New DevExpress.XtraBars.BarButtonItem()
        BRPENITIP = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem39 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem41 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem42 = New DevExpress.XtraBars.BarButtonItem()
        BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        BRPPN = New DevExpress.XtraBars.BarStaticItem()
        BRMETODEPPN = New DevExpress.XtraBars.BarStaticItem()
        BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        RepositoryItemHypertextLabel1 = New DevExpress.XtraEditors.Repository.RepositoryItemHypertextLabel()
        divisi = New DevExpress.XtraBars.BarButtonItem()
        DocumentManager1 = New DevExpress.XtraBars.Docking2010.DocumentManager(components)
        TabbedView1 = New DevExpress.XtraBars.Docking2010.Views.Tabbed.TabbedView(components)
        BRPROJECT = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem53 = New DevExpress.XtraBars.BarButtonItem()
        BRSIMPANAN = New DevExpress.XtraBars.BarButtonItem()
        BRCETAKBUKUTABUNGAN = New DevExpress.XtraBars.BarButtonItem()
        BRSIMPANANANGGOTA = New DevExpress.XtraBars.BarButtonItem()
        BRHITUNGBUNGA = New DevExpress.XtraBars.BarButtonItem()
        BRPINJAMAN = New DevExpress.XtraBars.BarButtonItem()
        BRCETAKPINJAMAN = New DevExpress.XtraBars.BarButtonItem()
        BRANGSURANJATUHTEMPO = New DevExpress.XtraBars.BarButtonItem()
        BRHITUNGDENDA = New DevExpress.XtraBars.BarButtonItem()
        BRJENISSIMPANAN = New DevExpress.XtraBars.BarButtonItem()
        BRSETUPAKUNSIMPANPINJAM = New DevExpress.XtraBars.BarButtonItem()
        BRTARIKKAN = New DevExpress.XtraBars.BarButtonItem()
        BRPEMBAYARANANGSURAN = New DevExpress.XtraBars.BarButtonItem()
        BRPEMINJAM = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem67 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem68 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem69 = New DevExpress.XtraBars.BarButtonItem()
        BRHITUNGFISIK = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem71 = New DevExpress.XtraBars.BarButtonItem()
        BRSETTINGSTOCK = New DevExpress.XtraBars.BarButtonItem()
        BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        BRLISTBGKELUAR = New DevExpress.XtraBars.BarButtonItem()
        BRLISTPENCAIRANBGKELUAR = New DevExpress.XtraBars.BarButtonItem()
        RibbonPageGroup26 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BRHAKAKSES = New DevExpress.XtraBars.BarButtonItem()
        BRLISTBGMASUK = New DevExpress.XtraBars.BarButtonItem()
        BRPENCAIRANBGMASUK = New DevExpress.XtraBars.BarButtonItem()
        RibbonPageGroup27 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BRPEMBAYARANDENDA = New DevExpress.XtraBars.BarButtonItem()
        BRTIPEJURNAL = New DevExpress.XtraBars.BarButtonItem()
        BRJENISOUTLET = New DevExpress.XtraBars.BarButtonItem()
        BRTINGKATHARGA = New DevExpress.XtraBars.BarButtonItem()
        BRGUDANG = New DevExpress.XtraBars.BarButtonItem()
        BRTRANSFERSTOCK = New DevExpress.XtraBars.BarButtonItem()
        BRSETTINGHARGA = New DevExpress.XtraBars.BarButtonItem()
        BRSTOCKGUDANG = New DevExpress.XtraBars.BarButtonItem()
        BRLPRPENGIRIMAN = New DevExpress.XtraBars.BarButtonItem()
        RibbonPageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BRPENGIRIMAN = New DevExpress.XtraBars.BarButtonItem()
        RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup17 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        BRRTP = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu()
        BRHUTANGAWAL = New DevExpress.XtraBars.BarButtonItem()
        BRPIUTANGAWAL = New DevExpress.XtraBars.BarButtonItem()
        BREXIT = New DevExpress.XtraBars.BarButtonItem()
        PopupMenu1 = New DevExpress.XtraBars.PopupMenu()
        BRPROMOSI = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        BRGRUPAKUN = New DevExpress.XtraBars.BarButtonItem()
        BRMATAUANG = New DevExpress.XtraBars.BarButtonItem()
        BRASSET = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        RibbonPage9 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        RibbonPageGroup24 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        RibbonPage5 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        RibbonPageGroup20 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup22 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPageGroup23 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        RibbonPage10 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem()
        BRKARYAWAN = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem32 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem33 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem35 = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem36 = New DevExpress.XtraBars.BarButtonItem()
        RibbonPageGroup25 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        BRRUTESALES = New DevExpress.XtraBars.BarButtonItem()
        BarButtonItem38 = New DevExpress.XtraBars.BarButtonItem()
        ribbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        CType(ribbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' ribbonControl
        ' 
        ribbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {
            iExit, siStatus, rgbiSkins, iHelp, iAbout, BarButtonGroup1, BarButtonGroup2, BarButtonGroup3,
            BarButtonGroup4, BarButtonGroup5, BarButtonGroup6, BarButtonGroup7, BarButtonGroup8, BarButtonGroup9, BarButtonGroup10, BRMERK,
            BRKATEGORI, BRBARANG, BRSUPPLIER, BRANGGOTA, BRPELANGGAN, BRJALURSALES, BRJUDULAKUN, BRSUBJUDULAKUN,
            BRNAMAAKUN, BRKUNCIAKUN, BRDIVISI, BarButtonItem13, BRSALES, TANGGAL, WAKTU, BarStaticItem1,
            NAMA, BarStaticItem3, HAKAKSES, KODE, BRORDERPEMBELIAN, BRPEMBELIAN, BRRETURPEMBELIAN, BarButtonItem18,
            BRPEMBAYARANHUTANG, BRORDERPENJUALAN, BRPENJUALAN, BRRETURPENJUALAN, BRPEMBAYARANPENJUALAN, BarButtonItem24, BRLISTJURNAL, BRJURNAL,
            BRKASMASUK, BRKASKELUAR, BRTUTUPJURNAL, BRSETUPAKUN, BRSETUPPERUSAHAAN, BRSETUPDATABASE, BROPNAME, BarButtonItem34,
            BRRAKITAN, BRLPRPEMBELIAN, BRLPRPENJUALAN, BRLPRAKUNTANSI, BRLPRSTOCK, BRLPRSIMPANPINJAM, BRLPRHUTANG, BRLPRPIUTANG,
            BRKASIR, BarButtonItem44, BRSETUPOPNAME, BRBARCODE, BRPENGGUNA, BarButtonItem48, BRVOUCHER, BRKONSINYASI,
            BRPEMBAYARANKONSINYASI, BRPENITIP, BarButtonItem39, BarButtonItem40, BarButtonItem41, BarButtonItem42, BarStaticItem5, BRPPN,
            BRMETODEPPN, BarStaticItem4, BarEditItem1, divisi, BRPROJECT, BarButtonItem53, BRSIMPANAN, BRCETAKBUKUTABUNGAN,
            BRSIMPANANANGGOTA, BRHITUNGBUNGA, BRPINJAMAN, BRCETAKPINJAMAN, BRANGSURANJATUHTEMPO, BRHITUNGDENDA, BRJENISSIMPANAN, BRSETUPAKUNSIMPANPINJAM,
            BRTARIKKAN, BRPEMBAYARANANGSURAN, BRPEMINJAM, BarButtonItem67, BarButtonItem68, BarButtonItem69, BRHITUNGFISIK, BarButtonItem71,
            BRSETTINGSTOCK, BarStaticItem2, BRLISTBGKELUAR, BRLISTPENCAIRANBGKELUAR, BRHAKAKSES, BRLISTBGMASUK, BRPENCAIRANBGMASUK, BRPEMBAYARANDENDA,
            BRTIPEJURNAL, BRJENISOUTLET, BRTINGKATHARGA, BRGUDANG, BRTRANSFERSTOCK, BRSETTINGHARGA, BRSTOCKGUDANG, BRLPRPENGIRIMAN,
            BRPENGIRIMAN, BarButtonItem1, BRRTP, BarButtonItem2, BarButtonItem3, BRHUTANGAWAL, BRPIUTANGAWAL, BREXIT,
            BRPROMOSI, BarButtonItem5, BRGRUPAKUN, BRMATAUANG, BRASSET, BarButtonItem9, BarButtonItem10, BarButtonItem11,
            BarButtonItem12, BarButtonItem14, BarButtonItem15, BarButtonItem16, BarButtonItem17, BarButtonItem19, BarButtonItem20, BarButtonItem21,
            BarButtonItem22, BarButtonItem23, BarButtonItem25, BarButtonItem26, BarButtonItem27, BarButtonItem28, BarButtonItem29, BRKARYAWAN,
            BarButtonItem31, BarButtonItem32, BarButtonItem33, BarButtonItem35, BarButtonItem36, BRRUTESALES, BarButtonItem38})
        ribbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {RibbonPage1, RibbonPage2, RibbonPage3, RibbonPage8, RibbonPage4, RibbonPage5,
            RibbonPage6, RibbonPage9, RibbonPage10, RibbonPage7, helpRibbonPage})
        ribbonControl.StatusBar = ribbonStatusBar
        ' 
        ' RibbonPage1
        ' 
        RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup1, RibbonPageGroup2, RibbonPageGroup3, RibbonPageGroup4})
        RibbonPage1.Text = "DATA"
        ' 
        ' RibbonPageGroup1
        ' 
        RibbonPageGroup1.ItemLinks.Add(BRMERK)
        RibbonPageGroup1.ItemLinks.Add(BRKATEGORI)
        RibbonPageGroup1.ItemLinks.Add(BRBARANG)
        RibbonPageGroup1.ItemLinks.Add(BRBARCODE)
        RibbonPageGroup1.ItemLinks.Add(BRPROMOSI)
        RibbonPageGroup1.ItemLinks.Add(BRVOUCHER)
        RibbonPageGroup1.Text = "BARANG"
        BRMERK.Caption = "MERK"
        BRKATEGORI.Caption = "KATEGORI"
        BRBARANG.Caption = "BARANG"
        BRBARCODE.Caption = "BARCODE"
        BRPROMOSI.Caption = "PROMOSI"
        BRVOUCHER.Caption = "VOUCHER"
        ' 
        ' RibbonPageGroup2
        ' 
        RibbonPageGroup2.ItemLinks.Add(BRSUPPLIER)
        RibbonPageGroup2.ItemLinks.Add(BRPELANGGAN)
        RibbonPageGroup2.ItemLinks.Add(BRPENITIP)
        RibbonPageGroup2.ItemLinks.Add(BRANGGOTA)
        RibbonPageGroup2.ItemLinks.Add(BRPEMINJAM)
        RibbonPageGroup2.ItemLinks.Add(BRJENISOUTLET)
        RibbonPageGroup2.Text = "RELASI"
        BRSUPPLIER.Caption = "SUPPLIER"
        BRPELANGGAN.Caption = "PELANGGAN"
        BRPENITIP.Caption = "PENITIP"
        BRANGGOTA.Caption = "ANGGOTA"
        BRPEMINJAM.Caption = "PEMINJAM"
        BRJENISOUTLET.Caption = "JENIS OUTLET"
        ' 
        ' RibbonPageGroup3
        ' 
        RibbonPageGroup3.ItemLinks.Add(BRJALURSALES)
        RibbonPageGroup3.ItemLinks.Add(BRRUTESALES)
        RibbonPageGroup3.ItemLinks.Add(BRSALES)
        RibbonPageGroup3.ItemLinks.Add(BRKARYAWAN)
        RibbonPageGroup3.ItemLinks.Add(BRPENGGUNA)
        RibbonPageGroup3.ItemLinks.Add(BRDIVISI)
        RibbonPageGroup3.ItemLinks.Add(BRPROJECT)
        RibbonPageGroup3.Text = "UMUM"
        BRJALURSALES.Caption = "JALUR SALES"
        BRRUTESALES.Caption = "RUTE SALES"
        BRSALES.Caption = "SALES"
        BRKARYAWAN.Caption = "KARYAWAN"
        BRPENGGUNA.Caption = "PENGGUNA"
        BRDIVISI.Caption = "DIVISI"
        BRPROJECT.Caption = "PROYEK"
        ' 
        ' RibbonPageGroup4
        ' 
        RibbonPageGroup4.ItemLinks.Add(BRJUDULAKUN)
        RibbonPageGroup4.ItemLinks.Add(BRSUBJUDULAKUN)
        RibbonPageGroup4.ItemLinks.Add(BRNAMAAKUN)
        RibbonPageGroup4.ItemLinks.Add(BRGRUPAKUN)
        RibbonPageGroup4.ItemLinks.Add(BRMATAUANG)
        RibbonPageGroup4.ItemLinks.Add(BRASSET)
        RibbonPageGroup4.ItemLinks.Add(BRTIPEJURNAL)
        RibbonPageGroup4.ItemLinks.Add(BRKUNCIAKUN)
        RibbonPageGroup4.Text = "AKUN"
        BRJUDULAKUN.Caption = "JUDUL AKUN"
        BRSUBJUDULAKUN.Caption = "SUB JUDUL AKUN"
        BRNAMAAKUN.Caption = "NAMA AKUNTANSI"
        BRGRUPAKUN.Caption = "GRUP AKUN"
        BRMATAUANG.Caption = "MATA UANG"
        BRASSET.Caption = "ASSET"
        BRTIPEJURNAL.Caption = "TIPE JURNAL"
        BRKUNCIAKUN.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ' 
        ' RibbonPage2
        ' 
        RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup5, RibbonPageGroup6, RibbonPageGroup26})
        RibbonPage2.Text = "PEMBELIAN"
        ' 
        ' RibbonPageGroup5
        ' 
        RibbonPageGroup5.ItemLinks.Add(BRORDERPEMBELIAN)
        RibbonPageGroup5.ItemLinks.Add(BRPEMBELIAN)
        RibbonPageGroup5.ItemLinks.Add(BRRETURPEMBELIAN)
        RibbonPageGroup5.ItemLinks.Add(BRKONSINYASI)
        RibbonPageGroup5.Text = "PEMBELIAN"
        BRORDERPEMBELIAN.Caption = "ORDER PEMBELIAN"
        BRPEMBELIAN.Caption = "PEMBELIAN"
        BRRETURPEMBELIAN.Caption = "RETUR PEMBELIAN"
        BRKONSINYASI.Caption = "KONSINYASI"
        ' 
        ' RibbonPageGroup6
        ' 
        RibbonPageGroup6.ItemLinks.Add(BRPEMBAYARANHUTANG)
        RibbonPageGroup6.ItemLinks.Add(BRPEMBAYARANKONSINYASI)
        RibbonPageGroup6.Text = "PEMBAYARAN"
        BRPEMBAYARANHUTANG.Caption = "PEMBAYARAN HUTANG"
        BRPEMBAYARANKONSINYASI.Caption = "PEMBAYARAN KONSINYASI"
        ' 
        ' RibbonPageGroup26
        ' 
        RibbonPageGroup26.ItemLinks.Add(BRLISTBGKELUAR)
        RibbonPageGroup26.ItemLinks.Add(BRLISTPENCAIRANBGKELUAR)
        RibbonPageGroup26.Text = "BG KELUAR"
        BRLISTBGKELUAR.Caption = "LIST BG KELUAR"
        BRLISTPENCAIRANBGKELUAR.Caption = "LIST PENCAIRAN BG KELUAR"
        ' 
        ' RibbonPage3
        ' 
        RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup7, RibbonPageGroup8, RibbonPageGroup27})
        RibbonPage3.Text = "PENJUALAN"
        ' 
        ' RibbonPageGroup7
        ' 
        RibbonPageGroup7.ItemLinks.Add(BRORDERPENJUALAN)
        RibbonPageGroup7.ItemLinks.Add(BarButtonItem40)
        RibbonPageGroup7.ItemLinks.Add(BRPENJUALAN)
        RibbonPageGroup7.ItemLinks.Add(BRKASIR)
        RibbonPageGroup7.ItemLinks.Add(BRRETURPENJUALAN)
        RibbonPageGroup7.ItemLinks.Add(BRRTP)
        RibbonPageGroup7.Text = "PENJUALAN"
        BRORDERPENJUALAN.Caption = "ORDER PENJUALAN"
        BarButtonItem40.Caption = "PERSIAPAN BARANG ORDER PENJUALAN"
        BRPENJUALAN.Caption = "PENJUALAN"
        BRKASIR.Caption = "KASIR"
        BRRETURPENJUALAN.Caption = "RETUR PENJUALAN"
        BRRTP.Caption = "RTP"
        ' 
        ' RibbonPageGroup8
        ' 
        RibbonPageGroup8.ItemLinks.Add(BRPEMBAYARANPENJUALAN)
        RibbonPageGroup8.Text = "PEMBAYARAN"
        BRPEMBAYARANPENJUALAN.Caption = "PEMBAYARAN PENJUALAN"
        ' 
        ' RibbonPageGroup27
        ' 
        RibbonPageGroup27.ItemLinks.Add(BRLISTBGMASUK)
        RibbonPageGroup27.ItemLinks.Add(BRPENCAIRANBGMASUK)
        RibbonPageGroup27.Text = "BG MASUK"
        BRLISTBGMASUK.Caption = "LIST BG MASUK"
        BRPENCAIRANBGMASUK.Caption = "LIST PENCAIRAN BG MASUK"
        ' 
        ' RibbonPage8
        ' 
        RibbonPage8.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup19, RibbonPageGroup21})
        RibbonPage8.Text = "MANAJEMEN STOCK"
        ' 
        ' RibbonPageGroup19
        ' 
        RibbonPageGroup19.ItemLinks.Add(BROPNAME)
        RibbonPageGroup19.ItemLinks.Add(BRHITUNGFISIK)
        RibbonPageGroup19.ItemLinks.Add(BRRAKITAN)
        RibbonPageGroup19.ItemLinks.Add(BarButtonItem32)
        RibbonPageGroup19.ItemLinks.Add(BarButtonItem35)
        RibbonPageGroup19.Text = "STOCK"
        BROPNAME.Caption = "OPNAME"
        BRHITUNGFISIK.Caption = "HITUNG FISIK"
        BRRAKITAN.Caption = "RAKITAN"
        BarButtonItem32.Caption = "MANUFAKTUR"
        BarButtonItem35.Caption = "REQUEST STOCK"
        ' 
        ' RibbonPageGroup21
        ' 
        RibbonPageGroup21.ItemLinks.Add(BRGUDANG)
        RibbonPageGroup21.ItemLinks.Add(BRSTOCKGUDANG)
        RibbonPageGroup21.ItemLinks.Add(BRTRANSFERSTOCK)
        RibbonPageGroup21.ItemLinks.Add(BRTINGKATHARGA)
        RibbonPageGroup21.ItemLinks.Add(BRSETTINGHARGA)
        RibbonPageGroup21.Text = "GUDANG"
        BRGUDANG.Caption = "LOKASI"
        BRSTOCKGUDANG.Caption = "STOCK GUDANG"
        BRTRANSFERSTOCK.Caption = "TRANSFER STOCK"
        BRTINGKATHARGA.Caption = "TINGKAT HARGA"
        BRSETTINGHARGA.Caption = "SETTING HARGA"
        ' 
        ' RibbonPage4
        ' 
        RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup14, RibbonPageGroup17})
        RibbonPage4.Text = "PENGIRIMAN"
        ' 
        ' RibbonPageGroup14
        ' 
        RibbonPageGroup14.ItemLinks.Add(BRPENGIRIMAN)
        RibbonPageGroup14.ItemLinks.Add(BarButtonItem25)
        RibbonPageGroup14.ItemLinks.Add(BarButtonItem26)
        RibbonPageGroup14.Text = "PENGIRIMAN"
        BRPENGIRIMAN.Caption = "PENGIRIMAN"
        BarButtonItem25.Caption = "STOCK SISA DO"
        BarButtonItem26.Caption = "LIST DO"
        ' 
        ' RibbonPageGroup17
        ' 
        RibbonPageGroup17.ItemLinks.Add(BRLPRPENGIRIMAN)
        RibbonPageGroup17.Text = "LAPORAN"
        BRLPRPENGIRIMAN.Caption = "LAPORAN PENGIRIMAN"
        ' 
        ' RibbonPage5
        ' 
        RibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup20, RibbonPageGroup23})
        RibbonPage5.Text = "INTERNAL"
        ' 
        ' RibbonPageGroup20
        ' 
        RibbonPageGroup20.ItemLinks.Add(BarButtonItem27)
        RibbonPageGroup20.ItemLinks.Add(BarButtonItem28)
        RibbonPageGroup20.ItemLinks.Add(BarButtonItem29)
        RibbonPageGroup20.Text = "INTERNAL"
        BarButtonItem27.Caption = "HUTANG INTERNAL"
        BarButtonItem28.Caption = "PIUTANG INTERNAL"
        BarButtonItem29.Caption = "PENGGAJIAN"
        ' 
        ' RibbonPageGroup23
        ' 
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem9)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem10)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem11)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem12)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem13)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem14)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem15)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem16)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem17)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem18)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem19)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem20)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem21)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem22)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem23)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem24)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem34)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem42)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem67)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem68)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem69)
        RibbonPageGroup23.ItemLinks.Add(BarButtonItem71)
        RibbonPageGroup23.ItemLinks.Add(BarEditItem1)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup1)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup2)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup3)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup4)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup5)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup6)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup7)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup8)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup9)
        RibbonPageGroup23.ItemLinks.Add(BarButtonGroup10)
        RibbonPageGroup23.Text = "LAIN-LAIN"
        RibbonPageGroup23.Visible = False
        BarButtonItem9.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem10.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem11.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem12.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem13.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem14.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem15.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem16.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem17.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem18.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem19.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem20.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem21.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem22.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem23.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem24.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem34.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem42.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem67.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem68.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem69.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItem71.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarEditItem1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup1.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup2.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup5.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup6.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup7.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup8.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup9.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonGroup10.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ' 
        ' RibbonPage6
        ' 
        RibbonPage6.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup9, RibbonPageGroup10, RibbonPageGroup18})
        RibbonPage6.Text = "AKUNTANSI"
        ' 
        ' RibbonPageGroup9
        ' 
        RibbonPageGroup9.ItemLinks.Add(BRJURNAL)
        RibbonPageGroup9.ItemLinks.Add(BRKASMASUK)
        RibbonPageGroup9.ItemLinks.Add(BRKASKELUAR)
        RibbonPageGroup9.ItemLinks.Add(BRLISTJURNAL)
        RibbonPageGroup9.ItemLinks.Add(BarButtonItem5)
        RibbonPageGroup9.Text = "JURNAL"
        BRJURNAL.Caption = "JURNAL"
        BRKASMASUK.Caption = "KAS MASUK"
        BRKASKELUAR.Caption = "KAS KELUAR"
        BRLISTJURNAL.Caption = "LIST JURNAL"
        BarButtonItem5.Caption = "JURNAL TRANSAKSI"
        ' 
        ' RibbonPageGroup10
        ' 
        RibbonPageGroup10.ItemLinks.Add(BRHUTANGAWAL)
        RibbonPageGroup10.ItemLinks.Add(BRPIUTANGAWAL)
        RibbonPageGroup10.Text = "SALDO AWAL"
        BRHUTANGAWAL.Caption = "HUTANG AWAL"
        BRPIUTANGAWAL.Caption = "PIUTANG AWAL"
        ' 
        ' RibbonPageGroup18
        ' 
        RibbonPageGroup18.ItemLinks.Add(BRTUTUPJURNAL)
        RibbonPageGroup18.ItemLinks.Add(BarButtonItem48)
        RibbonPageGroup18.Text = "TUTUP BUKU"
        BRTUTUPJURNAL.Caption = "TUTUP JURNAL"
        BarButtonItem48.Caption = "TUTUP BUKU HARIAN"
        ' 
        ' RibbonPage9
        ' 
        RibbonPage9.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup24, RibbonPageGroup25})
        RibbonPage9.Text = "SIMPAN PINJAM"
        ' 
        ' RibbonPageGroup24
        ' 
        RibbonPageGroup24.ItemLinks.Add(BRJENISSIMPANAN)
        RibbonPageGroup24.ItemLinks.Add(BRSIMPANAN)
        RibbonPageGroup24.ItemLinks.Add(BRTARIKKAN)
        RibbonPageGroup24.ItemLinks.Add(BRSIMPANANANGGOTA)
        RibbonPageGroup24.ItemLinks.Add(BRHITUNGBUNGA)
        RibbonPageGroup24.ItemLinks.Add(BRCETAKBUKUTABUNGAN)
        RibbonPageGroup24.Text = "SIMPANAN"
        BRJENISSIMPANAN.Caption = "JENIS SIMPANAN"
        BRSIMPANAN.Caption = "LIST SIMPANAN"
        BRTARIKKAN.Caption = "LIST TARIKAN"
        BRSIMPANANANGGOTA.Caption = "SIMPANAN ANGGOTA"
        BRHITUNGBUNGA.Caption = "HITUNG BUNGA"
        BRCETAKBUKUTABUNGAN.Caption = "CETAK BUKU TABUNGAN"
        ' 
        ' RibbonPageGroup25
        ' 
        RibbonPageGroup25.ItemLinks.Add(BRPINJAMAN)
        RibbonPageGroup25.ItemLinks.Add(BRCETAKPINJAMAN)
        RibbonPageGroup25.ItemLinks.Add(BRANGSURANJATUHTEMPO)
        RibbonPageGroup25.ItemLinks.Add(BRPEMBAYARANANGSURAN)
        RibbonPageGroup25.ItemLinks.Add(BRHITUNGDENDA)
        RibbonPageGroup25.ItemLinks.Add(BRPEMBAYARANDENDA)
        RibbonPageGroup25.Text = "PINJAMAN"
        BRPINJAMAN.Caption = "LIST PINJAMAN"
        BRCETAKPINJAMAN.Caption = "CETAK PINJAMAN"
        BRANGSURANJATUHTEMPO.Caption = "ANGSURAN JATUH TEMPO"
        BRPEMBAYARANANGSURAN.Caption = "PEMBAYARAN ANGSURAN"
        BRHITUNGDENDA.Caption = "HITUNG DENDA"
        BRPEMBAYARANDENDA.Caption = "PEMBAYARAN DENDA"
        ' 
        ' RibbonPage10
        ' 
        RibbonPage10.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup22})
        RibbonPage10.Text = "MONITOR"
        ' 
        ' RibbonPageGroup22
        ' 
        RibbonPageGroup22.ItemLinks.Add(BarButtonItem36)
        RibbonPageGroup22.ItemLinks.Add(BarButtonItem39)
        RibbonPageGroup22.ItemLinks.Add(BarButtonItem38)
        RibbonPageGroup22.ItemLinks.Add(BarButtonItem41)
        RibbonPageGroup22.Text = "MONITOR"
        BarButtonItem36.Caption = "DATA PENGAMBILAN DAN PIUTANG"
        BarButtonItem39.Caption = "MONITOR DETAIL"
        BarButtonItem38.Caption = "DATA RUTE"
        BarButtonItem41.Caption = "KUNJUNGAN"
        ' 
        ' RibbonPage7
        ' 
        RibbonPage7.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {RibbonPageGroup11, RibbonPageGroup12})
        RibbonPage7.Text = "LAPORAN"
        ' 
        ' RibbonPageGroup11
        ' 
        RibbonPageGroup11.ItemLinks.Add(BRLPRPEMBELIAN)
        RibbonPageGroup11.ItemLinks.Add(BRLPRPENJUALAN)
        RibbonPageGroup11.ItemLinks.Add(BarButtonItem1)
        RibbonPageGroup11.ItemLinks.Add(BRLPRSTOCK)
        RibbonPageGroup11.ItemLinks.Add(BRLPRHUTANG)
        RibbonPageGroup11.ItemLinks.Add(BRLPRPIUTANG)
        RibbonPageGroup11.ItemLinks.Add(BRLPRAKUNTANSI)
        RibbonPageGroup11.ItemLinks.Add(BRLPRSIMPANPINJAM)
        RibbonPageGroup11.Text = "LAPORAN"
        BRLPRPEMBELIAN.Caption = "LAPORAN PEMBELIAN"
        BRLPRPENJUALAN.Caption = "LAPORAN PENJUALAN"
        BarButtonItem1.Caption = "ALL PENJUALAN"
        BRLPRSTOCK.Caption = "LAPORAN STOCK"
        BRLPRHUTANG.Caption = "LAPORAN HUTANG"
        BRLPRPIUTANG.Caption = "LAPORAN PIUTANG"
        BRLPRAKUNTANSI.Caption = "LAPORAN AKUNTANSI"
        BRLPRSIMPANPINJAM.Caption = "LAPORAN SIMPAN PINJAM"
        ' 
        ' RibbonPageGroup12
        ' 
        RibbonPageGroup12.ItemLinks.Add(BarButtonItem2)
        RibbonPageGroup12.ItemLinks.Add(BarButtonItem3)
        RibbonPageGroup12.Text = "OWNER"
        BarButtonItem2.Caption = "DASHBOARD"
        BarButtonItem3.Caption = "HISTORY"
        ' 
        ' helpRibbonPage
        ' 
        helpRibbonPage.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {helpRibbonPageGroup, RibbonPageGroup13, RibbonPageGroup15, RibbonPageGroup16})
        helpRibbonPage.Text = "PENGATURAN"
        ' 
        ' helpRibbonPageGroup
        ' 
        helpRibbonPageGroup.ItemLinks.Add(BRSETUPPERUSAHAAN)
        helpRibbonPageGroup.ItemLinks.Add(BRSETUPDATABASE)
        helpRibbonPageGroup.ItemLinks.Add(BRSETUPAKUN)
        helpRibbonPageGroup.ItemLinks.Add(BRSETUPAKUNSIMPANPINJAM)
        helpRibbonPageGroup.ItemLinks.Add(BRSETTINGSTOCK)
        helpRibbonPageGroup.ItemLinks.Add(BRSETUPOPNAME)
        helpRibbonPageGroup.ItemLinks.Add(BarButtonItem33)
        helpRibbonPageGroup.ItemLinks.Add(BarButtonItem31)
        helpRibbonPageGroup.Text = "SETUP"
        BRSETUPPERUSAHAAN.Caption = "SETUP PERUSAHAAN"
        BRSETUPDATABASE.Caption = "SETUP DATABASE"
        BRSETUPAKUN.Caption = "SETUP AKUN"
        BRSETUPAKUNSIMPANPINJAM.Caption = "SETUP AKUN SIMPAN PINJAM"
        BRSETTINGSTOCK.Caption = "SETTING STOCK"
        BRSETUPOPNAME.Caption = "SETUP OPNAME"
        BarButtonItem33.Caption = "SETUP POIN"
        BarButtonItem31.Caption = "SETUP FAKTUR ELEKTRONIK"
        ' 
        ' RibbonPageGroup13
        ' 
        RibbonPageGroup13.ItemLinks.Add(BRHAKAKSES)
        RibbonPageGroup13.Text = "PENGGUNA"
        BRHAKAKSES.Caption = "HAK AKSES"
        ' 
        ' RibbonPageGroup15
        ' 
        RibbonPageGroup15.ItemLinks.Add(rgbiSkins)
        RibbonPageGroup15.ItemLinks.Add(BarButtonItem44)
        RibbonPageGroup15.ItemLinks.Add(BarButtonItem53)
        RibbonPageGroup15.Text = "TEMA"
        BarButtonItem44.Caption = "SIMPAN TEMA"
        BarButtonItem53.Caption = "WARNA TEMA"
        ' 
        ' RibbonPageGroup16
        ' 
        RibbonPageGroup16.ItemLinks.Add(iHelp)
        RibbonPageGroup16.ItemLinks.Add(iAbout)
        RibbonPageGroup16.ItemLinks.Add(iExit)
        RibbonPageGroup16.ItemLinks.Add(BREXIT)
        RibbonPageGroup16.Text = "APLIKASI"
        iHelp.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        iAbout.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        iExit.Caption = "KELUAR"
        BREXIT.Caption = "EXIT"
        ' 
        ' ribbonStatusBar
        ' 
        ribbonStatusBar.ItemLinks.Add(TANGGAL)
        ribbonStatusBar.ItemLinks.Add(WAKTU)
        ribbonStatusBar.ItemLinks.Add(NAMA)
        ribbonStatusBar.ItemLinks.Add(KODE)
        ribbonStatusBar.ItemLinks.Add(HAKAKSES)
        ribbonStatusBar.ItemLinks.Add(divisi)
        ribbonStatusBar.ItemLinks.Add(BRPPN)
        ribbonStatusBar.ItemLinks.Add(BRMETODEPPN)
        ribbonStatusBar.ItemLinks.Add(siStatus)
        ribbonStatusBar.ItemLinks.Add(BarStaticItem1)
        ribbonStatusBar.ItemLinks.Add(BarStaticItem2)
        ribbonStatusBar.ItemLinks.Add(BarStaticItem3)
        ribbonStatusBar.ItemLinks.Add(BarStaticItem4)
        ribbonStatusBar.ItemLinks.Add(BarStaticItem5)
        ' 
        ' Timer1
        ' 
        Timer1.Enabled = True
        Timer1.Interval = 1000
        ' 
        ' DocumentManager1
        ' 
        DocumentManager1.MdiParent = Me
        DocumentManager1.View = TabbedView1
        ' 
        ' Form1
        ' 
        ClientSize = New System.Drawing.Size(1280, 800)
        WindowState = FormWindowState.Maximized
        Controls.Add(ribbonStatusBar)
        Controls.Add(ribbonControl)
        IsMdiContainer = True
        Name = "Form1"
        Ribbon = ribbonControl
        StatusBar = ribbonStatusBar
        Text = "TALDEDOR"
        CType(ribbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
End Namespace
