Namespace TALDEDOR
''' <summary>
''' The physical counts. TAMBAH and EDIT set the editor's mode (BukaBaru / BukaEdit) before it is shown,
''' because its Load reads the mode; the editor refreshes this list after it saves.
''' </summary>
Public Class FLISTHITUNGFISIK

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodehf, tanggal, keterangan, total, kodeakun, kodedivisi from trhitungfisikheader order by tanggal desc, kodehf desc")
    End Sub

    Private Sub FLISTHITUNGFISIK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        FHITUNGFISIKEDIT.BukaBaru()
        FHITUNGFISIKEDIT.Show()
        FHITUNGFISIKEDIT.Focus()
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        FHITUNGFISIKEDIT.BukaEdit(row("kodehf").ToString())
        FHITUNGFISIKEDIT.Show()
        FHITUNGFISIKEDIT.Focus()
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
