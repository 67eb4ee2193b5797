Namespace Passwordstate

    Public Class Common

        ''' <summary>
        ''' Starts the session for the user whom the web server signed in, when the session holds no
        ''' user yet. A user name that is not in the users table leaves the session empty.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(ByVal path As String)
            Dim session = HttpContext.Current.Session
            If session("UserID") IsNot Nothing Then Exit Sub

            For Each dr As DataRow In Database.Query("SELECT u.UserID, u.FirstName, u.Surname, s.PasswordMaskingLength FROM users u CROSS JOIN systemsettings s WHERE u.UserName = @p0",
                                                      HttpContext.Current.Request.ServerVariables("REMOTE_USER")).Rows
                session("UserID") = dr("UserID")
                session("FirstName") = dr("FirstName")
                session("Surname") = dr("Surname")
                session("PasswordMaskingLength") = dr("PasswordMaskingLength")
                session("PassiveNode") = CBool(System.Configuration.ConfigurationManager.AppSettings("PassiveNode"))
            Next
        End Sub

        ''' <summary>A style element with the CSS kept in the system settings, or "" when there is none.</summary>
        Public Shared Function ReturnCSSStyling() As String
            For Each dr As DataRow In Database.Query("SELECT CSSStyling FROM systemsettings WHERE CSSStyling <> ''").Rows
                Return "<style type=""text/css"">" & dr("CSSStyling") & "</style>"
            Next
            Return ""
        End Function

    End Class

End Namespace
