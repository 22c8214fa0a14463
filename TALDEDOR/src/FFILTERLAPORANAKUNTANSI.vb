' Shows journal lines from vwakunjurnalbfexport for the chosen period, either line by line or
' summed per account. The navigation links pick the report through laporan, and the account
' checkbox enables the lookup and adds an account filter. Button1 runs the query for the current
' choice.
Namespace TALDEDOR
''' <summary>The journal lines of every document of the period (one account: its ledger), or their sums per account.</summary>
Public Class FFILTERLAPORANAKUNTANSI
    ''' <summary>
    ''' This string must match the text compared in Button1_Click exactly. Any other value falls
    ''' through to the line-by-line journal.
    ''' </summary>
    Public laporan As String = "LAPORAN JURNAL"

    Private Sub FFILTERLAPORANAKUNTANSI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiLookup(LOOKUPAKUN, "select kodeakun, concat(kodeakun, ' - ', namaakun) as namaakun from msakun where dlt = '0' order by kodeakun")
        IsiPeriode(DRTANGGAL, SAMPAITANGGAL)
    End Sub

    Private Sub NavBarItem1_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        laporan = "LAPORAN JURNAL"
    End Sub

    Private Sub NavBarItem2_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        laporan = "LAPORAN REKAP PER AKUN"
    End Sub

    Private Sub CHAKUN_CheckedChanged(sender As Object, e As EventArgs) Handles CHAKUN.CheckedChanged
        LOOKUPAKUN.Enabled = CHAKUN.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The clause is added only when CHAKUN is checked. @kodeakun is always passed; with the
        ' box checked but no account chosen it is "", which matches no account code.
        Dim filter As String = If(CHAKUN.Checked, " and kodeakun = @kodeakun", "")
        If laporan = "LAPORAN REKAP PER AKUN" Then
            ' The grouping is by kodeakun only, so max(namaakun) supplies one name per group.
            ' saldo is debet minus kredit, for example 500,000 - 200,000 = 300,000. date(tanggal)
            ' compares only the day.
            TampilLaporan(GridControl1, GridView1, laporan, DRTANGGAL.Value, SAMPAITANGGAL.Value,
                          "select kodeakun, max(namaakun) as namaakun, sum(SALDOD) as debet, sum(SALDOK) as kredit, sum(SALDOD) - sum(SALDOK) as saldo from vwakunjurnalbfexport where date(tanggal) between @dari and @sampai" & filter &
                          " group by kodeakun order by kodeakun", {"debet", "kredit", "saldo"}, "@kodeakun", If(LOOKUPAKUN.EditValue, ""))
        Else
            ' Sorting by debet descending within each document puts its debit lines before its
            ' credit lines.
            TampilLaporan(GridControl1, GridView1, laporan, DRTANGGAL.Value, SAMPAITANGGAL.Value,
                          "select tanggal, kodeph, sumber, objek, kodeakun, namaakun, SALDOD as debet, SALDOK as kredit from vwakunjurnalbfexport where date(tanggal) between @dari and @sampai" & filter &
                          " order by tanggal, kodeph, debet desc", {"debet", "kredit"}, "@kodeakun", If(LOOKUPAKUN.EditValue, ""))
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
End Namespace
