Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The three stock switches (mssettingstock id 1-3, '1' = on) that Form1.bacacek reads into cek1..cek3:
''' stock check at the till, active items only, minimum price check at the till.
''' </summary>
Public Class FSETTINGSTOCK

    Private Function Kotak() As CheckBox()
        Return {CheckBox1, CheckBox2, CheckBox3}
    End Function

    Private Sub FSETTINGSTOCK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bukaDB()
            Using cmd As New MySqlCommand("select id, status from mssettingstock where id in (1,2,3)", sqlConnection)
                Using rd = cmd.ExecuteReader()
                    Do While rd.Read()
                        Kotak()(CInt(rd("id")) - 1).Checked = (Convert.ToString(rd("status")) = "1")
                    Loop
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            TutupDB()
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim status() As String = Kotak().Select(Function(c) If(c.Checked, "1", "0")).ToArray()
        Try
            bukaDB()
            For i As Integer = 0 To 2
                Using cmd As New MySqlCommand("insert into mssettingstock (id, status) values (@id, @status) on duplicate key update status = @status", sqlConnection)
                    cmd.Parameters.AddWithValue("@id", i + 1)
                    cmd.Parameters.AddWithValue("@status", status(i))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            TutupDB()
        End Try
        ' The till and the item lists read these globals, which bacacek loaded at start.
        cek1 = status(0) : cek2 = status(1) : cek3 = status(2)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
