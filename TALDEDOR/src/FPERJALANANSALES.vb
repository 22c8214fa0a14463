' Read-only grid listing each active salesman's route together with its customers, plus print
' preview and close on the ribbon.
Namespace TALDEDOR
''' <summary>The routes: each salesman's route (mssales.kodejalur) and the customers on it (mspelanggan.jalursales).</summary>
Public Class FPERJALANANSALES

    Sub data_record()
        ' The inner join drops salesmen with no customer (dlt '0') on their route. A customer
        ' appears once for each active salesman sharing that kodejalur. Rows are ordered by route,
        ' then salesman, then customer.
        IsiGrid(GridControl1, GridView1, "select s.kodejalur, s.kodesales, s.namasales, p.kodepelanggan, p.namapelanggan, p.alamat, p.telp from mssales s join mspelanggan p on p.jalursales = s.kodejalur and p.dlt = '0' where s.status = 'AKTIF' order by s.kodejalur, s.namasales, p.namapelanggan")
    End Sub

    Private Sub FPERJALANANSALES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
