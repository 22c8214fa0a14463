' Load fills both lookups and then builds the card, and a change in either lookup rebuilds it for
' the current pair. data_record hands IsiGrid the query with the item and location codes as
' parameters, and brexport opens a print preview.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The stock card of the item in LookUpEdit1 at the location in LookUpEdit2: every stock document in
''' date order (vw_hitung_hpp, base units) with what came in, what went out and the running balance.
''' </summary>
Public Class FKARTUSTOCK

    Sub isilookup()
        IsiLookUp(LookUpEdit1, "select kodebarang, namabarang from msbarang where dlt = '0' order by namabarang")
        IsiLookUp(LookUpEdit2, "select kodelokasi, lokasi from mslokasi where dlt = '0' order by kodelokasi")
    End Sub

    Private Sub IsiLookUp(lookup As DevExpress.XtraEditors.LookUpEdit, sql As String)
        Dim dt As New DataTable
        Try
            Using da As New MySqlDataAdapter(sql, konek)
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        lookup.Properties.DataSource = dt
        ' Value and display members are taken by position, so each lookup query must select the
        ' code first and the name second.
        lookup.Properties.ValueMember = dt.Columns(0).ColumnName
        lookup.Properties.DisplayMember = dt.Columns(1).ColumnName
    End Sub

    ''' <summary>
    ''' With no item or location chosen, Convert.ToString passes an empty string, which matches only
    ''' rows with an empty code.
    ''' </summary>
    Sub data_record()
        ' Saldo is a running sum over the same order as the rows, with id breaking ties inside one
        ' document, so each balance covers exactly the rows above it and the row itself.
        ' Quantities +10, -3 and +5 give Masuk 10, 0, 5, Keluar 0, 3, 0 and Saldo 10, 7, 12.
        IsiGrid(GridControl1, GridView1,
                "select tanggalfaktur as Tanggal, KodeTransaksi, Keterangan, " &
                "case when Qty > 0 then Qty else 0 end as Masuk, case when Qty < 0 then -Qty else 0 end as Keluar, " &
                "sum(Qty) over (order by tanggalfaktur, KodeTransaksi, id rows between unbounded preceding and current row) as Saldo, " &
                "hargasatuan as Harga from vw_hitung_hpp where kodebarang = @kodebarang and kodelokasi = @kodelokasi " &
                "order by tanggalfaktur, KodeTransaksi, id",
                "@kodebarang", Convert.ToString(LookUpEdit1.EditValue), "@kodelokasi", Convert.ToString(LookUpEdit2.EditValue))
    End Sub

    Private Sub FKARTUSTOCK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        isilookup()
        data_record()
    End Sub

    Private Sub LookUpEdit_EditValueChanged(sender As Object, e As EventArgs) Handles LookUpEdit1.EditValueChanged, LookUpEdit2.EditValueChanged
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
