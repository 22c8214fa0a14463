' Lists the purchase invoices from the view vwpiheader, joined to trpiheader for the cost (biaya),
' ordered by code. EDIT turns away opening debts and otherwise loads the focused invoice's header
' into the shared FEDITPEMBELIAN before its data_record. HAPUS deletes the invoice's lines, then
' its header, and reloads the grid even after an error.
Namespace TALDEDOR
Public Class FLISTPEMBELIAN

    Sub data_record()
        ' The inner join drops any view row that has no matching trpiheader header.
        IsiGrid(GridControl1, GridView1, "select v.kodepi, v.kodeasli, v.tanggalfaktur, v.tanggaljatuhtempo, v.tanggalmasuk, v.kodesupplier, v.namasupplier, v.status, h.biaya, v.total from vwpiheader v join trpiheader h on h.kodepi = v.kodepi order by v.kodepi")
    End Sub

    Private Sub FLISTPEMBELIAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    Private Function Tanggal(nilai As Object) As Date
        ' Null dates become the current date and time, so an invoice missing a due or entry date
        ' opens with today's date instead of failing in CDate.
        Return If(IsDBNull(nilai), Now, CDate(nilai))
    End Function

    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        With My.MyProject.Forms.FEDITPEMBELIAN
            .Show()
            .Focus()
            .kodeotomatis()
        End With
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        ' Opening debts (no kodeasli) have no item lines; they are kept in HUTANG AWAL.
        If IsDBNull(row("kodeasli")) Then
            MsgBox("Hutang awal diubah dari menu HUTANG AWAL.", MsgBoxStyle.Information)
            Exit Sub
        End If
        With My.MyProject.Forms.FEDITPEMBELIAN
            .Show()
            .Focus()
            .txtkodepo.Text = row("kodepi").ToString
            .txtnoasli.Text = row("kodeasli").ToString
            .lookupsupplier.EditValue = row("kodesupplier").ToString
            .dttanggal.Value = Tanggal(row("tanggalfaktur"))
            .dtjatuhtempo.Value = Tanggal(row("tanggaljatuhtempo"))
            .tanggalmasuk.Value = Tanggal(row("tanggalmasuk"))
            .txtbiaya.Text = row("biaya").ToString
            .data_record()
        End With
    End Sub

    Private Sub brhapus_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brhapus.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        If MsgBox("Hapus pembelian " & row("kodepi").ToString & "?", MsgBoxStyle.YesNo, "Hapus") <> MsgBoxResult.Yes Then Exit Sub
        Try
            bukaDB()
            ' Lines go before the header as two separate commands with no transaction. If the
            ' second command fails, the lines are already gone while the header remains.
            For Each sql As String In {"delete from trpidetail where kodepi = @kodepi", "delete from trpiheader where kodepi = @kodepi"}
                Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, sqlConnection)
                    cmd.Parameters.AddWithValue("@kodepi", row("kodepi").ToString)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reached after the Catch too, so the grid shows what was actually deleted.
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
