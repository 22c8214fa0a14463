Namespace TALDEDOR
''' <summary>The login's password checks (bcrypt, BCrypt.Net-Next).</summary>
Module PasswordHelper
    ''' <summary>A bcrypt stored value is verified; any other value is an old plaintext password compared as is, so the login can migrate it.</summary>
    Public Function VerifyPassword(plain As String, stored As String) As Boolean
        If String.IsNullOrEmpty(stored) Then Return False
        If Not IsBcryptHash(stored) Then Return String.Equals(plain, stored, StringComparison.Ordinal)
        Try
            Return Global.BCrypt.Net.BCrypt.Verify(plain, stored)
        Catch
            Return False
        End Try
    End Function

    Public Function IsBcryptHash(value As String) As Boolean
        Return value IsNot Nothing AndAlso
            Text.RegularExpressions.Regex.IsMatch(value, "^\$2[abxy]\$\d{2}\$[./A-Za-z0-9]{53}$")
    End Function

    ''' <summary>Returns "" when hashing fails.</summary>
    Public Function HashPasswordBcrypt(plain As String, workFactor As Integer) As String
        Try
            Return Global.BCrypt.Net.BCrypt.HashPassword(plain, workFactor)
        Catch
            Return ""
        End Try
    End Function
End Module
End Namespace
