Namespace Passwordstate

    Public Class EmergencyAccess

        ''' <summary>
        ''' Every row of emergencyaccess, in one column; the table is empty when no row exists.
        ''' </summary>
        Public Shared Function QueryEmergencyAccessPassword() As DataTable
            Return Database.Query("SELECT EA_Password FROM emergencyaccess")
        End Function

        ''' <summary>
        ''' With no WHERE clause, every row of the table takes the new password.
        ''' </summary>
        Public Shared Sub UpdateEmergencyAccessPassword(ByVal password As String)
            Database.Execute("UPDATE emergencyaccess SET EA_Password = @p0", password)
        End Sub

    End Class

End Namespace
