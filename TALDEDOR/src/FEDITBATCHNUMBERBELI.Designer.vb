Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FEDITBATCHNUMBERBELI
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEDITBATCHNUMBERBELI))
        Me.lpbarang = New DevExpress.XtraEditors.LookUpEdit()
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.cbosatuan = New System.Windows.Forms.ComboBox()
        Me.txtqty = New DevExpress.XtraEditors.TextEdit()
        Me.dttanggalexp = New System.Windows.Forms.DateTimePicker()
        Me.dttanggalproduksi = New System.Windows.Forms.DateTimePicker()
        Me.txtbatchnumber = New DevExpress.XtraEditors.TextEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BatchNumber = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TanggalProduksi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TanggalExpired = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Qty = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Satuan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Konversi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TextEdit2item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateTimePicker2item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateTimePicker1item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TextEdit1item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridControl1item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LookUpEdit1item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ComboBox1item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.lpbarang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.SuspendLayout()
        CType(Me.txtqty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtbatchnumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateTimePicker2item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateTimePicker1item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpEdit1item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBox1item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lpbarang
        '
        Me.lpbarang.Location = New System.Drawing.Point(178, 11)
        Me.lpbarang.Name = "lpbarang"
        Me.lpbarang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lpbarang.Size = New System.Drawing.Size(680, 32)
        Me.lpbarang.StyleController = Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout
        Me.lpbarang.TabIndex = 0
        '
        'FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout
        '
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Controls.Add(Me.CheckEdit1)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Controls.Add(Me.cbosatuan)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Controls.Add(Me.txtqty)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Controls.Add(Me.dttanggalexp)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Controls.Add(Me.dttanggalproduksi)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Controls.Add(Me.txtbatchnumber)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Controls.Add(Me.GridControl1)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Controls.Add(Me.lpbarang)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Location = New System.Drawing.Point(0, 49)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Name = "FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout"
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(634, 397, 975, 600)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Root = Me.LayoutControlGroup1
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.Size = New System.Drawing.Size(869, 547)
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.TabIndex = 11
        '
        'cbosatuan
        '
        Me.cbosatuan.FormattingEnabled = True
        Me.cbosatuan.Location = New System.Drawing.Point(703, 103)
        Me.cbosatuan.Name = "cbosatuan"
        Me.cbosatuan.Size = New System.Drawing.Size(155, 27)
        Me.cbosatuan.TabIndex = 6
        '
        'txtqty
        '
        Me.txtqty.EditValue = "0"
        Me.txtqty.Location = New System.Drawing.Point(544, 103)
        Me.txtqty.Name = "txtqty"
        Me.txtqty.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtqty.Size = New System.Drawing.Size(155, 32)
        Me.txtqty.StyleController = Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout
        Me.txtqty.TabIndex = 5
        '
        'dttanggalexp
        '
        Me.dttanggalexp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dttanggalexp.Location = New System.Drawing.Point(362, 103)
        Me.dttanggalexp.Name = "dttanggalexp"
        Me.dttanggalexp.Size = New System.Drawing.Size(178, 27)
        Me.dttanggalexp.TabIndex = 4
        '
        'dttanggalproduksi
        '
        Me.dttanggalproduksi.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dttanggalproduksi.Location = New System.Drawing.Point(170, 103)
        Me.dttanggalproduksi.Name = "dttanggalproduksi"
        Me.dttanggalproduksi.Size = New System.Drawing.Size(188, 27)
        Me.dttanggalproduksi.TabIndex = 3
        '
        'txtbatchnumber
        '
        Me.txtbatchnumber.Location = New System.Drawing.Point(11, 103)
        Me.txtbatchnumber.Name = "txtbatchnumber"
        Me.txtbatchnumber.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtbatchnumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtbatchnumber.Size = New System.Drawing.Size(155, 32)
        Me.txtbatchnumber.StyleController = Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout
        Me.txtbatchnumber.TabIndex = 2
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(11, 139)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(847, 397)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.BatchNumber, Me.TanggalProduksi, Me.TanggalExpired, Me.Qty, Me.Satuan, Me.Konversi})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'BatchNumber
        '
        Me.BatchNumber.Caption = "BatchNumber"
        Me.BatchNumber.FieldName = "BatchNumber"
        Me.BatchNumber.MinWidth = 30
        Me.BatchNumber.Name = "BatchNumber"
        Me.BatchNumber.UnboundDataType = GetType(String)
        Me.BatchNumber.Visible = True
        Me.BatchNumber.VisibleIndex = 0
        Me.BatchNumber.Width = 122
        '
        'TanggalProduksi
        '
        Me.TanggalProduksi.Caption = "TanggalProduksi"
        Me.TanggalProduksi.FieldName = "TanggalProduksi"
        Me.TanggalProduksi.MinWidth = 30
        Me.TanggalProduksi.Name = "TanggalProduksi"
        Me.TanggalProduksi.UnboundDataType = GetType(Date)
        Me.TanggalProduksi.Visible = True
        Me.TanggalProduksi.VisibleIndex = 1
        Me.TanggalProduksi.Width = 188
        '
        'TanggalExpired
        '
        Me.TanggalExpired.Caption = "TanggalExpired"
        Me.TanggalExpired.FieldName = "TanggalExpired"
        Me.TanggalExpired.MinWidth = 30
        Me.TanggalExpired.Name = "TanggalExpired"
        Me.TanggalExpired.UnboundDataType = GetType(Date)
        Me.TanggalExpired.Visible = True
        Me.TanggalExpired.VisibleIndex = 2
        Me.TanggalExpired.Width = 187
        '
        'Qty
        '
        Me.Qty.Caption = "Qty"
        Me.Qty.FieldName = "Qty"
        Me.Qty.MinWidth = 30
        Me.Qty.Name = "Qty"
        Me.Qty.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Qty", "SUM={0:0.##}")})
        Me.Qty.UnboundDataType = GetType(Decimal)
        Me.Qty.Visible = True
        Me.Qty.VisibleIndex = 3
        Me.Qty.Width = 158
        '
        'Satuan
        '
        Me.Satuan.Caption = "Satuan"
        Me.Satuan.FieldName = "Satuan"
        Me.Satuan.MinWidth = 30
        Me.Satuan.Name = "Satuan"
        Me.Satuan.UnboundDataType = GetType(String)
        Me.Satuan.Visible = True
        Me.Satuan.VisibleIndex = 4
        Me.Satuan.Width = 154
        '
        'Konversi
        '
        Me.Konversi.Caption = "Konversi"
        Me.Konversi.FieldName = "Konversi"
        Me.Konversi.MinWidth = 30
        Me.Konversi.Name = "Konversi"
        Me.Konversi.UnboundDataType = GetType(Integer)
        Me.Konversi.Width = 112
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TextEdit2item, Me.DateTimePicker2item, Me.DateTimePicker1item, Me.TextEdit1item, Me.GridControl1item, Me.LookUpEdit1item, Me.ComboBox1item, Me.LayoutControlItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(869, 547)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'TextEdit2item
        '
        Me.TextEdit2item.Control = Me.txtqty
        Me.TextEdit2item.Location = New System.Drawing.Point(533, 68)
        Me.TextEdit2item.Name = "TextEdit2item"
        Me.TextEdit2item.Size = New System.Drawing.Size(159, 60)
        Me.TextEdit2item.Text = "QTY"
        Me.TextEdit2item.TextLocation = DevExpress.Utils.Locations.Top
        Me.TextEdit2item.TextSize = New System.Drawing.Size(155, 19)
        '
        'DateTimePicker2item
        '
        Me.DateTimePicker2item.Control = Me.dttanggalexp
        Me.DateTimePicker2item.Location = New System.Drawing.Point(351, 68)
        Me.DateTimePicker2item.Name = "DateTimePicker2item"
        Me.DateTimePicker2item.Size = New System.Drawing.Size(182, 60)
        Me.DateTimePicker2item.Text = "TANGGAL EXPIRED"
        Me.DateTimePicker2item.TextLocation = DevExpress.Utils.Locations.Top
        Me.DateTimePicker2item.TextSize = New System.Drawing.Size(155, 19)
        '
        'DateTimePicker1item
        '
        Me.DateTimePicker1item.Control = Me.dttanggalproduksi
        Me.DateTimePicker1item.Location = New System.Drawing.Point(159, 68)
        Me.DateTimePicker1item.Name = "DateTimePicker1item"
        Me.DateTimePicker1item.Size = New System.Drawing.Size(192, 60)
        Me.DateTimePicker1item.Text = "TANGGAL PRODUKSI"
        Me.DateTimePicker1item.TextLocation = DevExpress.Utils.Locations.Top
        Me.DateTimePicker1item.TextSize = New System.Drawing.Size(155, 19)
        '
        'TextEdit1item
        '
        Me.TextEdit1item.Control = Me.txtbatchnumber
        Me.TextEdit1item.Location = New System.Drawing.Point(0, 68)
        Me.TextEdit1item.Name = "TextEdit1item"
        Me.TextEdit1item.Size = New System.Drawing.Size(159, 60)
        Me.TextEdit1item.Text = "BATCH NUMBER"
        Me.TextEdit1item.TextLocation = DevExpress.Utils.Locations.Top
        Me.TextEdit1item.TextSize = New System.Drawing.Size(155, 19)
        '
        'GridControl1item
        '
        Me.GridControl1item.Control = Me.GridControl1
        Me.GridControl1item.Location = New System.Drawing.Point(0, 128)
        Me.GridControl1item.Name = "GridControl1item"
        Me.GridControl1item.Size = New System.Drawing.Size(851, 401)
        Me.GridControl1item.TextSize = New System.Drawing.Size(0, 0)
        Me.GridControl1item.TextVisible = False
        '
        'LookUpEdit1item
        '
        Me.LookUpEdit1item.Control = Me.lpbarang
        Me.LookUpEdit1item.Location = New System.Drawing.Point(0, 0)
        Me.LookUpEdit1item.Name = "LookUpEdit1item"
        Me.LookUpEdit1item.Size = New System.Drawing.Size(851, 36)
        Me.LookUpEdit1item.Text = "ITEM BARANG"
        Me.LookUpEdit1item.TextLocation = DevExpress.Utils.Locations.Left
        Me.LookUpEdit1item.TextSize = New System.Drawing.Size(155, 19)
        '
        'ComboBox1item
        '
        Me.ComboBox1item.Control = Me.cbosatuan
        Me.ComboBox1item.Location = New System.Drawing.Point(692, 68)
        Me.ComboBox1item.Name = "ComboBox1item"
        Me.ComboBox1item.Size = New System.Drawing.Size(159, 60)
        Me.ComboBox1item.Text = "SATUAN"
        Me.ComboBox1item.TextLocation = DevExpress.Utils.Locations.Top
        Me.ComboBox1item.TextSize = New System.Drawing.Size(155, 19)
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 2
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "SAVE"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ImageOptions.SvgImage = Nothing
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "CLOSE"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ImageOptions.SvgImage = Nothing
        Me.BarButtonItem2.Name = "BarButtonItem2"
        Me.BarButtonItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(869, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 596)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(869, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 547)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(869, 49)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 547)
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(11, 47)
        Me.CheckEdit1.MenuManager = Me.BarManager1
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Kode Otomatis"
        Me.CheckEdit1.Size = New System.Drawing.Size(847, 28)
        Me.CheckEdit1.StyleController = Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout
        Me.CheckEdit1.TabIndex = 7
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CheckEdit1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 36)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(851, 32)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'FEDITBATCHNUMBERBELI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 596)
        Me.Controls.Add(Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FEDITBATCHNUMBERBELI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EDIT BATCH NUMBER BELI"
        CType(Me.lpbarang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout.ResumeLayout(False)
        CType(Me.txtqty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtbatchnumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTimePicker2item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTimePicker1item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpEdit1item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBox1item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lpbarang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtbatchnumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dttanggalproduksi As DateTimePicker
    Friend WithEvents dttanggalexp As DateTimePicker
    Friend WithEvents txtqty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbosatuan As ComboBox
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents FEDITBATCHNUMBERBELILayoutControl1ConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TextEdit2item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateTimePicker2item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateTimePicker1item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TextEdit1item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridControl1item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LookUpEdit1item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ComboBox1item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BatchNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TanggalProduksi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TanggalExpired As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Qty As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Satuan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Konversi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
