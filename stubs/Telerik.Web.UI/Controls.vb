' Stand-in for the commercial Telerik.Web.UI control suite, which no registry here serves. It holds
' only the types and members that the emergency access page calls. Each control renders plain markup
' of its own; full postbacks stand in for the AJAX partial updates, so the AJAX settings are kept
' but not acted on.
Namespace Telerik.Web.UI

    ''' <summary>Calls the page's pageLoad function once the browser has loaded the page.</summary>
    Public Class RadScriptManager
        Inherits Control

        Public Property AsyncPostBackTimeout As Integer

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<script type=""text/javascript"">window.addEventListener('load', function () { if (typeof pageLoad == 'function') pageLoad(); });</script>")
        End Sub
    End Class

    Public Class RadAjaxManager
        Inherits WebControl

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection

        Protected Overrides Sub Render(writer As HtmlTextWriter)
        End Sub
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collection(Of AjaxSetting)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collection(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
        Public Property UpdatePanelRenderMode As UpdatePanelRenderMode
    End Class

    ''' <summary>Renders its children in a div.</summary>
    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    ''' <summary>Renders its content as it stands.</summary>
    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Enum TabStripOrientation
        HorizontalTop
    End Enum

    ''' <summary>Renders its tabs' text in a list, the selected tab marked with the class rtsSelected.</summary>
    Public Class RadTabStrip
        Inherits WebControl

        Public Property Orientation As TabStripOrientation
        Public Property SelectedIndex As Integer
        Public Property MultiPageID As String
        Public Property Skin As String
        Public Property CausesValidation As Boolean
        Public ReadOnly Property Tabs As New RadTabCollection

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            writer.Write("<ul>")
            For i = 0 To Tabs.Count - 1
                writer.Write(If(i = SelectedIndex, "<li class=""rtsSelected"">", "<li>"))
                writer.WriteEncodedText(Tabs(i).Text)
                writer.Write("</li>")
            Next
            writer.Write("</ul>")
        End Sub
    End Class

    Public Class RadTabCollection
        Inherits Collection(Of RadTab)
    End Class

    Public Class RadTab
        Inherits Control

        Public Property Text As String
    End Class

    ''' <summary>Renders only its selected page view.</summary>
    Public Class RadMultiPage
        Inherits WebControl

        Public Property SelectedIndex As Integer

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            Controls.OfType(Of RadPageView)().ElementAtOrDefault(SelectedIndex)?.RenderControl(writer)
        End Sub
    End Class

    ''' <summary>Renders its children in a div.</summary>
    Public Class RadPageView
        Inherits Panel
    End Class

End Namespace
