' Runs the emergency access password page for holders of the PS Emergency Access security-admin
' role. Page_Load checks the session and the role, then on the first request fills both password
' boxes with a masked copy of the stored password and fills the hidden generator controls with the
' stored generator options. The visibility button swaps the boxes between masked and plain text;
' each time the password is revealed it reloads the real value and writes an audit record. The
' generate button builds a password from the hidden options, and the save button stores the
' Password box unless it still holds the mask. Password and ConfirmPassword are always written
' together, and their TextMode decides whether Text or the value attribute carries what the
' browser shows.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports Passwordstate

Public Class admin_emergencyaccess_default
    Inherits System.Web.UI.Page

    Protected WithEvents litHead As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents RadCodeBlock1 As Global.Telerik.Web.UI.RadCodeBlock
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadScriptManager1 As Global.Telerik.Web.UI.RadScriptManager
    Protected WithEvents RadAjaxManager1 As Global.Telerik.Web.UI.RadAjaxManager
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents UserLabel As Global.System.Web.UI.WebControls.Label
    Protected WithEvents RadCodeBlock2 As Global.Telerik.Web.UI.RadCodeBlock
    Protected WithEvents RadTabStrip1 As Global.Telerik.Web.UI.RadTabStrip
    Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Password As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents VisibilityButton As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents GeneratePasswordButton As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ConfirmPassword As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents AccountDetailsPage As Global.Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPage1 As Global.Telerik.Web.UI.RadMultiPage
    Protected WithEvents PrintButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents SaveButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents Password_RequiredFieldValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents ConfirmPassword_RequiredFieldValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents CompareValidator1 As Global.System.Web.UI.WebControls.CompareValidator
    Protected WithEvents ValidationSummary1 As Global.System.Web.UI.WebControls.ValidationSummary
    Protected WithEvents RadAjaxPanel1 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents PG_IncludeAlphaSpecial As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents PG_IncludeWordPhrases As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents MinLength As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents MaxLength As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents LowerCaseChars As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents UpperCaseChars As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents NumberChars As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents IncludeHigherAlphaRatio As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents IncludeAmbiguousChars As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents IncludeSpecialChars As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SpecialChars As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents IncludeBrackets As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents BracketChars As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents PG_NumberOfWords As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents PG_MaximumWordLength As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents PG_PrefixAppendWords As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents PG_SeparateWordsWith As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents PG_GeneratePattern As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents PG_Pattern As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents BadPasswords As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

#Region "Page Events"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The session and the role are checked on every request, postbacks included, before any
        ' data is loaded. Redirect with True ends the response, so users without the role never
        ' reach PopulateFields or an event handler.
        Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

        ' A failed role check ends the request here, so no handler below runs for such users.
        If SecurityAdmin.QueryIfSecurityAdminRole("PS Emergency Access") = False Then
            Response.Redirect("/error/nonsecurityadmin.aspx", True)
        End If

        ' Values are loaded only on the first request; on postbacks the boxes keep what the
        ' browser posted, so reloading here would wipe a generated or revealed password.
        If Page.IsPostBack = False Then
            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            ' Passing True keeps the plain password out of the first render; it is only sent once
            ' the user reveals it through VisibilityButton_Click.
            PopulateFields(True)

            ' GeneratePasswordButton_Click reads only these hidden controls, so they must be
            ' filled before the generate button is usable.
            PopulateHiddenFields()

            ' On a passive node saving and generating are switched off and the generate button is
            ' hidden. The visibility button stays active, so revealing the password, and auditing
            ' it, still works.
            If Session("PassiveNode") = True Then
                SaveButton.Enabled = False
                SaveButton.OnClientClick = vbNullString
                SaveButton.CssClass = "stLink2_Disabled"
                GeneratePasswordButton.Visible = False
                GeneratePasswordButton.OnClientClick = vbNullString
                GeneratePasswordButton.CssClass = "stLink_Disabled"

            End If
        End If
    End Sub

    ''' <summary>
    ''' The arguments follow the order of the hidden option controls. The constant 0 and the empty
    ''' string sit in the two slots with no control on this page.
    ''' </summary>
    Protected Sub GeneratePasswordButton_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles GeneratePasswordButton.Click
        Dim newPassword = RandomPassword.Generate(PG_IncludeAlphaSpecial.Checked, PG_IncludeWordPhrases.Checked, MinLength.Text, MaxLength.Text, LowerCaseChars.Checked,
                                                  UpperCaseChars.Checked, NumberChars.Checked, IncludeHigherAlphaRatio.Checked, IncludeAmbiguousChars.Checked, IncludeSpecialChars.Checked, SpecialChars.Text,
                                                  IncludeBrackets.Checked, BracketChars.Text, PG_NumberOfWords.Text, PG_MaximumWordLength.Text, PG_PrefixAppendWords.Text, PG_SeparateWordsWith.Text,
                                                  0, String.Empty, PG_GeneratePattern.Checked, PG_Pattern.Text)

        ' A TextBox in Password mode does not render its Text back to the browser, so in that mode
        ' the new value has to go into the value attribute instead.
        If Password.TextMode = TextBoxMode.SingleLine Then
            Password.Text = newPassword
            ConfirmPassword.Text = newPassword
            Password.Focus()
        Else
            Password.Attributes.Add("value", newPassword)
            ConfirmPassword.Attributes.Add("value", newPassword)
            Password.Focus()
        End If
    End Sub

    Protected Sub VisibilityButton_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles VisibilityButton.Click
        ' SingleLine means the password is shown, so this branch hides it again.
        If Password.TextMode = TextBoxMode.SingleLine Then
            Password.TextMode = TextBoxMode.Password
            ConfirmPassword.TextMode = TextBoxMode.Password
            VisibilityButton.ImageUrl = "~/images/zoomin.png"
            ' After the switch to Password mode, Text would no longer render, so the current
            ' contents are carried over through the value attribute.
            Password.Attributes.Add("value", Password.Text)
            ConfirmPassword.Attributes.Add("value", ConfirmPassword.Text)
            Password.Focus()
        Else
            ' TextMode is changed before PopulateFields runs, so that method takes its SingleLine
            ' branch and sets Text. Any typed or generated value is replaced by the stored
            ' password.
            Password.TextMode = TextBoxMode.SingleLine
            ConfirmPassword.TextMode = TextBoxMode.SingleLine
            PopulateFields(False)
            VisibilityButton.ImageUrl = "~/images/zoomout.png"
            Password.Attributes.Add("value", Password.Text)
            ConfirmPassword.Attributes.Add("value", ConfirmPassword.Text)

            ' One audit record is written for every reveal, naming the user from the session's
            ' FirstName, Surname and UserID values.
            Audit.AddAuditing("Emergency Access Event", HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") viewed the Emergency Access Password.", 0, 0)

            Password.Focus()
        End If
    End Sub

#End Region


#Region "Methods"

    ''' <summary>
    ''' Reads the stored emergency access password and writes it, masked or plain, into both boxes.
    ''' The current TextMode picks between setting Text and setting the value attribute.
    ''' </summary>
    Sub PopulateFields(ByVal Masked As Boolean)
        Dim dt As DataTable
        dt = EmergencyAccess.QueryEmergencyAccessPassword()

        ' The redirect passes False, so the response is not ended. Execution goes on to the
        ' Dispose call below and back into the caller.
        If dt.Rows.Count = 0 Then
            ' redirect to error page - record not found
            HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodBase.GetCurrentMethod().Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            ' Each row overwrites both boxes, so if more than one row comes back, the last one
            ' wins.
            For Each dr As DataRow In dt.Rows

                If Password.TextMode = TextBoxMode.SingleLine Then
                    If Masked = True Then
                        Password.Text = MaskPassword(dr("EA_Password"))
                        ConfirmPassword.Text = MaskPassword(dr("EA_Password"))
                    Else
                        Password.Text = dr("EA_Password")
                        ConfirmPassword.Text = dr("EA_Password")
                    End If
                Else
                    If Masked = True Then
                        Password.Attributes.Add("value", MaskPassword(dr("EA_Password")))
                        ConfirmPassword.Attributes.Add("value", MaskPassword(dr("EA_Password")))
                    Else
                        Password.Attributes.Add("value", dr("EA_Password"))
                        ConfirmPassword.Attributes.Add("value", dr("EA_Password"))
                    End If
                End If

            Next
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a string of asterisks at least one character long. With the session setting at 0,
    ''' the mask matches the password length: "abc" gives "***". With the setting at 8, every
    ''' password gives eight asterisks. An empty password, or a setting of 1, gives a single "*".
    ''' </summary>
    Protected Function MaskPassword(strPassword As String) As String
        Dim PasswordLength As Integer

        PasswordLength = strPassword.Length

        Dim I As Integer = 0
        Dim strXPassword As String = "*"

        ' A setting of 0 means the real length is shown; any other value fixes the mask length
        ' whatever the password is.
        If Session("PasswordMaskingLength") = 0 Then
            For I = 0 To PasswordLength - 2
                strXPassword = strXPassword & "*"
            Next I
        Else
            For I = 0 To Session("PasswordMaskingLength") - 2
                strXPassword = strXPassword & "*"
            Next I
        End If

        MaskPassword = strXPassword

    End Function

    ''' <summary>
    ''' Copies the stored generator options into the hidden controls that
    ''' GeneratePasswordButton_Click passes to RandomPassword.Generate. Zero rows redirect in the
    ''' same non-ending way as PopulateFields.
    ''' </summary>
    Sub PopulateHiddenFields()
        Dim dt As DataTable

        dt = PasswordGenerator.QueryPasswordGeneratorOptions("0")

        If dt.Rows.Count = 0 Then
            ' redirect to error page - record not found
            HttpContext.Current.Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodBase.GetCurrentMethod().Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            For Each dr As DataRow In dt.Rows
                ' These columns are assigned straight to Checked and rely on Visual Basic's
                ' implicit conversion of the column value.
                PG_IncludeAlphaSpecial.Checked = dr("PG_IncludeAlphaSpecial")
                PG_IncludeWordPhrases.Checked = dr("PG_IncludeWordPhrases")

                MinLength.Text = dr("PG_MinLength").ToString
                MaxLength.Text = dr("PG_MaxLength").ToString

                ' The column is turned into a string and then into a Boolean. "True"/"False" and
                ' numeric strings convert, but a null column gives an empty string, and that
                ' conversion throws.
                LowerCaseChars.Checked = CType(dr("PG_LowerCaseChars").ToString(), Boolean)
                UpperCaseChars.Checked = CType(dr("PG_UpperCaseChars").ToString(), Boolean)
                NumberChars.Checked = CType(dr("PG_NumericChars").ToString(), Boolean)
                IncludeHigherAlphaRatio.Checked = CType(dr("PG_HigherAlphaRatio").ToString(), Boolean)
                IncludeAmbiguousChars.Checked = CType(dr("PG_AmbiguousChars").ToString(), Boolean)

                IncludeSpecialChars.Checked = CType(dr("PG_SpecialChars").ToString(), Boolean)
                SpecialChars.Text = dr("PG_SpecialCharsText").ToString

                IncludeBrackets.Checked = CType(dr("PG_BracketChars").ToString(), Boolean)
                BracketChars.Text = dr("PG_BracketCharsText").ToString

                PG_GeneratePattern.Checked = dr("PG_GeneratePattern")
                PG_Pattern.Text = dr("PG_Pattern").ToString

                PG_NumberOfWords.Text = dr("PG_NumberOfWords").ToString
                PG_MaximumWordLength.Text = dr("PG_MaximumWordLength").ToString
                PG_PrefixAppendWords.Text = dr("PG_PrefixAppendWords").ToString
                PG_SeparateWordsWith.Text = dr("PG_SeparateWordsWith").ToString

            Next
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Compares the posted Password text with the mask of every stored row. It saves only when the
    ''' text differs from all of them, so whether the check fires depends on MaskPassword's length
    ''' rule.
    ''' </summary>
    Protected Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' Untouched masked fields post the asterisks back; those leave the stored password as it is.
        For Each dr As DataRow In EmergencyAccess.QueryEmergencyAccessPassword().Rows
            If Password.Text = MaskPassword(dr("EA_Password")) Then Exit Sub
        Next
        ' Only Password.Text is sent; ConfirmPassword is not read in this handler.
        EmergencyAccess.UpdateEmergencyAccessPassword(Password.Text)
    End Sub

#End Region


End Class
