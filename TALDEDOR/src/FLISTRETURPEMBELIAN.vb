' Purchase returns list. Loading fills the grid from trprheader with supplier names, TAMBAH and
' EDIT drive the shared FEDITRETURPEMBELIAN instance, and HAPUS removes a return's lines and then
' its header. EDIT copies the focused row's header fields into the editor's controls before asking
' the editor to reload itself, and a deletion ends by reloading this grid.
Namespace TALDEDOR
Public Class FLISTRETURPEMBELIAN

    Sub data_record()
        ' A left join keeps a return whose supplier code has no mssupplier row, and shows its
        ' supplier name as empty.
        IsiGrid(GridControl1, GridView1, "select h.kodepr, h.tanggalfaktur, h.kodesupplier, s.namasupplier, h.kodepi, h.nopembelian, h.kodeasli, h.nomorfaktur, h.tanggalpajak, h.kodeakuntotal, h.subtotal, h.pajak, h.biaya, h.total from trprheader h left join mssupplier s on s.kodesupplier = h.kodesupplier order by h.kodepr")
    End Sub

    Private Sub FLISTRETURPEMBELIAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    ''' <summary>
    ''' A DBNull date becomes the current time, so the editor's date pickers always get a value
    ''' instead of CDate failing on DBNull.
    ''' </summary>
    Private Function Tanggal(nilai As Object) As Date
        Return If(IsDBNull(nilai), Now, CDate(nilai))
    End Function

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        With My.MyProject.Forms.FEDITRETURPEMBELIAN
            .Show()
            .Focus()
            .kodeotomatis()
        End With
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        ' When nothing is focused, as with an empty grid, the editor is not opened.
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        With My.MyProject.Forms.FEDITRETURPEMBELIAN
            .Show()
            .Focus()
            .txtkodepo.Text = row("kodepr").ToString
            .lookupsupplier.EditValue = row("kodesupplier").ToString
            .dttanggal.Value = Tanggal(row("tanggalfaktur"))
            .dtpajak.Value = Tanggal(row("tanggalpajak"))
            .txtnoasli.Text = row("kodeasli").ToString
            .txtnsfp.Text = row("nomorfaktur").ToString
            .txtnobeli.Text = row("nopembelian").ToString
            .LookUpEdit2.EditValue = row("kodeakuntotal").ToString
            ' An empty kodepi leaves CheckBox1 and LookUpEdit1 in whatever state the editor
            ' already had.
            If row("kodepi").ToString <> "" Then
                .CheckBox1.Checked = True
                .LookUpEdit1.EditValue = row("kodepi").ToString
            End If
            .txtbiaya.Text = row("biaya").ToString
            ' Called last, once every header control on the editor has been set.
            .data_record()
        End With
    End Sub

    Private Sub brhapus_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brhapus.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        If MsgBox("Hapus retur pembelian " & row("kodepr").ToString & "?", MsgBoxStyle.YesNo, "Hapus") <> MsgBoxResult.Yes Then Exit Sub
        Try
            bukaDB()
            ' Lines are deleted before the header. An error on the lines stops the loop, so the
            ' header is kept.
            For Each sql As String In {"delete from trprdetail where kodepr = @kodepr", "delete from trprheader where kodepr = @kodepr"}
                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, sqlConnection)
                    cmd.Parameters.AddWithValue("@kodepr", row("kodepr").ToString)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after a failure too, so the grid shows what is actually left in the table.
        data_record()
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
