' Adds or edits a row of mspengguna. The form is in add mode unless BukaEdit has set a code, and
' BukaEdit must be called before the form is shown because Load reads that code. Load fills the
' division list and, when editing, the user's current values. Saving normalises the input, hashes
' any new password, rejects a duplicate code or live name, and then runs one of three statements.
' Success closes the dialog with OK.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>Adds a user or changes one (BukaEdit before showing). A password typed here is stored as bcrypt.</summary>
Public Class FEDITPENGGUNA
    ''' <summary>
    ''' An empty string means a new user. Any other value is the code of the user being edited.
    ''' </summary>
    Private kodeEdit As String = ""

    Public Sub BukaEdit(kode As String)
        kodeEdit = kode
    End Sub

    Private Sub FEDITPENGGUNA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' bukaDB opens sqlConnection here because the edit branch below reads from it. The
        ' division adapter runs on konek instead.
        bukaDB()
        Dim dt As New DataTable
        Using da As New MySqlDataAdapter("select kodedivisi, namadivisi from msdivisi order by kodedivisi", konek)
            da.Fill(dt)
        End Using
        lookupdivisi.Properties.DataSource = dt
        lookupdivisi.Properties.ValueMember = "kodedivisi"
        lookupdivisi.Properties.DisplayMember = "namadivisi"
        ' In add mode the form stops here, leaving every field empty and the code box editable.
        If kodeEdit = "" Then Exit Sub

        Me.Text = "EDIT PENGGUNA"
        txtkodepengguna.Text = kodeEdit
        txtkodepengguna.Enabled = False
        If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then sqlReader.Close()
        Using cmd As New MySqlCommand("select namapengguna, hakakses, kodedivisi from mspengguna where kodepengguna = @kode", sqlConnection)
            cmd.Parameters.AddWithValue("@kode", kodeEdit)
            Using r As MySqlDataReader = cmd.ExecuteReader()
                ' When no user has this code, the fields stay as they are.
                If r.Read() Then
                    txtnamapengguna.Text = r("namapengguna").ToString()
                    cbohakakses.Text = r("hakakses").ToString()
                    lookupdivisi.EditValue = r("kodedivisi").ToString()
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A new user needs a password; on a change an empty password box keeps the old one. The name
    ''' is what FLOGIN matches (upper-cased), so it must be unique among the live users.
    ''' </summary>
    Private Sub btnsimpan_Click(sender As Object, e As EventArgs) Handles btnsimpan.Click
        ' Code, name and access right are upper-cased with the invariant culture. The password is
        ' only trimmed, so its case is kept.
        Dim kode As String = txtkodepengguna.Text.Trim().ToUpperInvariant()
        Dim nama As String = txtnamapengguna.Text.Trim().ToUpperInvariant()
        Dim hak As String = cbohakakses.Text.Trim().ToUpperInvariant()
        Dim pass As String = txtpassword.Text.Trim()
        ' The password is required only when adding. Example: editing with an empty password box
        ' passes this check and keeps the stored hash.
        If kode.Length < 2 OrElse nama = "" OrElse hak = "" OrElse lookupdivisi.EditValue Is Nothing OrElse (kodeEdit = "" AndAlso pass = "") Then
            MsgBox("ISI KODE (MIN. 2 KARAKTER), NAMA, PASSWORD, HAK AKSES DAN DIVISI!", vbExclamation)
            Exit Sub
        End If
        Dim hash As String = ""
        If pass <> "" Then
            ' The second argument (12) is the bcrypt cost. An empty result is treated as a failed
            ' hash.
            hash = HashPasswordBcrypt(pass, 12)
            If hash = "" Then
                MsgBox("PASSWORD GAGAL DIENKRIPSI!", vbCritical)
                Exit Sub
            End If
        End If

        Try
            bukaDB()
            ' @lama excludes the user being edited from the check. For a new user it is "", and no
            ' code can be "" because kode has at least 2 characters. A matching code counts
            ' whatever its dlt, while a matching name counts only among users with dlt = '0'.
            Using cek As New MySqlCommand("select count(*) from mspengguna where kodepengguna <> @lama and (kodepengguna = @kode or (upper(namapengguna) = @nama and dlt = '0'))", sqlConnection)
                cek.Parameters.AddWithValue("@lama", kodeEdit)
                cek.Parameters.AddWithValue("@kode", kode)
                cek.Parameters.AddWithValue("@nama", nama)
                If CInt(cek.ExecuteScalar()) > 0 Then
                    MsgBox("KODE ATAU NAMA PENGGUNA SUDAH DIPAKAI!", vbExclamation)
                    ' Leaving here skips setting DialogResult, so the dialog stays open for
                    ' correction.
                    Exit Sub
                End If
            End Using

            Dim sql As String
            ' There are three cases: insert; update without the password column when the password
            ' box was empty, which keeps the old hash; and update with the new hash.
            If kodeEdit = "" Then
                sql = "insert into mspengguna (kodepengguna, namapengguna, password, hakakses, kodedivisi, dlt) values (@kode, @nama, @password, @hakakses, @kodedivisi, '0')"
            ElseIf hash = "" Then
                sql = "update mspengguna set namapengguna = @nama, hakakses = @hakakses, kodedivisi = @kodedivisi where kodepengguna = @kode"
            Else
                sql = "update mspengguna set namapengguna = @nama, password = @password, hakakses = @hakakses, kodedivisi = @kodedivisi where kodepengguna = @kode"
            End If
            Using cmd As New MySqlCommand(sql, sqlConnection)
                cmd.Parameters.AddWithValue("@kode", kode)
                cmd.Parameters.AddWithValue("@nama", nama)
                ' @password is added in every case, but only the statements that contain it use
                ' it.
                cmd.Parameters.AddWithValue("@password", hash)
                cmd.Parameters.AddWithValue("@hakakses", hak)
                cmd.Parameters.AddWithValue("@kodedivisi", lookupdivisi.EditValue.ToString())
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Exit Sub
        End Try
        ' Setting DialogResult closes a form shown as a dialog and returns OK to the caller.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnkeluar_Click(sender As Object, e As EventArgs) Handles btnkeluar.Click
        Me.Close()
    End Sub
End Class
End Namespace
