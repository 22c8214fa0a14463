' Loading reads the account list and the saved mssetupakun rows once. It then binds every picker
' on every tab to the accounts and selects its saved code by matching the two parts of its Tag.
' The five SIMPAN buttons share one handler, which works only on the pickers of the clicked
' button's tab, inserts one row for each picker and then closes the window.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' The savings and loans posting accounts the S&amp;L screens read from mssetupakun, one tab per form
''' (HITUNG BUNGA, PINJAMAN, PEMBAYARAN ANGSURAN, PERHITUNGAN DENDA, PEMBAYARAN DENDA). Each picker's
''' Tag is its "form|deskripsi" row; a tab's SIMPAN replaces the rows of its form.
''' </summary>
Public Class FSETUPAKUNSIMPANPINJAM

    Private Sub FSETUPAKUNSIMPANPINJAM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim akun As New DataTable, setup As New DataTable
        Try
            bukaDB()
            ' Leaves out codes whose last two characters are both spaces.
            Using da As New MySqlDataAdapter("select kodeakun, namaakun from msakun where dlt = '0' and right(kodeakun,2) <> '  ' order by kodeakun", sqlConnection)
                da.Fill(akun)
            End Using
            ' Ordered by id, so rows inserted later are read later.
            Using da As New MySqlDataAdapter("select form, deskripsi, kodeakun from mssetupakun order by id", sqlConnection)
                da.Fill(setup)
            End Using
        Catch ex As Exception
            ' After a load error the pickers are still bound, to empty tables.
            MsgBox(ex.ToString)
        Finally
            TutupDB()
        End Try

        For Each tab As Control In XtraTabControl1.TabPages
            For Each pilih In tab.Controls.OfType(Of DevExpress.XtraEditors.LookUpEdit)()
                pilih.Properties.DataSource = akun
                pilih.Properties.ValueMember = "kodeakun"
                pilih.Properties.DisplayMember = "namaakun"
                ' Every picker needs a Tag containing "|": kunci(0) is the form and kunci(1) is
                ' the description.
                Dim kunci() As String = CStr(pilih.Tag).Split("|"c)
                ' The last row wins, as the S&L screens read them.
                For Each r As DataRow In setup.Rows
                    If r("form").ToString() = kunci(0) AndAlso r("deskripsi").ToString() = kunci(1) Then pilih.EditValue = r("kodeakun")
                Next
            Next
        Next
    End Sub

    Private Sub Simpan_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button3.Click, Button5.Click, Button7.Click, Button9.Click
        ' The clicked button's Parent is its tab page, so only that tab's pickers are checked and
        ' saved.
        Dim pilihan = DirectCast(sender, Control).Parent.Controls.OfType(Of DevExpress.XtraEditors.LookUpEdit)().ToList()
        If pilihan.Any(Function(p) p.EditValue Is Nothing) Then
            MsgBox("Semua akun harus dipilih!", MsgBoxStyle.Exclamation, "Perhatian")
            Exit Sub
        End If
        ' The form name is taken from the first picker, so all pickers on a tab are treated as
        ' sharing it.
        Dim namaForm As String = CStr(pilihan(0).Tag).Split("|"c)(0)
        Try
            bukaDB()
            Using cmd As New MySqlCommand("delete from mssetupakun where form = @form", sqlConnection)
                cmd.Parameters.AddWithValue("@form", namaForm)
                cmd.ExecuteNonQuery()
            End Using
            For Each p In pilihan
                Using cmd As New MySqlCommand("insert into mssetupakun (form, deskripsi, kodeakun, tanggaledit) values (@form, @deskripsi, @kodeakun, @tanggaledit)", sqlConnection)
                    cmd.Parameters.AddWithValue("@form", namaForm)
                    cmd.Parameters.AddWithValue("@deskripsi", CStr(p.Tag).Split("|"c)(1))
                    cmd.Parameters.AddWithValue("@kodeakun", p.EditValue.ToString())
                    cmd.Parameters.AddWithValue("@tanggaledit", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' The window stays open after an error, so the choices can be saved again.
            Exit Sub
        Finally
            TutupDB()
        End Try
        Me.Close()
    End Sub
End Class
End Namespace
