' Lists the mskaryawan rows with dlt '0' by kodekaryawan, with jabatan, alamat and telp. The list
' loads once at Load, and brexport opens a print preview of the grid.
Namespace TALDEDOR
Public Class FLISTKARYAWAN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodekaryawan, namakaryawan, jabatan, alamat, telp from mskaryawan where dlt = '0' order by kodekaryawan")
    End Sub

    Private Sub FLISTKARYAWAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
