' Checks the balance of journal entries read from vwakunjurnalbfexport; the query runs once at
' Load, and brexport opens a print preview of the grid.
Namespace TALDEDOR
Public Class FJURNALTRANSAKSI

    ''' <summary>
    ''' NULL saldos count as 0. Sorting uses the unrounded difference, so a document off by 0.004
    ''' shows selisih 0.00 yet still sorts above a balanced one. Ties go latest date first, then by
    ''' kodeph.
    ''' </summary>
    Sub data_record()
        ' One row per document: its debit, credit and their difference; unbalanced ones first.
        IsiGrid(GridControl1, GridView1,
            "select kodeph, max(sumber) as sumber, min(tanggal) as tanggal, max(objek) as objek, " &
            "round(sum(ifnull(SALDOD,0)),2) as debet, round(sum(ifnull(SALDOK,0)),2) as kredit, " &
            "round(sum(ifnull(SALDOD,0)) - sum(ifnull(SALDOK,0)),2) as selisih " &
            "from vwakunjurnalbfexport group by kodeph " &
            "order by abs(sum(ifnull(SALDOD,0)) - sum(ifnull(SALDOK,0))) desc, min(tanggal) desc, kodeph")
    End Sub

    Private Sub FJURNALTRANSAKSI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
