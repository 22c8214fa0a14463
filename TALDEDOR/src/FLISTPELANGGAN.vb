' Lists the customers not marked deleted and also serves as a customer picker for FPENGEMBALIAN
' and FSIMPANPENDING. On load it keeps the active form as the caller when that form is one of
' those two. pilih falls back to searching the open forms, copies the focused customer into the
' caller, reactivates the caller and closes the picker.
Namespace TALDEDOR
Public Class FLISTPELANGGAN
    ''' <summary>The cashier form (FPENGEMBALIAN or FSIMPANPENDING) that showed this list as its customer picker.</summary>
    Private pemanggil As Form

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodepelanggan, namapelanggan, alamat, telp, jalursales, kodetingkat, limithari from mspelanggan where dlt = '0' order by kodepelanggan")
    End Sub

    Private Sub FLISTPELANGGAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Read during Load, while the opening form can still be the active one. Any other active
        ' form leaves pemanggil Nothing.
        If TypeOf ActiveForm Is FPENGEMBALIAN OrElse TypeOf ActiveForm Is FSIMPANPENDING Then pemanggil = ActiveForm
        data_record()
    End Sub

    ''' <summary>
    ''' A double-click or Enter on a row writes its customer into the caller's txtkdpelanggan and
    ''' lblnamapelanggan and closes the picker. Opened from the ribbon (an MDI child) it picks nothing.
    ''' </summary>
    Sub pilih()
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        If pemanggil Is Nothing AndAlso MdiParent Is Nothing Then
            ' This fallback applies only to a picker that is not an MDI child. The last visible
            ' FPENGEMBALIAN or FSIMPANPENDING in Application.OpenForms becomes the caller.
            pemanggil = Application.OpenForms.Cast(Of Form)().LastOrDefault(
                Function(f) f.Visible AndAlso (TypeOf f Is FPENGEMBALIAN OrElse TypeOf f Is FSIMPANPENDING))
        End If
        ' A caller closed since the list opened is disposed. Nothing is written then, and the
        ' picker stays open.
        If pemanggil Is Nothing OrElse pemanggil.IsDisposed Then Exit Sub
        If TypeOf pemanggil Is FPENGEMBALIAN Then
            With DirectCast(pemanggil, FPENGEMBALIAN)
                .txtkdpelanggan.Text = row("kodepelanggan").ToString()
                .lblnamapelanggan.Text = row("namapelanggan").ToString()
            End With
        Else
            With DirectCast(pemanggil, FSIMPANPENDING)
                .txtkdpelanggan.Text = row("kodepelanggan").ToString()
                .lblnamapelanggan.Text = row("namapelanggan").ToString()
            End With
        End If
        pemanggil.Activate()
        Me.Close()
    End Sub

    Private Sub GridView1_DoubleClick(sender As Object, e As EventArgs) Handles GridView1.DoubleClick
        pilih()
    End Sub

    Private Sub GridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GridView1.KeyPress
        ' Chr(13) is Enter, so Enter picks the focused row just as a double-click does.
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
