' Lists the users with their access right and division. The division name comes from a left join,
' so a user with an unknown division still shows. TAMBAH and EDIT each create a fresh
' FEDITPENGGUNA, show it modally and dispose it, reloading the grid only when the dialog returns
' OK.
Namespace TALDEDOR
Public Class FLISTPENGGUNA

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select a.kodepengguna, a.namapengguna, a.hakakses, a.kodedivisi, b.namadivisi from mspengguna a left join msdivisi b on a.kodedivisi = b.kodedivisi where a.dlt = '0' order by a.kodepengguna")
    End Sub

    Private Sub FLISTPENGGUNA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        Using f As New FEDITPENGGUNA
            If f.ShowDialog(Me) = DialogResult.OK Then data_record()
        End Using
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        Using f As New FEDITPENGGUNA
            ' The user code is handed over before ShowDialog; TAMBAH skips this call.
            f.BukaEdit(row("kodepengguna").ToString())
            If f.ShowDialog(Me) = DialogResult.OK Then data_record()
        End Using
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
