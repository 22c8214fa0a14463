' Loading fills the target picker with the items whose dlt is '0'. SimpleButton1 checks the target
' and asks for confirmation, then runs the same kodebarang rewrite over a fixed list of tables
' inside one transaction. On success it refreshes an open FSTOCKGUDANG and closes; on failure it
' rolls back and stays open.
Imports MySql.Data.MySqlClient

Namespace TALDEDOR
''' <summary>
''' Moves every stock transaction of the item in TextEdit1 (its document lines and its FIFO and stock
''' ledger rows) to the item chosen in LookUpEdit1, in one transaction.
''' </summary>
Public Class FMUTASITRANSAKSIBARANG

    Private Sub FMUTASITRANSAKSIBARANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Try
            ' The adapter opens and closes konek itself when the connection is closed. If the
            ' query fails, the picker is still bound, to an empty table.
            Using da As New MySqlDataAdapter("select kodebarang, namabarang from msbarang where dlt = '0' order by namabarang", konek)
                da.Fill(dt)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        LookUpEdit1.Properties.DataSource = dt
        LookUpEdit1.Properties.ValueMember = "kodebarang"
        LookUpEdit1.Properties.DisplayMember = "namabarang"
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim tujuan As String = Convert.ToString(LookUpEdit1.EditValue)
        ' An empty target, or the source item itself, is refused, because moving an item onto
        ' itself changes nothing.
        If tujuan = "" OrElse tujuan = TextEdit1.Text Then
            MsgBox("Pilih Barang Tujuan Yang Lain", vbInformation, "Perhatian")
            Exit Sub
        End If
        If MsgBox("Pindahkan semua transaksi " & TextEdit2.Text & " ke " & LookUpEdit1.Text & "?", vbYesNo + vbQuestion, "Konfirmasi") <> vbYes Then Exit Sub

        Dim tx As MySqlTransaction = Nothing
        Try
            bukaDB()
            tx = sqlConnection.BeginTransaction()
            ' Table names come only from this fixed list, so building the SQL from them adds no
            ' text typed by the user. Each statement runs inside tx.
            For Each tabelTransaksi As String In {"trpodetail", "trpidetail", "trprdetail", "trsodetail", "trsidetail", "trsrdetail",
                                                  "trhitungfisikdetail", "trfifo_layer", "trfifo_consumption", "trstock_movement"}
                Using cmd As New MySqlCommand("update " & tabelTransaksi & " set kodebarang = @tujuan where kodebarang = @asal", sqlConnection, tx)
                    cmd.Parameters.AddWithValue("@tujuan", tujuan)
                    cmd.Parameters.AddWithValue("@asal", TextEdit1.Text)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            tx.Commit()
            MsgBox("Transaksi Berhasil Dipindahkan", vbInformation, "Informasi")
        Catch ex As Exception
            ' Rollback undoes the tables already rewritten, so an item's transactions are never
            ' left split across two codes.
            If tx IsNot Nothing Then tx.Rollback()
            MsgBox(ex.Message)
            ' Finally still closes the connection, while the form stays open and no refresh takes
            ' place.
            Exit Sub
        Finally
            TutupDB()
        End Try
        AccessControlHelper.RefreshOpenFormDataRecord(GetType(FSTOCKGUDANG))
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
End Class
End Namespace
