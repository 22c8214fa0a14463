Namespace TALDEDOR
''' <summary>The small settings files in the program folder (myPath), one value a line.</summary>
Module IniHelper
    ''' <summary>Writes "TRUE"/"FALSE" as the first line of Dashboard.ini, which FDASHBOARD.bacanote reads.</summary>
    Public Function savedashboard(value As String) As Boolean
        Try
            IO.File.WriteAllText(myPath & "Dashboard.ini", value & vbCrLf)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>Writes the skin name as the first line of Skin.ini.</summary>
    Public Function saveskin(skinName As String) As Boolean
        Try
            IO.File.WriteAllText(myPath & "Skin.ini", skinName & vbCrLf)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>Applies the skin saved in Skin.ini (by saveskin) at start; none saved keeps the default.</summary>
    Public Sub bacaskin()
        If IO.File.Exists(myPath & "Skin.ini") Then
            Dim nama As String = IO.File.ReadAllText(myPath & "Skin.ini").Trim()
            If nama <> "" Then DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = nama
        End If
    End Sub

    ''' <summary>Reads Perusahaan.ini as the C# print code does: name, address, phone, e-mail.</summary>
    Public Sub LoadPerusahaanDataForReport(ByRef nama As String, ByRef alamat As String, ByRef telp As String, ByRef email As String)
        sr = IO.File.OpenText(myPath & "Perusahaan.ini")
        While sr.Peek() <> -1
            nama = (sr.ReadLine() & "").Trim()
            alamat = (sr.ReadLine() & "").Trim()
            telp = (sr.ReadLine() & "").Trim()
            email = (sr.ReadLine() & "").Trim()
        End While
        sr.Close()
    End Sub
End Module
End Namespace
