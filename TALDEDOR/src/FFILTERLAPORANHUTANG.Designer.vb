Namespace TALDEDOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FFILTERLAPORANHUTANG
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
        Me.CHSUPPLIER = New System.Windows.Forms.CheckBox()
        Me.LOOKUPSUPPLIER = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DRTANGGAL = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SAMPAITANGGAL = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.LOOKUPSUPPLIER.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CHSUPPLIER
        '
        Me.CHSUPPLIER.AutoSize = True
        Me.CHSUPPLIER.Location = New System.Drawing.Point(20, 20)
        Me.CHSUPPLIER.Name = "CHSUPPLIER"
        Me.CHSUPPLIER.Size = New System.Drawing.Size(120, 21)
        Me.CHSUPPLIER.TabIndex = 1
        Me.CHSUPPLIER.Text = "SUPPLIER"
        Me.CHSUPPLIER.UseVisualStyleBackColor = True
        '
        'LOOKUPSUPPLIER
        '
        Me.LOOKUPSUPPLIER.Enabled = False
        Me.LOOKUPSUPPLIER.Location = New System.Drawing.Point(160, 20)
        Me.LOOKUPSUPPLIER.Name = "LOOKUPSUPPLIER"
        Me.LOOKUPSUPPLIER.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LOOKUPSUPPLIER.Size = New System.Drawing.Size(250, 22)
        Me.LOOKUPSUPPLIER.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 17)
        Me.Label1.Text = "DARI TANGGAL"
        '
        'DRTANGGAL
        '
        Me.DRTANGGAL.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DRTANGGAL.Location = New System.Drawing.Point(160, 50)
        Me.DRTANGGAL.Name = "DRTANGGAL"
        Me.DRTANGGAL.Size = New System.Drawing.Size(250, 23)
        Me.DRTANGGAL.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.Text = "SAMPAI TANGGAL"
        '
        'SAMPAITANGGAL
        '
        Me.SAMPAITANGGAL.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.SAMPAITANGGAL.Location = New System.Drawing.Point(160, 80)
        Me.SAMPAITANGGAL.Name = "SAMPAITANGGAL"
        Me.SAMPAITANGGAL.Size = New System.Drawing.Size(250, 23)
        Me.SAMPAITANGGAL.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(160, 116)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 36)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "PREVIEW"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(270, 116)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 36)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "CETAK"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(380, 116)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(98, 36)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "KELUAR"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FFILTERLAPORANHUTANG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 166)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SAMPAITANGGAL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DRTANGGAL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LOOKUPSUPPLIER)
        Me.Controls.Add(Me.CHSUPPLIER)
        Me.Name = "FFILTERLAPORANHUTANG"
        Me.Text = "FILTER LAPORAN HUTANG"
        CType(Me.LOOKUPSUPPLIER.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CHSUPPLIER As System.Windows.Forms.CheckBox
    Friend WithEvents LOOKUPSUPPLIER As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DRTANGGAL As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SAMPAITANGGAL As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
End Namespace
