Namespace TALDEDOR
''' <summary>
''' The company data the prints read from myPath: Perusahaan.ini (name, address, phone, e-mail, one a
''' line) and footnote.ini (the invoice footnote; the invoice takes its last line).
''' </summary>
Public Class FSETUPPERUSAHAAN

    Private Sub FSETUPPERUSAHAAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IO.File.Exists(myPath & "Perusahaan.ini") Then
            Dim nama As String = "", alamat As String = "", telp As String = "", email As String = ""
            LoadPerusahaanDataForReport(nama, alamat, telp, email)
            txtnama.Text = nama : txtalamat.Text = alamat : txttelp.Text = telp : txtemail.Text = email
        End If
        If IO.File.Exists(myPath & "footnote.ini") Then
            txtfootnote.Text = (IO.File.ReadAllLines(myPath & "footnote.ini").LastOrDefault() & "").Trim()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            IO.File.WriteAllLines(myPath & "Perusahaan.ini", {txtnama.Text.Trim(), txtalamat.Text.Trim(), txttelp.Text.Trim(), txtemail.Text.Trim()})
            IO.File.WriteAllLines(myPath & "footnote.ini", {txtfootnote.Text.Trim()})
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
