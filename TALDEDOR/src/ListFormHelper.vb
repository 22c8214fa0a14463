Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' What every list screen does to show its rows: run its query, bind the grid and make the columns
''' read-only. Parameters are given as name/value pairs.
''' </summary>
Module ListFormHelper
    Friend Function IsiGrid(grid As DevExpress.XtraGrid.GridControl, view As DevExpress.XtraGrid.Views.Grid.GridView,
                            sql As String, ParamArray nilai() As Object) As DataTable
        Dim dt As New DataTable
        Try
            bukaDB()
            Using da As New MySqlDataAdapter(sql, konek)
                For i As Integer = 0 To nilai.Length - 2 Step 2
                    da.SelectCommand.Parameters.AddWithValue(CStr(nilai(i)), nilai(i + 1))
                Next
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
        grid.DataSource = dt
        For i As Integer = 0 To view.Columns.Count - 1
            view.Columns(i).OptionsColumn.AllowEdit = False
        Next
        Return dt
    End Function
End Module
End Namespace
