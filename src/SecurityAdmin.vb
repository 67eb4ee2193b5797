Namespace Passwordstate

    Public Class SecurityAdmin

        ''' <summary>True when the session's user holds the given security administrator role.</summary>
        Public Shared Function QueryIfSecurityAdminRole(ByVal role As String) As Boolean
            Return Database.Query("SELECT 1 FROM securityadminroles WHERE UserID = @p0 AND Role = @p1", HttpContext.Current.Session("UserID"), role).Rows.Count > 0
        End Function

    End Class

End Namespace
