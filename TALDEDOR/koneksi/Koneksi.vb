Namespace TALDEDOR
''' <summary>
''' The shared connection and the globals every screen uses (VB unqualified, C# as Koneksi.X).
''' The connection settings come from Koneksi.ini in the program folder, four lines: server,
''' user, password, database. They are read on the first bukaDB.
''' </summary>
Public Module Koneksi
    Public myPath As String = AppDomain.CurrentDomain.BaseDirectory
    Public namaserver As String = ""
    Public userid As String = ""
    Public password As String = ""
    Public database As String = ""

    Public sqlConnection As New MySqlConnection
    ' Adapters open and close this one themselves.
    Public konek As New MySqlConnection
    Public sqlCommand As New MySqlCommand
    ' Callers close it before their first query, so it starts as an empty reader.
    Public sqlReader As DbDataReader = New DataTable().CreateDataReader()
    Public sqlAdapter As MySqlDataAdapter
    Public ds As New DataSet
    Public tabel As String = ""
    Public sr As StreamReader

    Public cek1 As String = "0"
    Public cek2 As String = "0"
    Public cek3 As String = "0"
    Public dasarppn As Decimal
    Public metodeppn As String = "INCLUSIVE"
    Public editan As Integer
    Public kodeprint As String = ""
    Public kodejurnal As String = ""
    Public angka2 As Decimal
    Public transaksi As String = ""
    Public kodebarang As String = ""
    Public kodetindakkan As String = ""
    Public PPN As String = ""
    Public kode_divisi As String = ""
    Public nama_divisi As String = ""
    Public bisahapus As Boolean

    Private settingTerbaca As Boolean

    Private Sub bacakoneksi()
        sr = File.OpenText(myPath & "Koneksi.ini")
        namaserver = (sr.ReadLine() & "").Trim()
        userid = (sr.ReadLine() & "").Trim()
        password = (sr.ReadLine() & "").Trim()
        database = (sr.ReadLine() & "").Trim()
        sr.Close()

        Dim csb As New MySqlConnectionStringBuilder()
        csb.Server = namaserver
        csb.UserID = userid
        csb.Password = password
        csb.Database = database
        csb.AllowUserVariables = True
        csb.ConvertZeroDateTime = True
        csb.CharacterSet = "utf8mb4"
        csb.SslMode = MySqlSslMode.None
        sqlConnection.ConnectionString = csb.ConnectionString
        konek.ConnectionString = csb.ConnectionString
        settingTerbaca = True
    End Sub

    ''' <summary>Closes a reader left open and opens whatever connection sqlConnection holds now (print code replaces it); does nothing more when it is open.</summary>
    Public Sub bukaDB()
        If sqlReader IsNot Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        If Not settingTerbaca Then bacakoneksi()
        If sqlConnection.State = ConnectionState.Broken Then sqlConnection.Close()
        If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
    End Sub

    Public Sub TutupDB()
        If sqlConnection IsNot Nothing AndAlso sqlConnection.State <> ConnectionState.Closed Then sqlConnection.Close()
    End Sub

    Public Function MsgBox(Prompt As Object, Optional Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional Title As Object = Nothing) As MsgBoxResult
        Return Interaction.MsgBox(Prompt, Buttons, Title)
    End Function

    ''' <summary>Asks for the passkey kept in mspasskey (set in FPasskey); bisahapus tells the caller whether it matched.</summary>
    Public Sub ambilpasswordEdit()
        bisahapus = False
        Dim isian As String = InputBox("Masukkan Passkey", "Passkey")
        If isian = "" Then Exit Sub

        bukaDB()
        Using cmd As New MySqlCommand("select passkey from mspasskey", sqlConnection)
            bisahapus = (isian = Convert.ToString(cmd.ExecuteScalar()))
        End Using
        If Not bisahapus Then MsgBox("Passkey salah!", MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Adds the columns later versions added to older databases (the ones Form1 and
    ''' FHITUNGFISIKEDIT probe for). A failure here is left for the login to report.
    ''' </summary>
    Public Sub RunStartupSchemaMigrations()
        Dim perintah() As String = {
            "ALTER TABLE trsiheader ADD COLUMN IF NOT EXISTS DLT char(1) NOT NULL DEFAULT '0'",
            "ALTER TABLE trsidetail ADD COLUMN IF NOT EXISTS DLT char(1) NOT NULL DEFAULT '0'",
            "ALTER TABLE trsidetail ADD COLUMN IF NOT EXISTS tutuphpp tinyint NOT NULL DEFAULT 0",
            "ALTER TABLE trhitungfisikdetail ADD COLUMN IF NOT EXISTS DLT char(1) NOT NULL DEFAULT '0'"
        }
        Try
            bukaDB()
            For Each s As String In perintah
                Try
                    Using cmd As New MySqlCommand(s, sqlConnection)
                        cmd.ExecuteNonQuery()
                    End Using
                Catch
                End Try
            Next
        Catch
        Finally
            TutupDB()
        End Try
    End Sub

    ''' <summary>
    ''' Runs at menu load after bacacek and cekppn. Every screen reads its accounts from
    ''' mssetupakun itself when it needs them, so there is no global copy to load.
    ''' </summary>
    Public Sub LoadSetupAkunGlobal()
    End Sub
End Module
End Namespace
