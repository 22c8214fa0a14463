' Loads one list of accounts from msakun into every account picker on this setup form, and writes
' the chosen accounts back to mssetupakun under a form label. On load, isiakun binds the pickers
' before the other ISIAKUN routines run. Each save handler reads the picked kodeakun values,
' deletes every mssetupakun row with its form label, then inserts one row per deskripsi, stamped
' with the current time. The pickers and the stored rows are tied together only by the kodeakun
' column name and by the form and deskripsi strings, so these must match wherever the rows are
' read back.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient
Imports System.Data
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils

Namespace TALDEDOR
Partial Public Class FSETUPAKUNTRANSAKSI
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs one query and binds the resulting table to every picker, so each picker lists the same
    ''' accounts in the same order. A failure at any point stops the remaining bindings, closes the
    ''' connection and shows the exception text. Pickers bound before the failure keep their new
    ''' data source.
    ''' </summary>
    Sub isiakun()
        ' One DataTable instance is shared as the data source of all pickers rather than copied
        ' for each one.
        Dim tabelakun As New DataTable
        Try
            Call bukaDB()
            ds = New DataSet
            ' Column order matters: column 0 (kodeakun) becomes the stored value and column 1
            ' (namaakun) becomes the shown text in every With block below. The WHERE clause drops
            ' any code whose last two characters equal the quoted literal, and ORDER BY sets the
            ' popup order.
            tabel = "select kodeakun, namaakun from msakun where right(kodeakun,2) <> '  'order by kodeakun"
            ' The adapter runs on the connection that bukaDB opened and is disposed once Fill
            ' completes.
            Using da As New MySqlDataAdapter(tabel, sqlConnection)
                da.Fill(tabelakun)
            End Using

            ' Each block first clears DataSource and then assigns the table. It then maps the
            ' value and display members by column position and sizes the popup to fit its
            ' contents.
            With LookUpEdit1
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                ' GetColumnValue("kodeakun") in the save handlers relies on this column name. If
                ' the query aliases or renames kodeakun, those calls return Nothing and the saves
                ' fail.
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                ' Typing in the editor searches on column 1, so users find an account by its name,
                ' not by its code.
                .Properties.AutoSearchColumnIndex = 1
                ' BestFit is called after the data source is set so that column widths are
                ' measured against the loaded rows.
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            With LookUpEdit2
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            With LookUpEdit3
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            With LookUpEdit4
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            ' Closes the shared reader if an earlier caller left it open, so the later work on the
            ' shared connection does not meet a reader that is still open.
            If Not sqlReader Is Nothing AndAlso Not sqlReader.IsClosed Then
                sqlReader.Close()
            End If

            With LookUpEdit5
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            With LookUpEdit6
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            ' The pickers from here to TXTKDAKUNPPNPJ provide the four values that Button6_Click
            ' saves under PENJUALAN.
            With TXTKDAKUNBIAYAPJ
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With TXTKDAKUNBYRPJ
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With TXTKDAKUNPOTONGANPJ
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With TXTKDAKUNPPNPJ
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With TXTKDAKUNPOTONGANPB
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            ' These three pickers are bound like the others, but no save handler here reads them.
            With TXTKDAKUNBIAYARPJ
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With TXTKDAKUNPPNRPJ
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With TXTKDAKUNRETURRPJ
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            ' The pickers from here down are bound the same way. Their selections are not read by
            ' any handler in this file.
            With TXTKODEAKUNPOTPELUNASANHUTANG
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With TXTKODEAKUNBIAYAPELUNASANHUTANG
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            With TXTKODEAKUNPOTONGANPIUTANG
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With TXTKODEAKUNBIAYAPIUTANG
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            With LOOKUPAKUNKREDIT
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With LOOKUPAKUNTUNAI
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With

            With LookUpLabaRugiBerjalan
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With LOOKUPAKUNHITUNGFISIKD
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            With LOOKUPAKUNHITUNGFISIKK
                .Properties.DataSource = Nothing
                .Properties.DataSource = tabelakun
                .Properties.ValueMember = tabelakun.Columns(0).ColumnName
                .Properties.DisplayMember = tabelakun.Columns(1).ColumnName
                .Properties.AutoSearchColumnIndex = 1
                .Properties.BestFitMode = BestFitMode.BestFitResizePopup
                .Properties.BestFit()
            End With
            ' Closes the connection only after every picker is bound. The catch block below closes
            ' it on the failure path.
            Call TutupDB()

        Catch ex As Exception
            Call TutupDB()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' isiakun must run first so that every picker already has its data source when the later
    ''' ISIAKUN routines run.
    ''' </summary>
    Private Sub FSETUPAKUNTRANSAKSI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call isiakun()
        Call ISIAKUNPEMBELIAN()
        Call ISIAKUNRETURPEMBELIAN()
        Call ISIAKUNPENJUALAN()
        Call ISIAKUNRETURPENJUALAN()
        Call ISIAKUNKASIR()
        Call ISIAKUNLABARUGI()
        Call ISIAKUNHITUNGFISIK()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)
        ' Closes the form only when the user answers Yes. This handler has no Handles clause, so
        ' it runs only if it is wired up elsewhere.
        If CStr(MsgBox("Yakin Ingin Keluar Dari Setup Akun?", MsgBoxStyle.YesNo, "Exit")) = vbYes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves the purchase account setup as four rows under form 'PEMBELIAN'. Picker mapping:
    ''' LookUpEdit1 to BAYAR, LookUpEdit2 to PPN, TXTKDAKUNPOTONGANPB to POTONGAN, LookUpEdit3 to
    ''' BIAYA. Unlike the other two save handlers, this one leaves the form open after saving.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Each picker must have a selection. With none, GetColumnValue gives Nothing and ToString
        ' throws before the delete below runs.
        Dim kdAkunBayar As String = MySqlHelper.EscapeString(LookUpEdit1.GetColumnValue("kodeakun").ToString)
        ' EscapeString escapes quotes and backslashes so that a code can sit inside the
        ' single-quoted SQL literals below without ending them early.
        Dim kdAkunPpn As String = MySqlHelper.EscapeString(LookUpEdit2.GetColumnValue("kodeakun").ToString)
        Dim kdAkunPotongan As String = MySqlHelper.EscapeString(TXTKDAKUNPOTONGANPB.GetColumnValue("kodeakun").ToString)
        Dim kdAkunBiaya As String = MySqlHelper.EscapeString(LookUpEdit3.GetColumnValue("kodeakun").ToString)
        ' Delete-then-insert replaces the whole PEMBELIAN set, so after a successful save exactly
        ' these four deskripsi rows exist for that form, with no duplicates from earlier saves.
        ExecNonQuery("delete FROM  mssetupakun WHERE FORM = 'PEMBELIAN'")

        ' Format(Now, ...) is evaluated separately for each insert, so rows saved across a second
        ' boundary can carry tanggaledit values one second apart. The 24-hour yyyy-MM-dd HH:mm:ss
        ' text is a form MySQL accepts as a DATETIME literal.
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('PEMBELIAN', 'KODE AKUN BAYAR', '" & kdAkunBayar & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('PEMBELIAN', 'KODE AKUN PPN', '" & kdAkunPpn & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('PEMBELIAN', 'KODE AKUN POTONGAN', '" & kdAkunPotongan & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('PEMBELIAN', 'KODE AKUN BIAYA', '" & kdAkunBiaya & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")

    End Sub

    ''' <summary>
    ''' Same confirm-and-close behaviour as Button2_Click, and it is also not bound with a Handles
    ''' clause.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)
        If CStr(MsgBox("Yakin Ingin Keluar Dari Setup Akun?", MsgBoxStyle.YesNo, "Exit")) = vbYes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves the purchase-return setup as three rows under 'RETUR PEMBELIAN'. There is no POTONGAN
    ''' row. Mapping: LookUpEdit6 to BAYAR, LookUpEdit5 to PPN, LookUpEdit4 to BIAYA.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' As in Button1_Click, all three values are read before the delete. An empty picker throws
        ' here, so the existing rows are kept.
        Dim kdAkunBayar As String = MySqlHelper.EscapeString(LookUpEdit6.GetColumnValue("kodeakun").ToString)
        Dim kdAkunPpn As String = MySqlHelper.EscapeString(LookUpEdit5.GetColumnValue("kodeakun").ToString)
        Dim kdAkunBiaya As String = MySqlHelper.EscapeString(LookUpEdit4.GetColumnValue("kodeakun").ToString)
        ' Only rows whose form is exactly 'RETUR PEMBELIAN' are removed, so the PEMBELIAN and
        ' PENJUALAN rows in the same table are left as they are.
        ExecNonQuery("delete FROM  mssetupakun WHERE FORM = 'RETUR PEMBELIAN'")

        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('RETUR PEMBELIAN', 'KODE AKUN BAYAR', '" & kdAkunBayar & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('RETUR PEMBELIAN', 'KODE AKUN PPN', '" & kdAkunPpn & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('RETUR PEMBELIAN', 'KODE AKUN BIAYA', '" & kdAkunBiaya & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ' Closes the form once the inserts have been issued, so this tab's other pickers are not
        ' saved in the same visit.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Confirm-and-close handler with no Handles clause, like Button2_Click.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs)
        If CStr(MsgBox("Yakin Ingin Keluar Dari Setup Akun?", MsgBoxStyle.YesNo, "Exit")) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs)
        If CStr(MsgBox("Yakin Ingin Keluar Dari Setup Akun?", MsgBoxStyle.YesNo, "Exit")) = vbYes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves the sales setup as four rows under 'PENJUALAN'. Mapping: TXTKDAKUNBYRPJ to BAYAR,
    ''' TXTKDAKUNPPNPJ to PPN, TXTKDAKUNPOTONGANPJ to POTONGAN, TXTKDAKUNBIAYAPJ to BIAYA.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Dim kdAkunBayar As String = MySqlHelper.EscapeString(TXTKDAKUNBYRPJ.GetColumnValue("kodeakun").ToString)
        Dim kdAkunPpn As String = MySqlHelper.EscapeString(TXTKDAKUNPPNPJ.GetColumnValue("kodeakun").ToString)
        Dim kdAkunPotongan As String = MySqlHelper.EscapeString(TXTKDAKUNPOTONGANPJ.GetColumnValue("kodeakun").ToString)
        Dim kdAkunBiaya As String = MySqlHelper.EscapeString(TXTKDAKUNBIAYAPJ.GetColumnValue("kodeakun").ToString)
        ' The labels must match character for character. For example, 'PENJUALAN' and 'RETUR
        ' PEMBELIAN' each select their own group of rows, and a typo here would leave the old rows
        ' in place next to the new ones.
        ExecNonQuery("delete FROM  mssetupakun WHERE FORM = 'PENJUALAN'")

        ' The deskripsi strings are the keys that tell the four rows of one form apart. They are
        ' the same four labels used under PEMBELIAN.
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('PENJUALAN', 'KODE AKUN BAYAR', '" & kdAkunBayar & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('PENJUALAN', 'KODE AKUN PPN', '" & kdAkunPpn & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('PENJUALAN', 'KODE AKUN POTONGAN', '" & kdAkunPotongan & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")
        ExecNonQuery("INSERT INTO mssetupakun(form, deskripsi, kodeakun, tanggaledit) VALUES ('PENJUALAN', 'KODE AKUN BIAYA', '" & kdAkunBiaya & "', '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "')")

        ' Closes the form after saving, as Button4_Click does.
        Me.Close()

    End Sub


End Class
End Namespace
