' Fills the account-setup form's lookup editors with account codes stored in the mssetupakun
' table. Each setting is found by its form and deskripsi columns, and the kodeakun column of the
' match becomes the editor's EditValue. The class-level sqlCommand, sqlConnection and sqlReader
' are shared by all three loaders. So each query first closes any reader still open, then runs,
' then closes its own reader, which leaves the shared reader closed for whatever runs next.
Namespace TALDEDOR
Partial Public Class FSETUPAKUNTRANSAKSI
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads the 'KASIR' settings, first 'KODE AKUN TUNAI' into LOOKUPAKUNTUNAI and then 'KODE AKUN
    ''' KREDIT' into LOOKUPAKUNKREDIT. Both queries sit outside any Try, so a database error leaves
    ''' the method and reaches its caller.
    ''' </summary>
    Sub ISIAKUNKASIR()
        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        ' The shared reader may still be open from an earlier query, and it must be closed before
        ' ExecuteReader reuses the command. The Nothing check covers the first call, before any
        ' reader has been assigned.
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from mssetupakun where form = 'KASIR' and deskripsi = 'KODE AKUN TUNAI'"
        sqlReader = sqlCommand.ExecuteReader
        ' If several rows match, each pass overwrites EditValue, so the last row read wins. For
        ' example, rows with kodeakun 1101 then 1102 leave 1102 shown. With no rows, the editor
        ' keeps the value it already had.
        If sqlReader.HasRows Then
            Do While sqlReader.Read
                LOOKUPAKUNTUNAI.EditValue = sqlReader.Item("kodeakun")
            Loop
        End If
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from mssetupakun where form = 'KASIR' and deskripsi = 'KODE AKUN KREDIT'"
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            Do While sqlReader.Read
                LOOKUPAKUNKREDIT.EditValue = sqlReader.Item("kodeakun")
            Loop
        End If
        ' Leaves sqlReader closed on exit so the other loaders can run on the same shared command
        ' and connection.
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the single setting with form 'LABA RUGI BERJALAN' and deskripsi 'NERACA' into
    ''' LookUpLabaRugiBerjalan. It uses the same close, query, close sequence as the other loaders.
    ''' </summary>
    Sub ISIAKUNLABARUGI()
        ' This also closes a reader left open by an earlier query on the shared connection.
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from mssetupakun where form = 'LABA RUGI BERJALAN' and deskripsi = 'NERACA'"
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            Do While sqlReader.Read
                LookUpLabaRugiBerjalan.EditValue = sqlReader.Item("kodeakun")
            Loop
        End If
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the 'HITUNG FISIK' settings in order, the 'D' row into LOOKUPAKUNHITUNGFISIKD and then
    ''' the 'K' row into LOOKUPAKUNHITUNGFISIKK.
    ''' </summary>
    Sub ISIAKUNHITUNGFISIK()
        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        Try
            bukaDB()

            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from mssetupakun where form = 'HITUNG FISIK' and deskripsi = 'D'"
        sqlReader = sqlCommand.ExecuteReader
        ' A missing 'D' row leaves that editor unchanged but does not stop the 'K' query below.
        ' Duplicate rows follow the same last-row-wins rule as the cash lookups.
        If sqlReader.HasRows Then
            Do While sqlReader.Read
                LOOKUPAKUNHITUNGFISIKD.EditValue = sqlReader.Item("kodeakun")
            Loop
        End If
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
        bukaDB()
        sqlCommand.Connection = sqlConnection
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.CommandText = "select * from mssetupakun where form = 'HITUNG FISIK' and deskripsi = 'K'"
        sqlReader = sqlCommand.ExecuteReader
        If sqlReader.HasRows Then
            Do While sqlReader.Read
                LOOKUPAKUNHITUNGFISIKK.EditValue = sqlReader.Item("kodeakun")
            Loop
        End If
        ' Closing here ends the method with the shared reader closed, matching the state the other
        ' loaders leave behind.
        If sqlReader IsNot Nothing Then
            If Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If
        End If
    End Sub
End Class
End Namespace
