' Declares the controls of a DevExpress ribbon main form: ribbon pages and their groups, bar
' buttons that open each module, status-bar captions for the signed-in session, navigation-bar
' groups and items, image collections, editor repository items, a timer, and a document manager
' with a tabbed view. Each field is Nothing until an object is assigned to it. Only when that
' happens do its Handles methods start receiving events. The constants at the end fix where an
' updater looks for a version file, a package and its SHA-256 checksum file, the updater
' executable's name, and one integer bit flag.
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.Utils

Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control below is declared Friend WithEvents (the session captions NAMA, HAKAKSES, KODE
    ''' and divisi, which the C# library reads late-bound, Public), so other code can reach it. A
    ''' method with a Handles clause on one of these fields keeps working when the field is
    ''' given a new object, because the WithEvents setter unhooks the old instance and hooks the new
    ''' one. Setting the field to Nothing silently detaches those handlers.
    ''' </summary>
    Friend WithEvents iExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents siStatus As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' Being a RibbonGalleryBarItem, this item shows its choices as a gallery inside the ribbon
    ''' rather than as separate buttons.
    ''' </summary>
    Friend WithEvents rgbiSkins As DevExpress.XtraBars.RibbonGalleryBarItem
    Friend WithEvents helpRibbonPage As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents helpRibbonPageGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents iHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents appMenu As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents ribbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    ''' <summary>
    ''' Two image collections per area, one for the ribbon and one for the navigation bar, let items
    ''' draw a small and a large image. Items pick an image by index, so reordering a collection
    ''' changes the icons of items that point into it.
    ''' </summary>
    Friend WithEvents ribbonImageCollection As ImageCollection
    Friend WithEvents ribbonImageCollectionLarge As ImageCollection
    ''' <summary>
    ''' NavBarGroup and NavBarItem resolve through the Imports of DevExpress.XtraNavBar. A
    ''' NavBarItem is shown only through a link in a group, so declaring the field alone does not
    ''' display it.
    ''' </summary>
    Friend WithEvents mailGroup As NavBarGroup
    Friend WithEvents organizerGroup As NavBarGroup
    Friend WithEvents inboxItem As NavBarItem
    Friend WithEvents outboxItem As NavBarItem
    Friend WithEvents draftsItem As NavBarItem
    Friend WithEvents trashItem As NavBarItem
    Friend WithEvents calendarItem As NavBarItem
    Friend WithEvents tasksItem As NavBarItem
    Friend WithEvents navbarImageCollection As ImageCollection
    Friend WithEvents navbarImageCollectionLarge As ImageCollection
    ''' <summary>
    ''' BarButtonGroup fields only gather other bar items into one row. Clicks are handled on the
    ''' items they hold, not on the group.
    ''' </summary>
    Friend WithEvents BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup2 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup3 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup4 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup5 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup6 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup7 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup8 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup9 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonGroup10 As DevExpress.XtraBars.BarButtonGroup
    ''' <summary>
    ''' Fields prefixed BR are the BarButtonItems for master data, transactions, reports and setup.
    ''' Renaming one changes the identifier that every Handles clause and every external reference
    ''' to it uses.
    ''' </summary>
    Friend WithEvents BRMERK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRKATEGORI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRBARANG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSUPPLIER As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRANGGOTA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPELANGGAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRJALURSALES As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRJUDULAKUN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSUBJUDULAKUN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRNAMAAKUN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRKUNCIAKUN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRDIVISI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSALES As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Ribbon pages and groups are containers only. An item appears on a page only after it is
    ''' linked into one of that page's groups.
    ''' </summary>
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage6 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage7 As DevExpress.XtraBars.Ribbon.RibbonPage
    ''' <summary>
    ''' Repository items hold editor settings that bar edit items use. One repository item can back
    ''' several editors, so changing its properties affects every editor that uses it.
    ''' </summary>
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemFontEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    ''' <summary>
    ''' Unlike its neighbours, this repository item comes from the DevExpress.XtraSpreadsheet
    ''' namespace, so the project must reference the spreadsheet assembly for this declaration to
    ''' compile.
    ''' </summary>
    Friend WithEvents RepositoryItemSpreadsheetFontSizeEdit1 As DevExpress.XtraSpreadsheet.Design.RepositoryItemSpreadsheetFontSizeEdit
    Friend WithEvents RepositoryItemPopupGalleryEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupGalleryEdit
    ''' <summary>
    ''' Twenty-four CommandBarGalleryDropDown fields are declared, each a drop-down gallery a bar
    ''' item can open. Their numbers carry no meaning beyond telling them apart.
    ''' </summary>
    Friend WithEvents CommandBarGalleryDropDown1 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown2 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown3 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown4 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown5 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown6 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown7 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown8 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown9 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown10 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown11 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown12 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown13 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown14 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown15 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown16 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown17 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown18 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown19 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown20 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown21 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown22 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown23 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    Friend WithEvents CommandBarGalleryDropDown24 As DevExpress.XtraBars.Commands.CommandBarGalleryDropDown
    ''' <summary>
    ''' TANGGAL and WAKTU are BarButtonItems whose captions can hold text. Either one can also raise
    ''' a click, unlike the static items nearby.
    ''' </summary>
    Friend WithEvents TANGGAL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents WAKTU As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Public WithEvents NAMA As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Public WithEvents HAKAKSES As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' Timer1 is the form's only timer field. Anything it keeps current, such as time-based
    ''' captions, changes only while it is enabled and its Tick is handled.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Public WithEvents KODE As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BRORDERPEMBELIAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPEMBELIAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRRETURPEMBELIAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem18 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPEMBAYARANHUTANG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup12 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup13 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup15 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup16 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BRORDERPENJUALAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPENJUALAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRRETURPENJUALAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPEMBAYARANPENJUALAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLISTJURNAL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRJURNAL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRKASMASUK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRKASKELUAR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRTUTUPJURNAL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup18 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BRSETUPAKUN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSETUPPERUSAHAAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSETUPDATABASE As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BROPNAME As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem34 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRRAKITAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage8 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup19 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup21 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BRLPRPEMBELIAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLPRPENJUALAN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLPRAKUNTANSI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLPRSTOCK As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLPRSIMPANPINJAM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLPRHUTANG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRLPRPIUTANG As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRKASIR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem44 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRSETUPOPNAME As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRBARCODE As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPENGGUNA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem48 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRVOUCHER As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRKONSINYASI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPEMBAYARANKONSINYASI As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BRPENITIP As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' From here the types are written without a namespace and resolve through the Imports of
    ''' DevExpress.XtraBars. Removing that import breaks these lines but not the fully qualified
    ''' ones above.
    ''' </summary>
    Friend WithEvents BarButtonItem39 As BarButtonItem
    Friend WithEvents BarButtonItem40 As BarButtonItem
    Friend WithEvents BarButtonItem41 As BarButtonItem
    Friend WithEvents BarButtonItem42 As BarButtonItem
    Friend WithEvents BarStaticItem5 As BarStaticItem
    ''' <summary>
    ''' BRPPN and BRMETODEPPN share the BR prefix but are BarStaticItems, not BarButtonItems. Code
    ''' that expects a button type cannot use them directly.
    ''' </summary>
    Friend WithEvents BRPPN As BarStaticItem
    Friend WithEvents BRMETODEPPN As BarStaticItem
    Friend WithEvents BarStaticItem4 As BarStaticItem
    ''' <summary>
    ''' Repository.RepositoryItemLookUpEdit is resolved relative to the imported
    ''' DevExpress.XtraEditors namespace.
    ''' </summary>
    Friend WithEvents RepositoryItemLookUpEdit1 As Repository.RepositoryItemLookUpEdit
    ''' <summary>
    ''' A BarEditItem draws whichever editor its Edit property names. Its value is therefore only
    ''' meaningful together with the repository item assigned to it.
    ''' </summary>
    Friend WithEvents BarEditItem1 As BarEditItem
    Friend WithEvents RepositoryItemHyperLinkEdit1 As Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents RepositoryItemHypertextLabel1 As Repository.RepositoryItemHypertextLabel
    ''' <summary>
    ''' divisi is a BarButtonItem rather than a BarStaticItem like NAMA, HAKAKSES and KODE. Its
    ''' Caption still carries text, but it can also be clicked.
    ''' </summary>
    Public WithEvents divisi As BarButtonItem
    ''' <summary>
    ''' Docking2010 is found under the imported DevExpress.XtraBars namespace. DocumentManager1
    ''' hosts forms as documents, and TabbedView1 is the view that lays them out as tabs.
    ''' </summary>
    Friend WithEvents DocumentManager1 As Docking2010.DocumentManager
    Friend WithEvents TabbedView1 As Docking2010.Views.Tabbed.TabbedView
    Friend WithEvents BRPROJECT As BarButtonItem

    ''' <summary>
    ''' The version file, the package and the SHA-256 file are read from three separate addresses on
    ''' one base path. If the package moves, all three must stay in step, or the checksum will
    ''' describe a different file than the one downloaded.
    ''' </summary>
    Private Const DefaultUpdateVersionUrl As String = "https://updates.example/aposneo/version.txt"
    Private Const DefaultUpdateZipUrl As String = "https://updates.example/aposneo/TALDEDOR.zip"
    Private Const DefaultUpdateZipSha256Url As String = "https://updates.example/aposneo/sha256.txt"
    ''' <summary>
    ''' UpdaterExeName holds only a file name with no folder. Whatever starts it has to combine it
    ''' with a directory before launching.
    ''' </summary>
    Private Const UpdaterExeName As String = "TALDEDORUpdater.exe"

    ''' <summary>
    ''' &amp;H200 is 512, a single bit (bit 9). It can be set with Or and cleared with And Not in a
    ''' flags integer without disturbing the other bits.
    ''' </summary>
    Private Const hilangkan_close As Integer = &H200

End Class
End Namespace
