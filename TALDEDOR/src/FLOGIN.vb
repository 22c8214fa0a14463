' Provides the login window, which checks the typed user name and password against the user table
' and opens a session in the main form. On load it shows the host name and the days of support
' left, read from the support table. DoLogin looks up one user row that is not deleted and checks
' the password against the stored value. On success it sets the session captions and division
' values, rehashes a non-bcrypt stored password, and shows the dashboard for owners. It then
' writes a login record and closes this form. Each database step brackets its work with bukaDB and
' TutupDB on the shared sqlConnection.
Imports System.Net
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Public Class FLOGIN

    ''' <summary>
    ''' Each step has its own Try, so a failure in one still lets the rest of the form load.
    ''' </summary>
    Private Sub FLOGIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblhostname.Text = Dns.GetHostName()
        Catch
            ' The host name is later written into the login record by simpanmslogin, so a fallback
            ' text keeps that column filled.
            lblhostname.Text = "(unknown-host)"
        End Try

        Try
            TextBox2.UseSystemPasswordChar = True
        Catch
        End Try

        Try
            MASSA()
        Catch ex As Exception
            lblsisa.Text = "Massa Support :: -"
        End Try
    End Sub

    ''' <summary>
    ''' Records a login with the typed user name in upper case, the local time and the host label.
    ''' Any database error is dropped, so a failed insert never blocks the login that called it.
    ''' </summary>
    Private Sub simpanmslogin()
        Try
            bukaDB()

            Dim sql As String = "INSERT INTO mslogin(kodepengguna, logintime, namahost) " &
                                "VALUES(@kode, @logintime, @host)"

            Using cmd As New MySqlCommand(sql, sqlConnection)
                cmd.Parameters.AddWithValue("@kode", TextBox1.Text.Trim().ToUpperInvariant())
                ' The time is sent as formatted text, not as a DateTime value.
                cmd.Parameters.AddWithValue("@logintime", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                cmd.Parameters.AddWithValue("@host", lblhostname.Text)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        Finally
            TutupDB()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the label to the days left, computed as support minus the days since tanggal. Only the
    ''' first row is read, and the label keeps "-" on no row or on error.
    ''' </summary>
    Private Sub MASSA()
        lblsisa.Text = "Massa Support :: -"

        Try
            bukaDB()

            Dim sql As String =
            "SELECT (TO_DAYS(NOW()) - TO_DAYS(tanggal)) AS selisih, support " &
            "FROM mssupport LIMIT 1"

            Using cmd As New MySqlCommand(sql, sqlConnection)
                Using R As MySqlDataReader = cmd.ExecuteReader()
                    If R.Read() Then
                        Dim selisih As Integer = If(IsDBNull(R("selisih")), 0, CInt(R("selisih")))
                        Dim total As Integer = If(IsDBNull(R("support")), 0, CInt(R("support")))
                        ' For example, tanggal 10 days ago with support 30 gives 20. At 45 days
                        ' ago the result would be -15, which Max clamps to 0.
                        Dim sisa As Integer = Math.Max(0, total - selisih)

                        lblsisa.Text = $"Massa Support :: {sisa} Hari"
                    End If
                End Using
            End Using
        Catch ex As Exception
            lblsisa.Text = "Massa Support :: -"
        Finally
            TutupDB()
        End Try
    End Sub

    ''' <summary>
    ''' Enter on the user field only moves focus to the password field. Submitting is left to the
    ''' password field or the button.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            If String.IsNullOrWhiteSpace(TextBox1.Text) Then
                MsgBox("ISI NAMA PENGGUNA TERLEBIH DAHULU!", vbExclamation)
                TextBox1.Focus()
                Return
            Else
                TextBox2.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            If String.IsNullOrWhiteSpace(TextBox2.Text) Then
                MsgBox("ISI PASSWORD TERLEBIH DAHULU!", vbExclamation)
                TextBox2.Focus()
                Return
            Else
                ' Enter di password juga submit
                SimpleButton1.Focus()
                ' Both this key handler and the button click end in the same DoLogin path.
                DoLogin()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the shown name in the same trimmed upper-case form that DoLogin and simpanmslogin use.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        TextBox1.Text = TextBox1.Text.Trim().ToUpperInvariant()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        DoLogin()
    End Sub

    ''' <summary>
    ''' Both fields must be non-blank before any database access. Afterwards every outcome,
    ''' including errors, passes through TutupDB in the Finally block.
    ''' </summary>
    Private Sub DoLogin()
        If String.IsNullOrWhiteSpace(TextBox1.Text) Then
            MsgBox("ISI NAMA PENGGUNA TERLEBIH DAHULU!", vbExclamation)
            TextBox1.Focus()
            Return
        End If
        If String.IsNullOrWhiteSpace(TextBox2.Text) Then
            MsgBox("ISI PASSWORD TERLEBIH DAHULU!", vbExclamation)
            TextBox2.Focus()
            Return
        End If

        Dim userInput As String = TextBox1.Text.Trim().ToUpperInvariant()
        ' The password is trimmed too, so leading or trailing spaces are not part of what is
        ' checked or rehashed.
        Dim passInput As String = TextBox2.Text.Trim()

        Try
            bukaDB()

            ' The name is compared in upper case, and a null dlt counts as not deleted. A user
            ' with no matching division row is not found at all.
            Dim sql As String =
            "SELECT a.kodepengguna, a.namapengguna, a.password, a.hakakses, " &
            "a.kodedivisi, b.namadivisi " &
            "FROM mspengguna a " &
            "JOIN msdivisi b ON a.kodedivisi = b.kodedivisi " &
            "WHERE UPPER(a.namapengguna) = @u AND IFNULL(a.dlt,'0')='0' " &
            "LIMIT 1"

            Using cmd As New MySqlCommand(sql, sqlConnection)

                cmd.Parameters.AddWithValue("@u", userInput)

                Dim ok As Boolean = False
                Dim kode As String = ""
                Dim hakakses As String = ""
                Dim kodeDivisi As String = ""
                Dim namaDivisi As String = ""
                Dim storedHash As String = ""

                Using R As MySqlDataReader = cmd.ExecuteReader()
                    If R.Read() Then
                        ' Cek password
                        storedHash = If(IsDBNull(R("password")), "", CStr(R("password")))
                        ' ok stays False when no row is read, so an unknown user and a wrong
                        ' password give the same message.
                        ok = VerifyPassword(passInput, storedHash)

                        If ok Then
                            ' Ambil data untuk sesi
                            kode = If(IsDBNull(R("kodepengguna")), "", CStr(R("kodepengguna")))
                            hakakses = If(IsDBNull(R("hakakses")), "", CStr(R("hakakses")))
                            kodeDivisi = If(IsDBNull(R("kodedivisi")), "", CStr(R("kodedivisi")))
                            namaDivisi = If(IsDBNull(R("namadivisi")), "", CStr(R("namadivisi")))
                        End If
                    End If
                End Using

                ' Handle hasil login gagal
                If Not ok Then
                    ' Both fields are cleared on failure, so the user must retype the name as
                    ' well.
                    MsgBox("Nama Pengguna atau Password salah.", vbCritical)
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    TextBox1.Focus()
                    Return
                End If

                ' These captions must be set before the OWNER check below, which reads HAKAKSES
                ' back from Form1.
                With Form1
                    .ribbonControl.Enabled = True
                    .NAMA.Caption = userInput
                    .KODE.Caption = kode
                    .HAKAKSES.Caption = hakakses
                End With

                ' Simpan metadata organisasi yang aktif
                kode_divisi = kodeDivisi
                nama_divisi = namaDivisi
                Form1.DIVISI.Caption = kodeDivisi

                ' Migrasi password lama plaintext ke bcrypt jika perlu
                If Not IsBcryptHash(storedHash) Then
                    ' A stored value that is not a bcrypt hash is replaced with a hash of the
                    ' just-verified password at cost 12. An empty result from HashPasswordBcrypt
                    ' skips the update.
                    Dim newHash As String = HashPasswordBcrypt(passInput, 12)
                    If newHash <> "" Then
                        Dim upd As String = "UPDATE mspengguna SET password = @p WHERE kodepengguna = @k"
                        Using cu As New MySqlCommand(upd, sqlConnection)
                            cu.Parameters.AddWithValue("@p", newHash)
                            cu.Parameters.AddWithValue("@k", kode)
                            cu.ExecuteNonQuery()
                        End Using
                    End If
                End If
            End Using

            ' Only the OWNER access level, compared without regard to case, opens the dashboard.
            ' Errors while showing it are ignored so that login still finishes.
            If String.Equals(Form1.HAKAKSES.Caption, "OWNER", StringComparison.OrdinalIgnoreCase) Then
                Try
                    FDASHBOARD.MdiParent = Form1
                    FDASHBOARD.Show()
                    FDASHBOARD.Focus()
                Catch
                End Try
            End If

            ' These steps run only after a successful check, and the form closes last.
            Form1.MUNCULTOMBOL()
            Form1.CheckUnbalancedJurnalNotificationForCurrentUser()
            simpanmslogin()
            Me.Close()

        Catch ex As Exception
            ' An error here leaves the login form open with the fields as typed.
            MsgBox("Terjadi kesalahan saat login:" & vbCrLf & ex.Message, vbCritical)
        Finally
            TutupDB()
        End Try
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Answering Yes closes the main form, not just this dialog.
        If MsgBox("Yakin Ingin Keluar Dari Login?", vbYesNo, "Exit") = vbYes Then
            Form1.Close()
        End If
    End Sub

End Class
End Namespace
