' Imports the MySQL client used by the delete handler. data_record2 applies no dlt filter, so
' every trshheader row appears, newest code first, with the account name joined from msakun. EDIT
' copies the focused payment's code, date, account and discount into the editor before calling its
' data_record and then isikodebg. HAPUS runs one batched command whose four statements share the
' @kodesh parameter.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The customer payments (trshheader); data_record2 fills the list (the editor refreshes it by that name). TAMBAH and
''' EDIT open the payment editor FEDITPEMBAYARANPIUTANG; HAPUS removes a payment, opens its invoices again (KREDIT) and
''' marks its BG deleted.
''' </summary>
Public Class FLISTPEMBAYARANPIUTANG

    Sub data_record2()
        IsiGrid(GridControl1, GridView1, "select h.kodesh, h.tanggal, h.kodeakun, a.namaakun, h.subtotal, h.potongan, h.bayar, h.denganbg from trshheader h left join msakun a on a.kodeakun = h.kodeakun order by h.kodesh desc")
    End Sub

    Private Sub FLISTPEMBAYARANPIUTANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record2()
    End Sub

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        With My.MyProject.Forms.FEDITPEMBAYARANPIUTANG
            .Show()
            .Focus()
            .kodeotomatis()
        End With
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        With My.MyProject.Forms.FEDITPEMBAYARANPIUTANG
            .Show()
            .Focus()
            .txtkodeph.Text = row("kodesh").ToString()
            ' CDate fails on a null tanggal, so a payment without a date cannot be opened from
            ' here.
            .dttanggal.Value = CDate(row("tanggal"))
            .lookupakun1.EditValue = row("kodeakun").ToString()
            ' '0.##' keeps at most two decimals, so a potongan of 2500.00 is shown as 2500.
            .txtpotongan.Text = Format(row("potongan"), "0.##")
            .data_record()
            ' isikodebg runs after data_record, with the payment code already in txtkodeph.
            .isikodebg()
        End With
    End Sub

    Private Sub brhapus_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brhapus.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        If MsgBox("Apakah pembayaran " & row("kodesh").ToString() & " akan dihapus?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        bukaDB()
        ' The invoices are reopened first, while trshdetail still links them to this payment; once
        ' its detail rows are deleted, that subquery would find nothing. The header and details
        ' are removed outright, and only the BG is flagged with dlt '1'.
        Using cmd As New MySqlCommand("update trsiheader set status = 'KREDIT' where kodesi in (select kodesi from trshdetail where kodesh = @kodesh); " &
                                      "delete from trshdetail where kodesh = @kodesh; delete from trshheader where kodesh = @kodesh; " &
                                      "update trbgmasuk set dlt = '1' where kodesh = @kodesh", sqlConnection)
            cmd.Parameters.AddWithValue("@kodesh", row("kodesh").ToString())
            cmd.ExecuteNonQuery()
        End Using
        data_record2()
    End Sub

    Private Sub brexport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brexport.ItemClick
        GridControl1.ShowRibbonPrintPreview()
    End Sub

    Private Sub brkeluar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brkeluar.ItemClick
        Me.Close()
    End Sub
End Class
End Namespace
