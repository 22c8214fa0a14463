Namespace TALDEDOR
Module TransaksiPeriode
    ''' <summary>
    ''' False, after telling the user, when the month of tanggal is closed (an active mstutupbuku
    ''' row for its bulan and tahun) or the check itself fails; the caller then stops its save.
    ''' </summary>
    Public Function EnsureTransaksiPeriodeTerbuka(tanggal As Date, namaTransaksi As String) As Boolean
        Try
            bukaDB()
            Using cmd As New MySql.Data.MySqlClient.MySqlCommand("select count(*) from mstutupbuku where bulan = @bulan and tahun = @tahun and dlt = '0'", sqlConnection)
                cmd.Parameters.AddWithValue("@bulan", Format(tanggal, "MM"))
                cmd.Parameters.AddWithValue("@tahun", Format(tanggal, "yyyy"))
                If Convert.ToInt32(cmd.ExecuteScalar()) > 0 Then
                    MsgBox("Periode " & Format(tanggal, "MM-yyyy") & " Sudah Tutup Buku, " & namaTransaksi & " Tidak Dapat Disimpan", MsgBoxStyle.Exclamation, "Perhatian")
                    Return False
                End If
            End Using
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            TutupDB()
        End Try
    End Function
End Module
End Namespace
