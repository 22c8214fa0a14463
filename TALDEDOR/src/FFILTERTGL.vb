Namespace TALDEDOR
''' <summary>
''' The date of FSTOCKGUDANG's TANGGAL menu: TAMPILKAN reloads the stock screen as of DateTimePicker2
''' (FSTOCKGUDANG reads the date from this form's default instance while it loads).
''' </summary>
Public Class FFILTERTGL
    Public Property TargetStockGudangForm As FSTOCKGUDANG

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        If TargetStockGudangForm IsNot Nothing Then TargetStockGudangForm.data_recordtgl()
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
End Class
End Namespace
