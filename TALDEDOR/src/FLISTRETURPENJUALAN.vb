' Sales returns list. data_record loads the trsrheader rows with dlt '0' together with customer,
' salesman and account names, highest return code first. EDIT copies the focused header into the
' shared FEDITRETURPENJUALAN controls and then calls its data_record. HAPUS runs one two-statement
' command and reloads the grid.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>The sales returns (trsrheader). TAMBAH and EDIT open the return editor FEDITRETURPENJUALAN; HAPUS marks a return deleted and
''' deletes its lines, whose trigger (stock.sql) takes their units back out of the stock.</summary>
Public Class FLISTRETURPENJUALAN

    Sub data_record()
        ' Each name comes from a left join, so a code with no master row still shows the return,
        ' with an empty name.
        IsiGrid(GridControl1, GridView1, "select h.kodesr, h.tanggalfaktur, h.kodepelanggan, p.namapelanggan, h.kodesi, h.kodesales, s.namasales, a.namaakun as namaakuntotal, h.subtotal, h.pajak, h.biaya, h.total from trsrheader h left join mspelanggan p on p.kodepelanggan = h.kodepelanggan left join mssales s on s.kodesales = h.kodesales left join msakun a on a.kodeakun = h.kodeakuntotal where h.dlt = '0' order by h.kodesr desc")
    End Sub

    Private Sub FLISTRETURPENJUALAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        data_record()
    End Sub

    ''' <summary>
    ''' TAMBAH shows the shared editor, brings it to the front and calls its kodeotomatis.
    ''' </summary>
    Private Sub brtambah_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brtambah.ItemClick
        With My.MyProject.Forms.FEDITRETURPENJUALAN
            .Show()
            .Focus()
            .kodeotomatis()
        End With
    End Sub

    Private Sub bredit_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bredit.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        With My.MyProject.Forms.FEDITRETURPENJUALAN
            .Show()
            .Focus()
            .txtkodepo.Text = row("kodesr").ToString()
            .lookupsupplier.EditValue = row("kodepelanggan").ToString()
            .lookupsales.EditValue = row("kodesales").ToString()
            .dttanggal.Value = CDate(row("tanggalfaktur"))
            ' "0.##" drops trailing zeros and keeps at most two decimals: 12500 shows as "12500"
            ' and 3.456 as "3.46".
            .txtbiaya.Text = Format(row("biaya"), "0.##")
            .LookUpEdit2.EditValue = row("namaakuntotal").ToString()
            ' Only a return that carries a kodesi ticks CheckBox1 and selects that code; otherwise
            ' both keep the editor's current state.
            If row("kodesi").ToString() <> "" Then
                .CheckBox1.Checked = True
                .LookUpEdit1.EditValue = row("kodesi").ToString()
            End If
            .data_record()
        End With
    End Sub

    Private Sub brhapus_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles brhapus.ItemClick
        Dim row As DataRow = GridView1.GetFocusedDataRow()
        If row Is Nothing Then Exit Sub
        If MsgBox("Apakah retur " & row("kodesr").ToString() & " akan dihapus?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        bukaDB()
        ' Both statements share the one @kodesr value. The header keeps its row with dlt '1',
        ' which the list's dlt = '0' filter then hides.
        Using cmd As New MySqlCommand("delete from trsrdetail where kodesr = @kodesr; update trsrheader set dlt = '1' where kodesr = @kodesr", sqlConnection)
            cmd.Parameters.AddWithValue("@kodesr", row("kodesr").ToString())
            cmd.ExecuteNonQuery()
        End Using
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
