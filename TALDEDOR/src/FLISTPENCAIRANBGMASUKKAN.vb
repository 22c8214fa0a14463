' Fills the grid on load with no user input, earliest due date first. The filter compares
' tanggaljatuhtempo with curdate() on the database server, so a cheque due today appears whatever
' the time of day. The list picks up a new day's cheques only when it is reloaded.
Namespace TALDEDOR
''' <summary>The incoming cheques/giro due to be cashed: not yet cashed (status KREDIT) and due today or earlier.</summary>
Public Class FLISTPENCAIRANBGMASUKKAN

    Sub data_record()
        IsiGrid(GridControl1, GridView1, "select kodebg, tanggalcreated, tanggaljatuhtempo, kepada, nominal, kodesh, status from trbgmasuk where dlt = '0' and status = 'KREDIT' and tanggaljatuhtempo <= curdate() order by tanggaljatuhtempo")
    End Sub

    Private Sub FLISTPENCAIRANBGMASUKKAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
