' Loads the default account codes that the setup form shows for each kind of transaction, using
' the shared sqlConnection, sqlCommand and sqlReader. Each ISIAKUN routine runs one select against
' mssetupakun for each pair of form and deskripsi, and copies the kodeakun column into one editor
' on the form. ExecNonQuery runs a single statement that returns no rows and reports the outcome
' as a Boolean. Both paths call bukaDB before using the connection and TutupDB afterwards, and any
' open shared reader has to be closed before another command runs on that connection.
Imports MySql.Data.MySqlClient
Namespace TALDEDOR
Partial Public Class FSETUPAKUNTRANSAKSI
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns True once the statement completes. Any exception is shown in full in a message box
    ''' and becomes False, so callers must check the result rather than wait for an exception. The
    ''' Finally block calls TutupDB on both paths.
    ''' </summary>
    Private Function ExecNonQuery(ByVal query As String) As Boolean
        Try
            ' MySQL Connector allows only one open data reader per connection, so a reader left
            ' open by an earlier lookup is closed before the new command runs. The Nothing check
            ' covers the case where no lookup has run yet.
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            bukaDB()
            ' This Using variable is a new local command that hides the shared sqlCommand inside
            ' the block, so the shared command's text is left untouched and the local command is
            ' disposed on exit.
            Using sqlCommand As New MySqlCommand(query, sqlConnection)
                sqlCommand.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace, and MsgBox blocks
            ' until the user dismisses it.
            MsgBox(ex.ToString)
            Return False

        Finally
            TutupDB()
        End Try
    End Function
    ''' <summary>
    ''' Fills the four sales editors from mssetupakun rows whose form is 'PENJUALAN', with deskripsi
    ''' BIAYA, PPN, POTONGAN and BAYAR. Each lookup sits in its own Try, so a failing query shows
    ''' its error and the next lookup still runs.
    ''' </summary>
    Sub ISIAKUNPENJUALAN()
        Try
            bukaDB()
            ' Every lookup in this file reuses the shared command, so its connection and type are
            ' set again each time. Only CommandText differs from one lookup to the next.
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
               "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN BIAYA'"
            sqlReader = sqlCommand.ExecuteReader
            ' HasRows only chooses between doing nothing and reading. When no row matches, the
            ' editor keeps whatever value it already had.
            If Not sqlReader.HasRows Then
            Else
                ' Each matching row is read in turn and overwrites the editor, so with duplicate
                ' rows the last one read wins. For example, rows with kodeakun A then B leave B
                ' showing. Without an ORDER BY, the database decides which row comes last.
                Do While sqlReader.Read
                    TXTKDAKUNBIAYAPJ.EditValue = sqlReader("kodeakun")
                Loop
            End If
            ' TutupDB is called at the end of the Try and again in the Catch, so the connection is
            ' handed back whether or not the query fails.
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN PPN'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKDAKUNPPNPJ.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try

            bukaDB()
            ' This block closes any reader still open from the previous lookup before executing,
            ' so the new ExecuteReader does not meet an open reader on the connection.
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN POTONGAN'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKDAKUNPOTONGANPJ.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try

            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PENJUALAN' and deskripsi = 'KODE AKUN BAYAR'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKDAKUNBYRPJ.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the sales routine, for form 'PEMBELIAN'. BIAYA goes to
    ''' LookUpEdit3, PPN to LookUpEdit2, POTONGAN to TXTKDAKUNPOTONGANPB and BAYAR to LookUpEdit1.
    ''' The numbered editors do not follow query order, so check this mapping before changing either
    ''' side.
    ''' </summary>
    Sub ISIAKUNPEMBELIAN()
        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PEMBELIAN' and deskripsi = 'KODE AKUN BIAYA'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    LookUpEdit3.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PEMBELIAN' and deskripsi = 'KODE AKUN PPN'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    LookUpEdit2.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try

            ' As in the sales routine, the POTONGAN lookup closes any reader still open before it
            ' runs its own query.
            bukaDB()
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PEMBELIAN' and deskripsi = 'KODE AKUN POTONGAN'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKDAKUNPOTONGANPB.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try

            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PEMBELIAN' and deskripsi = 'KODE AKUN BAYAR'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    LookUpEdit1.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' For form 'RETUR PEMBELIAN' only three lookups run: BIAYA, PPN and BAYAR, into LookUpEdit4,
    ''' LookUpEdit5 and LookUpEdit6. No POTONGAN row is read for this form.
    ''' </summary>
    Sub ISIAKUNRETURPEMBELIAN()
        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'RETUR PEMBELIAN' and deskripsi = 'KODE AKUN BIAYA'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    LookUpEdit4.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'RETUR PEMBELIAN' and deskripsi = 'KODE AKUN PPN'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    LookUpEdit5.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'RETUR PEMBELIAN' and deskripsi = 'KODE AKUN BAYAR'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    LookUpEdit6.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Besides the three 'RETUR PENJUALAN' codes (RETUR, PPN and BIAYA), this routine also loads
    ''' the POTONGAN and BIAYA codes for 'PEMBAYARAN HUTANG' and 'PEMBAYARAN PIUTANG'. Those four
    ''' editors are therefore filled only when this routine is called.
    ''' </summary>
    Sub ISIAKUNRETURPENJUALAN()
        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
               "select * from mssetupakun where form = 'RETUR PENJUALAN' and deskripsi = 'KODE AKUN RETUR'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKDAKUNRETURRPJ.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'RETUR PENJUALAN' and deskripsi = 'KODE AKUN PPN'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKDAKUNPPNRPJ.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        Try
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'RETUR PENJUALAN' and deskripsi = 'KODE AKUN BIAYA'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKDAKUNBIAYARPJ.EditValue = sqlReader("kodeakun")
                Loop
            End If
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try
        ' Unlike the blocks above, these four payment lookups share one Try. The first exception
        ' skips every lookup after it, and the editors that were skipped keep their earlier
        ' values.
        Try
            bukaDB()
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
               "select * from mssetupakun where form = 'PEMBAYARAN HUTANG' and deskripsi = 'KODE AKUN POTONGAN'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKODEAKUNPOTPELUNASANHUTANG.EditValue = sqlReader("kodeakun")
                Loop
            End If
            ' TutupDB is not called between these lookups, so the reader is closed here before the
            ' next ExecuteReader runs on the same connection.
            If sqlReader IsNot Nothing Then
                If Not sqlReader.IsClosed Then
                    sqlReader.Close()
                End If
            End If
            bukaDB()
            sqlCommand.Connection = sqlConnection
            sqlCommand.CommandType = CommandType.Text
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PEMBAYARAN HUTANG' and deskripsi = 'KODE AKUN BIAYA'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKODEAKUNBIAYAPELUNASANHUTANG.EditValue = sqlReader("kodeakun")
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
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PEMBAYARAN PIUTANG' and deskripsi = 'KODE AKUN POTONGAN'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKODEAKUNPOTONGANPIUTANG.EditValue = sqlReader("kodeakun")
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
            sqlCommand.CommandText =
           "select * from mssetupakun where form = 'PEMBAYARAN PIUTANG' and deskripsi = 'KODE AKUN BIAYA'"
            sqlReader = sqlCommand.ExecuteReader
            If Not sqlReader.HasRows Then
            Else
                Do While sqlReader.Read
                    TXTKODEAKUNBIAYAPIUTANG.EditValue = sqlReader("kodeakun")
                Loop
            End If
            ' TutupDB runs only once for this block, after all four payment lookups have finished.
            TutupDB()
        Catch ex As Exception
            TutupDB()
            MsgBox(ex.ToString)
        End Try

        ' Each of the five blocks from here calls bukaDB and then TutupDB with no command between
        ' them, so they read and change no data. An exception from either call is shown the same
        ' way as in the lookups.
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

    End Sub
End Class
End Namespace
