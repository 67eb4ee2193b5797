Namespace Passwordstate

    Public Class Audit

        ''' <summary>Adds a row to the auditing table, with the time and the session's user.</summary>
        Public Shared Sub AddAuditing(ByVal activity As String, ByVal description As String, ByVal passwordListID As Integer, ByVal passwordID As Integer)
            Database.Execute("INSERT INTO auditing (AuditDate, UserID, Activity, Description, PasswordListID, PasswordID) VALUES (now(), @p0, @p1, @p2, @p3, @p4)",
                             HttpContext.Current.Session("UserID"), activity, description, passwordListID, passwordID)
        End Sub

    End Class

End Namespace
