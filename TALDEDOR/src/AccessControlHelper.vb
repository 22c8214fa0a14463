Namespace TALDEDOR
Public NotInheritable Class AccessControlHelper
    ''' <summary>Reloads (data_record) the open instance of the given list form after an editor saved; does nothing when it is not open.</summary>
    Public Shared Sub RefreshOpenFormDataRecord(formType As Type)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType() Is formType AndAlso Not f.IsDisposed Then
                CObj(f).data_record()
            End If
        Next
    End Sub
End Class
End Namespace
