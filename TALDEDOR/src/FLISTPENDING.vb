Namespace TALDEDOR
''' <summary>
''' The parked sales: sales orders still open (status ORDER), as the cashier's PENDING parks them. Opened from the
''' cashier, a double-click or Enter on one resumes it there (FKASIR2.data_record) and closes the list.
''' </summary>
Public Class FLISTPENDING

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select h.kodeso, h.tanggalcreated as tanggal, h.kodepelanggan, p.namapelanggan, h.total from trsoheader h left join mspelanggan p on p.kodepelanggan = h.kodepelanggan where h.status = 'ORDER' and h.dlt = '0' order by h.kodeso desc")
    End Sub

    Private Sub FLISTPENDING_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    Sub pilih()
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing OrElse Not Application.OpenForms.OfType(Of FKASIR2)().Any() Then Exit Sub
        If My.MyProject.Forms.FKASIR2.data_record(row("kodeso").ToString()) Then
            My.MyProject.Forms.FKASIR2.Activate()
            Me.Close()
        End If
    End Sub

    Private Sub GridView1_DoubleClick(sender As Object, e As EventArgs) Handles GridView1.DoubleClick
        pilih()
    End Sub

    Private Sub GridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GridView1.KeyPress
        If e.KeyChar = Chr(13) Then pilih()
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
