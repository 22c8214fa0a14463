Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The connection settings of Koneksi.ini in myPath (server, user, password, database, one a line, as
''' Koneksi reads them). SIMPAN first tries the connection: a setting that fails is reported and not
''' saved; a good one is saved and used by the running program too.
''' </summary>
Public Class FSETUPDATABASE

    Private Sub FSETUPDATABASE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not IO.File.Exists(myPath & "Koneksi.ini") Then Exit Sub
        Dim baris() As String = IO.File.ReadAllLines(myPath & "Koneksi.ini")
        Dim kotak() As TextBox = {txtserver, txtuser, txtpassword, txtdatabase}
        For i As Integer = 0 To Math.Min(baris.Length, kotak.Length) - 1
            kotak(i).Text = baris(i).Trim()
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The same settings Koneksi builds its connection with.
        Dim csb As New MySqlConnectionStringBuilder With {
            .Server = txtserver.Text.Trim(), .UserID = txtuser.Text.Trim(), .Password = txtpassword.Text.Trim(),
            .Database = txtdatabase.Text.Trim(), .AllowUserVariables = True, .ConvertZeroDateTime = True,
            .CharacterSet = "utf8mb4", .SslMode = MySqlSslMode.None}
        Try
            Using uji As New MySqlConnection(csb.ConnectionString)
                uji.Open()
            End Using
            IO.File.WriteAllLines(myPath & "Koneksi.ini", {csb.Server, csb.UserID, csb.Password, csb.Database})
        Catch ex As Exception
            MsgBox("Koneksi database gagal: " & ex.Message, MsgBoxStyle.Exclamation, "Perhatian")
            Exit Sub
        End Try

        TutupDB()
        If konek.State <> ConnectionState.Closed Then konek.Close()
        Koneksi.namaserver = csb.Server : Koneksi.userid = csb.UserID : Koneksi.password = csb.Password : Koneksi.database = csb.Database
        sqlConnection.ConnectionString = csb.ConnectionString
        konek.ConnectionString = csb.ConnectionString
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
