Namespace TALDEDOR
''' <summary>
''' What the report filter forms share: the period, the filter lookups, the rows of a query and the
''' report of a period (its rows in the form's grid, the amounts summed, the grid's print preview).
''' Parameters are given as name/value pairs.
''' </summary>
Module LaporanHelper
    ''' <summary>This month, from its first to its last day.</summary>
    Friend Sub IsiPeriode(dari As DateTimePicker, sampai As DateTimePicker)
        dari.Value = New Date(Today.Year, Today.Month, 1)
        sampai.Value = dari.Value.AddMonths(1).AddDays(-1)
    End Sub

    Friend Function AmbilData(namaTabel As String, sql As String, ParamArray nilai() As Object) As DataTable
        Dim dt As New DataTable(namaTabel)
        Try
            bukaDB()
            Using da As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, konek)
                For i As Integer = 0 To nilai.Length - 2 Step 2
                    da.SelectCommand.Parameters.AddWithValue(CStr(nilai(i)), nilai(i + 1))
                Next
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
        Return dt
    End Function

    ''' <summary>Fills a filter lookup from sql: the first column is the value, the last one the text.</summary>
    Friend Sub IsiLookup(lookup As DevExpress.XtraEditors.LookUpEdit, sql As String)
        Dim dt = AmbilData("", sql)
        If dt.Columns.Count = 0 Then Exit Sub
        lookup.Properties.DataSource = dt
        lookup.Properties.ValueMember = dt.Columns(0).ColumnName
        lookup.Properties.DisplayMember = dt.Columns(dt.Columns.Count - 1).ColumnName
        lookup.ItemIndex = 0
    End Sub

    ''' <summary>
    ''' Shows the rows of sql for the period (sql names it @dari and @sampai) in the grid, sums the
    ''' columns named in jumlah in the footer and shows the grid's print preview under the title.
    ''' </summary>
    Friend Function TampilLaporan(grid As DevExpress.XtraGrid.GridControl, view As DevExpress.XtraGrid.Views.Grid.GridView, judul As String,
                                  dari As Date, sampai As Date, sql As String, jumlah() As String, ParamArray nilai() As Object) As DataTable
        Dim param As New List(Of Object) From {"@dari", dari.Date, "@sampai", sampai.Date}
        param.AddRange(nilai)
        Dim dt = IsiGrid(grid, view, sql, param.ToArray())
        view.OptionsView.ShowFooter = True
        For Each kolom In jumlah
            Dim col = view.Columns(kolom)
            If col Is Nothing Then Continue For
            col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            col.DisplayFormat.FormatString = "n2"
            col.Summary.Clear()
            col.Summary.Add(DevExpress.Data.SummaryItemType.Sum, kolom, "{0:n2}")
        Next
        grid.Text = judul & " " & Format(dari, "dd-MM-yyyy") & " S/D " & Format(sampai, "dd-MM-yyyy")
        grid.ShowRibbonPrintPreview()
        Return dt
    End Function

    ''' <summary>The company name for a report's heading (first line of Perusahaan.ini), empty without it.</summary>
    Friend Function NamaPerusahaan() As String
        Dim nama = "", alamat = "", telp = "", email = ""
        If IO.File.Exists(myPath & "Perusahaan.ini") Then LoadPerusahaanDataForReport(nama, alamat, telp, email)
        Return nama
    End Function
End Module
End Namespace
