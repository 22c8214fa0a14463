' Shows the internal debts not marked deleted (dlt '0') in a read-only grid, loaded on open, with
' a print preview and a close item.
Namespace TALDEDOR
Public Class LISTHUTANG

    Sub data_record()
        ' Newest date first, and kodehutang descending breaks ties within the same date.
        IsiGrid(GridControl1, GridView1, "select kodehutang, tanggal, nama, keterangan, jumlah from trhutanginternal where dlt = '0' order by tanggal desc, kodehutang desc")
    End Sub

    Private Sub LISTHUTANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
