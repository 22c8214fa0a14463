Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLISTORDERPEMBELIAN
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
        Me.components = New System.ComponentModel.Container()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.brtambah = New DevExpress.XtraBars.BarButtonItem()
        Me.bredit = New DevExpress.XtraBars.BarButtonItem()
        Me.brhapus = New DevExpress.XtraBars.BarButtonItem()
        Me.brpembelian = New DevExpress.XtraBars.BarButtonItem()
        Me.brexport = New DevExpress.XtraBars.BarButtonItem()
        Me.brkeluar = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.brtambah, Me.bredit, Me.brhapus, Me.brpembelian, Me.brexport, Me.brkeluar})
        Me.BarManager1.MaxItemId = 6
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.brtambah), New DevExpress.XtraBars.LinkPersistInfo(Me.bredit), New DevExpress.XtraBars.LinkPersistInfo(Me.brhapus), New DevExpress.XtraBars.LinkPersistInfo(Me.brpembelian), New DevExpress.XtraBars.LinkPersistInfo(Me.brexport), New DevExpress.XtraBars.LinkPersistInfo(Me.brkeluar)})
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'brtambah
        '
        Me.brtambah.Caption = "TAMBAH"
        Me.brtambah.Id = 0
        Me.brtambah.Name = "brtambah"
        '
        'bredit
        '
        Me.bredit.Caption = "EDIT"
        Me.bredit.Id = 1
        Me.bredit.Name = "bredit"
        '
        'brhapus
        '
        Me.brhapus.Caption = "HAPUS"
        Me.brhapus.Id = 2
        Me.brhapus.Name = "brhapus"
        '
        'brpembelian
        '
        Me.brpembelian.Caption = "JADIKAN PEMBELIAN"
        Me.brpembelian.Id = 3
        Me.brpembelian.Name = "brpembelian"
        '
        'brexport
        '
        Me.brexport.Caption = "EXPORT"
        Me.brexport.Id = 4
        Me.brexport.Name = "brexport"
        '
        'brkeluar
        '
        Me.brkeluar.Caption = "KELUAR"
        Me.brkeluar.Id = 5
        Me.brkeluar.Name = "brkeluar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Manager = Me.BarManager1
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Manager = Me.BarManager1
        '
        'FLISTORDERPEMBELIAN
        '
        Me.ClientSize = New System.Drawing.Size(900, 520)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FLISTORDERPEMBELIAN"
        Me.Text = "LIST ORDER PEMBELIAN"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents brtambah As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bredit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents brhapus As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents brpembelian As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents brexport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents brkeluar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
End Class
End Namespace
