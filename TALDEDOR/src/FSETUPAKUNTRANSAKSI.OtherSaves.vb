' Saves the account codes chosen on each settings tab into the mssetupakun table, with one click
' handler per tab. A save handler reads the "kodeakun" column of each lookup's current row and
' escapes it with MySqlHelper.EscapeString. It then deletes the existing rows for its form name
' and inserts one row per description, stamped with the current time, before closing the window.
' The delete has to run before the inserts so that each form and description pair ends up as a
' single row. Each statement is a separate ExecNonQuery call. The exit handlers close the window
' only after the user confirms.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
Partial Public Class FSETUPAKUNTRANSAKSI
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' The values are escaped here because they are concatenated straight into the SQL text
        ' below.
        Dim kdAkunRetur As String = MySqlHelper.EscapeString(TXTKDAKUNRETURRPJ.GetColumnValue("kodeakun").ToString)
        Dim kdAkunPpn As String = MySqlHelper.EscapeString(TXTKDAKUNPPNRPJ.GetColumnValue("kodeakun").ToString)
        Dim kdAkunBiaya As String = MySqlHelper.EscapeString(TXTKDAKUNBIAYARPJ.GetColumnValue("kodeakun").ToString)
        ' This removes every RETUR PENJUALAN row, not just the three descriptions inserted below.
        ' Any other description stored under this form would be lost.
        Call ExecNonQuery("delete FROM  mssetupakun WHERE FORM = 'RETUR PENJUALAN'")
        ' Format with "yyyy-MM-dd HH:mm:ss" gives 24-hour text, so 3 PM is written as 15. Each
        ' insert reads Now again, so the rows can differ by a second.
        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('RETUR PENJUALAN', 'KODE AKUN RETUR', '" & kdAkunRetur & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")

        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('RETUR PENJUALAN', 'KODE AKUN PPN', '" & kdAkunPpn & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")

        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('RETUR PENJUALAN', 'KODE AKUN BIAYA', '" & kdAkunBiaya & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        Me.Close()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim kdAkunPotongan As String = MySqlHelper.EscapeString(TXTKODEAKUNPOTPELUNASANHUTANG.GetColumnValue("kodeakun").ToString)
        Dim kdAkunBiaya As String = MySqlHelper.EscapeString(TXTKODEAKUNBIAYAPELUNASANHUTANG.GetColumnValue("kodeakun").ToString)
        ' The same delete-then-insert pattern is used, but with two rows: POTONGAN and BIAYA.
        Call ExecNonQuery("delete FROM  mssetupakun WHERE FORM = 'PEMBAYARAN HUTANG'")
        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('PEMBAYARAN HUTANG', 'KODE AKUN POTONGAN', '" & kdAkunPotongan & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")

        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('PEMBAYARAN HUTANG', 'KODE AKUN BIAYA', '" & kdAkunBiaya & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        Me.Close()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim kdAkunPotongan As String = MySqlHelper.EscapeString(TXTKODEAKUNPOTONGANPIUTANG.GetColumnValue("kodeakun").ToString)
        Dim kdAkunBiaya As String = MySqlHelper.EscapeString(TXTKODEAKUNBIAYAPIUTANG.GetColumnValue("kodeakun").ToString)
        ' PEMBAYARAN PIUTANG mirrors the PEMBAYARAN HUTANG save above, including wiping all of the
        ' form's rows first.
        Call ExecNonQuery("delete FROM  mssetupakun WHERE FORM = 'PEMBAYARAN PIUTANG'")
        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('PEMBAYARAN PIUTANG', 'KODE AKUN POTONGAN', '" & kdAkunPotongan & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")

        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('PEMBAYARAN PIUTANG', 'KODE AKUN BIAYA', '" & kdAkunBiaya & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        Me.Close()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim kdAkunTunai As String = MySqlHelper.EscapeString(LOOKUPAKUNTUNAI.GetColumnValue("kodeakun").ToString)
        Dim kdAkunKredit As String = MySqlHelper.EscapeString(LOOKUPAKUNKREDIT.GetColumnValue("kodeakun").ToString)
        ' The register setting is stored as two rows, one for 'KODE AKUN TUNAI' and one for 'KODE
        ' AKUN KREDIT'. The other KASIR rows (EDC, LAIN LAIN, VOUCHER) have no picker here and stay.
        Call ExecNonQuery("delete FROM  mssetupakun WHERE FORM = 'KASIR' and deskripsi in ('KODE AKUN TUNAI', 'KODE AKUN KREDIT')")
        ' The inserts come after the narrowed delete, so rerunning the save still leaves exactly
        ' one TUNAI row and one KREDIT row.
        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('KASIR', 'KODE AKUN TUNAI', '" & kdAkunTunai & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")

        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('KASIR', 'KODE AKUN KREDIT', '" & kdAkunKredit & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        Me.Close()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs)
        ' The window closes only on Yes. Any other answer leaves it open with unsaved choices
        ' intact.
        If CStr(Koneksi.MsgBox("Yakin Ingin Keluar Dari Setup Akun?", vbYesNo, "Exit")) = vbYes Then
            Me.Close()
        End If
    End Sub


    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Dim kdAkunNeraca As String = MySqlHelper.EscapeString(LookUpLabaRugiBerjalan.GetColumnValue("kodeakun").ToString)
        ' Only the NERACA description is cleared, so other rows under LABA RUGI BERJALAN survive
        ' this save.
        Call ExecNonQuery("delete FROM  mssetupakun where form = 'LABA RUGI BERJALAN' and deskripsi = 'NERACA'")
        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('LABA RUGI BERJALAN', 'NERACA', '" & kdAkunNeraca & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        Me.Close()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs)
        If CStr(Koneksi.MsgBox("Yakin Ingin Keluar Dari Setup Akun?", vbYesNo, "Exit")) = vbYes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The same confirmation is used as the other exit handlers. The window stays open unless the
    ''' answer is Yes.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs)
        If CStr(Koneksi.MsgBox("Yakin Ingin Keluar Dari Setup AKun?", vbYesNo, "Exit")) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim kdAkunDebet As String = MySqlHelper.EscapeString(LOOKUPAKUNHITUNGFISIKD.GetColumnValue("kodeakun").ToString)
        Dim kdAkunKredit As String = MySqlHelper.EscapeString(LOOKUPAKUNHITUNGFISIKK.GetColumnValue("kodeakun").ToString)
        ' The debit lookup's code is stored under deskripsi 'D' and the credit lookup's code under
        ' 'K'. Readers of these settings must match on those single letters.
        Call ExecNonQuery("delete FROM mssetupakun where form = 'HITUNG FISIK'")
        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('HITUNG FISIK', 'D', '" & kdAkunDebet & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        Call ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) " +
        "VALUES ('HITUNG FISIK', 'K', '" & kdAkunKredit & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ' The window closes right after the inserts, so any failure in ExecNonQuery is not
        ' reported by this form before it disappears.
        Me.Close()
    End Sub
End Class
End Namespace
