Namespace TALDEDOR
''' <summary>A message box whose answer the callers compare with DialogResult.</summary>
Public NotInheritable Class PopupHelper
    Public Shared Function Show(message As String, Optional caption As String = "", Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
        Return MessageBox.Show(message, caption, buttons, icon)
    End Function
End Class
End Namespace
