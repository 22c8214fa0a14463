Namespace TALDEDOR
''' <summary>The "please wait" form of long jobs (Form1.WithWait, FHITUNGFISIKEDIT, FSTOCKGUDANG repairs).</summary>
Public Class WaitForm1
    Public Overrides Sub SetCaption(caption As String)
        MyBase.SetCaption(caption)
        Me.ProgressPanel1.Caption = caption
    End Sub

    Public Overrides Sub SetDescription(description As String)
        MyBase.SetDescription(description)
        Me.ProgressPanel1.Description = description
    End Sub
End Class
End Namespace
