Namespace Passwordstate

    Public Class PasswordGenerator

        ''' <summary>The stored options row of the password generator with this id.</summary>
        Public Shared Function QueryPasswordGeneratorOptions(ByVal id As String) As DataTable
            Return Database.Query("SELECT * FROM passwordgenerators WHERE PasswordGeneratorID = @p0", CInt(id))
        End Function

    End Class

End Namespace
