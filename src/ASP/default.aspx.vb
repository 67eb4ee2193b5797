Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Page class built from the emergency access markup. It derives from the code-behind class,
    ''' which owns the event handlers and the control fields assigned below.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_emergencyaccess_default_aspx
        Inherits Global.admin_emergencyaccess_default
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These shared fields are filled by the first instance and then reused by every request to
        ''' this page in the same application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' The three tracing helpers are looked up once, when the type loads. If the tracing
        ''' assembly is absent, each field stays Nothing and every tracing call below does nothing,
        ''' so rendering never depends on it.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <DebuggerNonUserCode()>
        Public Sub New()
            ' AppRelativeVirtualPath is instance state, so it is set on every construction,
            ' outside the first-instance check. Its value matches the first entry in the
            ' dependency list below. Moving or renaming the markup file means changing both
            ' strings together, along with the tracing paths passed in the script block's render
            ' method.
            Me.AppRelativeVirtualPath = "~/admin/emergencyaccess/default.aspx"
            ' The string resource and the dependency list are read only on the first construction.
            ' Later instances reuse the shared copies.
            If Not __initialized Then
                ' ReadStringResource returns the text resource tied to this page type. Keeping it
                ' in a shared field means each later instance hands the same reference to
                ' SetStringResourcePointer in FrameworkInitialize, and the script block's render
                ' method then reads from it by offset.
                __stringResource = Me.ReadStringResource()
                ' An upper bound of 1 gives two slots, index 0 and 1: the markup file and its
                ' code-behind file. Adding a third dependency means raising the bound to 2.
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/emergencyaccess/default.aspx"
                dependencies(1) = "~/admin/emergencyaccess/default.aspx.vb"
                ' A change to either listed file invalidates this compiled page.
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                ' The flag is raised only after both shared fields are filled. An instance that
                ' finds it True therefore also finds __stringResource and __fileDependencies set.
                ' Moving this line above either assignment would break that order.
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30000000 lets a request run for about 347
            ' days (30000000 / 86400 ≈ 347.2). It is set on each instance, after the shared setup.
            ' It is separate from the one-hour AsyncPostBackTimeout given to the AJAX managers
            ' further down.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' With auto events off, handlers such as Page_Load are not bound by name. The code-behind
        ''' must wire each handler explicitly or it never runs.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Each __BuildControl method creates one control, records trace data for it and returns
        ''' it, and the parent's builder adds it to a collection. This one yields the leading blank
        ''' lines, the doctype and the opening html tag as fixed text that renders exactly as
        ''' written.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' Every builder ends with a call like this one, passing the new control first in the
            ' array. When the tracing helper is absent the array is still built and then
            ' discarded, so the call allocates but changes nothing in the output.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 233, 68, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs three times while the shared fields initialize, once per helper name, and repeats
        ''' the full type lookup each time. A Nothing result disables only the matching tracing
        ''' call. The other two stay active if their lookups succeed.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            ' The first False returns Nothing instead of throwing when the type or assembly cannot
            ' be found. The second False keeps the name lookup case-sensitive.
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing when the helper type lacks that member. The callers
                ' treat that the same as a missing assembly.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Every trace call is guarded, so the page renders the same way whether or not tracing is
        ''' available.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' Invoke with Nothing as the target calls the helper as a shared method. An
                ' exception thrown inside the helper comes back wrapped in
                ' TargetInvocationException and is not caught here, so it propagates to whichever
                ' builder made the call.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Called in matched pairs with __PageInspector_EndRenderTracing, one pair around each
        ''' write in __RenderRadCodeBlock1. Each of the two helper fields is checked on its own.
        ''' </summary>
        Private Sub __PageInspector_BeginRenderTracing(parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Builds the first child of the head. HtmlLink is a server control, so its Href is
        ''' resolved when it renders, while rel and type stay fixed strings.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim ctrl As New HtmlLink()
            ' The "~" is resolved against the application root when the head renders.
            ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            ' rel and type are set through IAttributeAccessor as raw attributes, and HtmlLink
            ' writes them out unchanged next to the resolved Href. Without rel="stylesheet" the
            ' browser would not apply the linked file as a stylesheet.
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 337, 81, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            ' Literal text is not rewritten, so these root-relative script paths resolve against
            ' the site root, not the application root, unlike the stylesheet link above.
            Dim ctrl As New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8000.min.js""></script>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 418, 171, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Created without text. The server head uses this title child for Page.Title, so a title
        ''' set in the code-behind renders here. If none is set, the element renders empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 589, 15, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' The Literal lets the code-behind place markup in the head between the title and the
        ''' script block. In its default mode the assigned Text is written without HTML encoding, so
        ''' any string put here lands in the head as markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As Literal
            Dim ctrl As New Literal()
            ' The field is assigned before the control is configured, so the code-behind works
            ' with the same instance that goes into the tree.
            litHead = ctrl
            ctrl.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 606, 43, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim ctrl As New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock1 = ctrl
            ctrl.ID = "RadCodeBlock1"
            ' The block renders through this delegate rather than through child controls.
            ' RadCodeBlock lets inline code sit in a region whose control collection AJAX updates
            ' may change.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlock1))
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 655, 916, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' The code block calls this in place of rendering any children, each time the head
        ''' renders. It writes a script that defines pageLoad, which the client AJAX library calls
        ''' after the first load and after each asynchronous postback. Inside a timer the script
        ''' looks up the password box by its client id, and the rest of the script body comes from
        ''' the string resource.
        ''' </summary>
        Private Sub __RenderRadCodeBlock1(__w As HtmlTextWriter, parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/emergencyaccess/default.aspx", 711, 173, True})
            ' The script is written in three pieces: the opening text, the password box's client
            ' ID, then the rest from the string resource.
            __w.Write(vbCrLf & "<script type=""text/javascript"" language=""javascript"">" & vbCrLf & " function pageLoad() {" & vbCrLf & "           " & vbCrLf & "        setTimeout(function () {" & vbCrLf & "                    document.getElementById('")
            ' The text written before this call stops inside the quoted argument of
            ' getElementById, so the client id written next becomes that argument. The three
            ' writes form valid script only when taken together and in this order.
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/emergencyaccess/default.aspx", 884, 22, False})
            ' The rendered id of the box can differ from its server ID "Password", so the script
            ' must be given ClientID.
            __w.Write(Password.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/emergencyaccess/default.aspx", 906, 642, True})
            ' Reads 642 characters from offset 0 of the shared string resource. The resource
            ' pointer is set in FrameworkInitialize, so this works only after that call.
            Me.WriteUTF8ResourceString(__w, 0, 642, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        ''' <summary>
        ''' Head1 becomes Page.Header when it initializes, and that is how Page.Title and the other
        ''' header APIs reach it. Each of its children is built by its own method and added below.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim parser As IParserAccessor = ctrl
            ' Children render in the order they are added: stylesheet, script tags, title, the
            ' litHead placeholder, then the script block.
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControllitHead())
            parser.AddParsedSubObject(__BuildControlRadCodeBlock1())
            ' The head's trace data is recorded only after all its children are built and added,
            ' so each child's record comes before its parent's. The same order holds for every
            ' container builder in this class.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 301, 1279, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            ' Opens the body as plain text, not as a server control. The server form built in
            ' __BuildControlform1 is therefore the first server element inside the body.
            Dim ctrl As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1580, 14, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1626, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            ' The script manager is placed ahead of the AJAX manager and the AJAX panels, which
            ' depend on it.
            Dim ctrl As New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = ctrl
            ctrl.ID = "RadScriptManager1"
            ' 3600 seconds lets an asynchronous postback run for up to one hour before the client
            ' gives up.
            ctrl.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1632, 119, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "      ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1751, 8, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the single updated-control entry for the visibility setting. ControlID holds a
        ''' server ID that the AJAX manager looks up at run time, so renaming RadAjaxPanel1 means
        ''' changing this string, and the same string in __BuildControl__control15.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "RadAjaxPanel1"
            ' Inline mode wraps the updated region in a span instead of a div.
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        ''' <summary>
        ''' Fills the collection that belongs to the setting in place, instead of returning a new
        ''' one. __BuildControl__control14, __BuildControl__control17 and __BuildControl__control9
        ''' use the same pattern.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control12()
            __ctrl.Add(updated)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            ' A click on the visibility toggle refreshes RadAjaxPanel1 through AJAX, so the form
            ' area re-renders without a full page load.
            setting.AjaxControlID = "VisibilityButton"
            __BuildControl__control11(setting.UpdatedControls)
            Return setting
        End Function

        ''' <summary>
        ''' Same content as __BuildControl__control12, but it creates a separate instance. Each
        ''' AjaxSetting therefore owns its own updated-control object.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "RadAjaxPanel1"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control15()
            __ctrl.Add(updated)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            ' Generating a password re-renders the same panel, which holds both password boxes.
            setting.AjaxControlID = "GeneratePasswordButton"
            __BuildControl__control14(setting.UpdatedControls)
            Return setting
        End Function

        ''' <summary>
        ''' Inline render mode here too, so the wrapper around SaveButton is a span. The span stays
        ''' inline beside PrintButton in the right-aligned div built by __BuildControl__control38.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "SaveButton"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updated As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control18()
            __ctrl.Add(updated)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            ' Save names only itself as the updated control, so a save refreshes the button and
            ' not the password boxes.
            setting.AjaxControlID = "SaveButton"
            __BuildControl__control17(setting.UpdatedControls)
            Return setting
        End Function

        ''' <summary>
        ''' Adds three settings to the manager's collection in place, one per trigger:
        ''' VisibilityButton, GeneratePasswordButton and SaveButton. Each builder returns a fresh
        ''' AjaxSetting that already holds its updated controls.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(__ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            Dim visibilitySetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control10()
            __ctrl.Add(visibilitySetting)
            Dim generateSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control13()
            __ctrl.Add(generateSetting)
            Dim saveSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control16()
            __ctrl.Add(saveSetting)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim ctrl As New Telerik.Web.UI.RadAjaxManager()
            RadAjaxManager1 = ctrl
            ' The skin is applied before the properties below, so each explicit value overrides
            ' what the stylesheet theme's skin sets. The same order holds for every control on
            ' this page.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxManager1"
            ' This value goes into the attribute collection as the string "3600", not through a
            ' typed property as on RadScriptManager1.
            CType(ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            ' The settings name VisibilityButton, GeneratePasswordButton, SaveButton and
            ' RadAjaxPanel1 by ID. Those controls are created later in the tree than this manager,
            ' so the IDs can only be resolved once the whole tree exists, not while it is being
            ' built.
            __BuildControl__control9(ctrl.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1759, 1012, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            ' Opens outerPageContainer. Its closing tag is the first thing written by
            ' __BuildControl__control48, after MainPanel, so the two texts have to be edited
            ' together.
            Dim ctrl As New LiteralControl(vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2771, 72, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            ' Opens innerPageContainer, paddingContainer and the title div, all inside MainPanel.
            ' __BuildControl__control21 closes the title div after the icon, and
            ' __BuildControl__control47 closes the other two at the end of MainPanel.
            Dim ctrl As New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "        <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "         <div class=""title"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2943, 185, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As Image
            ' The icon sits inside the title div, ahead of the Emergency Access text. Baseline
            ' alignment lines its bottom edge up with the baseline of that text.
            Dim ctrl As New Image()
            Image2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image2"
            ctrl.ImageUrl = "~/images/black-emergency-access-16.png"
            ctrl.ImageAlign = ImageAlign.Baseline
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3128, 112, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            ' Closes the title div opened in __BuildControl__control20 and writes the 190-pixel
            ' rule under the title, before RadAjaxPanel1 begins.
            Dim ctrl As New LiteralControl("&nbsp;Emergency Access</div> " & vbCrLf & "    <div class=""line"" style=""width: 190px;""></div>  " & vbCrLf & "    " & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3240, 95, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            ' Opens a one-column table. The first row holds the explanatory text, and the cell in
            ' the second row is left open. __BuildControl__control38 closes that cell, its row and
            ' the table after the tab strip and multipage. Because this text sits inside
            ' RadAjaxPanel1, it is sent again with every AJAX refresh of that panel.
            Dim ctrl As New LiteralControl(vbCrLf & "        <table>" & vbCrLf &
                "             <tr>" & vbCrLf &
                "                <td>The 'Emergency Access' account is only used to gain Administrative Access to Passwordstate in the event all other user accounts are unable to log in." & vbCrLf &
                "                <br /><br />" & vbCrLf &
                "                The intention is for you to click on the 'Print Emergency Access Details' button, print and securely store the page which is presented to you." & vbCrLf &
                vbCrLf &
                "                <br /><br />" & vbCrLf &
                "                <strong>Please Note:</strong> The following events will generate an audit event as well as sending all Security Administrators an email:" & vbCrLf &
                "                <br /><br />" & vbCrLf &
                "                1. Simply browsing to the Emergency Access Login page" & vbCrLf &
                "                <br />" & vbCrLf &
                "                2. Successful or failed login attempts " & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td>" & vbCrLf &
                vbCrLf &
                "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3391, 867, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            ' The h3 opened here is closed by __BuildControl__control24, with UserLabel between
            ' them. The three pieces must stay in this order inside RadCodeBlock2 for the heading
            ' markup to be well formed.
            Dim ctrl As New LiteralControl(vbCrLf & "                    <h3 class=""passwordList"" style=""padding-bottom: 5px;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4314, 76, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlUserLabel() As Label
            Dim ctrl As New Label()
            UserLabel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "UserLabel"
            ' Left empty here. Any text shown comes from the code-behind.
            ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4390, 61, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As LiteralControl
            Dim ctrl As New LiteralControl("</h3>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4451, 23, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Unlike RadCodeBlock1, this block has no render delegate and renders its three child
        ''' controls in the usual way. The heading text therefore comes from UserLabel at render
        ''' time.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock2() As Telerik.Web.UI.RadCodeBlock
            Dim ctrl As New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock2 = ctrl
            ctrl.ID = "RadCodeBlock2"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control23())
            parser.AddParsedSubObject(__BuildControlUserLabel())
            parser.AddParsedSubObject(__BuildControl__control24())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4258, 239, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4497, 20, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As Telerik.Web.UI.RadTab
            ' The only tab in the strip. As the first entry in Tabs it pairs with the first page
            ' view in RadMultiPage1, which is AccountDetailsPage.
            Dim tab As New Telerik.Web.UI.RadTab()
            tab.ApplyStyleSheetSkin(Me)
            tab.Text = "Emergency Access Details"
            Me.__PageInspector_SetTraceData(New Object() {tab, Nothing, 4749, 65, False})
            Return tab
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(__ctrl As Telerik.Web.UI.RadTabCollection)
            Dim tab As Telerik.Web.UI.RadTab = __BuildControl__control27()
            __ctrl.Add(tab)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStrip1() As Telerik.Web.UI.RadTabStrip
            Dim ctrl As New Telerik.Web.UI.RadTabStrip()
            RadTabStrip1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadTabStrip1"
            ctrl.Orientation = Telerik.Web.UI.TabStripOrientation.HorizontalTop
            ' The strip is 697 pixels wide and RadMultiPage1 is 695, a 2-pixel difference. Both
            ' sit above the 700-pixel right-aligned button div built by __BuildControl__control38.
            ctrl.Width = New Unit(697.0, UnitType.Pixel)
            ' MultiPageID pairs tab n with page view n, so this SelectedIndex and the one on
            ' RadMultiPage1 must agree. With one tab and one page view, 0 is the only valid value.
            ctrl.SelectedIndex = 0
            ctrl.MultiPageID = "RadMultiPage1"
            ctrl.Skin = "Metro"
            ' Tab clicks skip validation, so empty password fields never block switching tabs.
            ctrl.CausesValidation = False
            __BuildControl__control26(ctrl.Tabs)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4517, 366, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As LiteralControl
            ' The HTML comment in this text is written to the browser as part of the page output.
            ' It lies between the strip and the multipage inside RadAjaxPanel1.
            Dim ctrl As New LiteralControl(vbCrLf & "                <!-- no spaces between the tabstrip and multipage, in order to remove unnecessary whitespace -->" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4883, 132, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "                <!-- Beginning of Emergency Access Details Tab -->" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5124, 88, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LiteralControl
            ' Opens the padding div and a two-row table inside the page view. The first label cell
            ' is left open so that Label7 and the required-field star render inside it.
            Dim ctrl As New LiteralControl(vbCrLf & "                    <div style=""padding: 15px;"">" & vbCrLf &
                "                        Please specify a password for the Emergency Access account." & vbCrLf &
                "                        <br /><br />" & vbCrLf &
                "                        " & vbCrLf &
                "                        <table>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td style=""height: 25px; width: 120px;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5272, 340, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel7() As Label
            Dim ctrl As New Label()
            Label7 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label7"
            ' A Label without AssociatedControlID renders as a span, not as a label element with a
            ' for attribute. Clicking the text therefore does not move focus to Password. Label1
            ' renders the same way.
            ctrl.Text = "Password"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5612, 66, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            ' The star is only a visual marker. The actual checks come from the validators near
            ' the end of RadAjaxPanel1, and __BuildControl__control35 writes the same star for the
            ' confirmation row.
            Dim ctrl As New LiteralControl("<span class=""requiredField"">*</span></td>" & vbCrLf & "                                <td style=""height: 25px;"">" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5678, 139, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPassword() As TextBox
            ' Three things depend on Password: the script in RadCodeBlock1 reads Password.ClientID
            ' through this field, and the required-field validator and CompareValidator1 name it
            ' by the string "Password". Renaming the control means updating both the field and
            ' those strings.
            Dim ctrl As New TextBox()
            Password = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Password"
            ctrl.Width = New Unit(283.0, UnitType.Pixel)
            ' MaxLength becomes the HTML maxlength attribute. It limits typing to 100 characters
            ' in the browser only, and a posted value is not cut to that length on the server.
            ctrl.MaxLength = 100
            ' In password mode the box never renders its Text back to the browser. After any
            ' postback, including the AJAX refreshes, the box is empty unless its value is put
            ' back some other way.
            ctrl.TextMode = TextBoxMode.Password
            ' Both the typed AutoCompleteType and the raw autocomplete attribute turn autocomplete
            ' off. Keep them in step if either changes.
            ctrl.AutoCompleteType = AutoCompleteType.Disabled
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5817, 153, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5970, 38, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlVisibilityButton() As ImageButton
            ' An ImageButton posts back the click position as two extra form values, its name with
            ' .x and with .y appended. RadAjaxManager1 lists this button as a trigger, so the
            ' click becomes an AJAX request that re-renders RadAjaxPanel1.
            Dim ctrl As New ImageButton()
            VisibilityButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "VisibilityButton"
            ctrl.ImageUrl = "~/images/zoomin.png"
            ctrl.ImageAlign = ImageAlign.AbsMiddle
            ctrl.ToolTip = "Click to toggle password visibility"
            ' Both image buttons share TabIndex 101, so between them the tab order follows their
            ' order in the page.
            ctrl.TabIndex = 101
            ' Toggling has to work while the fields are still empty, so it skips the
            ' required-field checks.
            ctrl.CausesValidation = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6008, 196, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As LiteralControl
            Dim ctrl As New LiteralControl("&nbsp;" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6204, 44, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGeneratePasswordButton() As ImageButton
            Dim ctrl As New ImageButton()
            GeneratePasswordButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GeneratePasswordButton"
            ctrl.ImageUrl = "~/images/generatepassword.png"
            ctrl.ImageAlign = ImageAlign.AbsMiddle
            ' An empty client handler means a plain postback with no client-side step first.
            ctrl.OnClientClick = ""
            ctrl.ToolTip = "Click to generate a new password"
            ctrl.TabIndex = 101
            ' Generating must work with empty fields, so this postback skips validation too.
            ctrl.CausesValidation = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6248, 226, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As LiteralControl
            ' Closes the Password row, including the two image buttons, and opens the Confirm
            ' Password row. Its label cell is left open for Label1 and the star, matching the
            ' layout of the first row.
            Dim ctrl As New LiteralControl("&nbsp;" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td style=""height: 25px; width: 120px;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6474, 188, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Confirm Password"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6662, 74, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim ctrl As New LiteralControl("<span class=""requiredField"">*</span></td>" & vbCrLf & "                                <td style=""height: 25px;"">" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6736, 139, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlConfirmPassword() As TextBox
            ' ConfirmPassword is checked by two validators. An empty value fails
            ' ConfirmPassword_RequiredFieldValidator, and a non-empty mismatch fails
            ' CompareValidator1. For example, Password "abc" with ConfirmPassword "abd" fails only
            ' the comparison, while "abc" with "abc" passes both.
            Dim ctrl As New TextBox()
            ConfirmPassword = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ConfirmPassword"
            ctrl.Width = New Unit(283.0, UnitType.Pixel)
            ' Same 100-character browser-only limit as Password. The CompareValidator below
            ' compares the full posted values.
            ctrl.MaxLength = 100
            ctrl.TextMode = TextBoxMode.Password
            ctrl.AutoCompleteType = AutoCompleteType.Disabled
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6875, 160, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As LiteralControl
            ' Closes the second row, the table and the padding div opened in
            ' __BuildControl__control30. With that, every element opened inside AccountDetailsPage
            ' is closed before the page view ends.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                        </table>" & vbCrLf &
                "                    " & vbCrLf &
                "                        <br /><br />" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7035, 214, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAccountDetailsPage() As Telerik.Web.UI.RadPageView
            ' The only page view. Its thirteen children are added in visual order: intro text,
            ' then the Password row with its two image buttons, then the Confirm Password row,
            ' then the closing markup. The literal pieces open and close tags across neighbours,
            ' so reordering them breaks the table.
            Dim ctrl As New Telerik.Web.UI.RadPageView()
            AccountDetailsPage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AccountDetailsPage"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control30())
            parser.AddParsedSubObject(__BuildControlLabel7())
            parser.AddParsedSubObject(__BuildControl__control31())
            parser.AddParsedSubObject(__BuildControlPassword())
            parser.AddParsedSubObject(__BuildControl__control32())
            parser.AddParsedSubObject(__BuildControlVisibilityButton())
            parser.AddParsedSubObject(__BuildControl__control33())
            parser.AddParsedSubObject(__BuildControlGeneratePasswordButton())
            parser.AddParsedSubObject(__BuildControl__control34())
            parser.AddParsedSubObject(__BuildControlLabel1())
            parser.AddParsedSubObject(__BuildControl__control35())
            parser.AddParsedSubObject(__BuildControlConfirmPassword())
            parser.AddParsedSubObject(__BuildControl__control36())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5212, 2059, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                <!-- End of Emergency Access Details Tab -->" & vbCrLf & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7271, 82, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPage1() As Telerik.Web.UI.RadMultiPage
            ' The multipage is a sibling placed after RadTabStrip1 inside RadAjaxPanel1, not a
            ' child of the strip. The strip finds it at run time through the MultiPageID string
            ' "RadMultiPage1".
            Dim ctrl As New Telerik.Web.UI.RadMultiPage()
            RadMultiPage1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadMultiPage1"
            ctrl.SelectedIndex = 0
            ctrl.Width = New Unit(695.0, UnitType.Pixel)
            ctrl.CssClass = "multiPage"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control29())
            parser.AddParsedSubObject(__BuildControlAccountDetailsPage())
            parser.AddParsedSubObject(__BuildControl__control37())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5015, 2361, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As LiteralControl
            ' Closes the cell, row and table opened in __BuildControl__control22, then opens the
            ' 700-pixel right-aligned div that holds PrintButton and SaveButton.
            ' __BuildControl__control42 closes that div.
            Dim ctrl As New LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "        </table>" & vbCrLf &
                vbCrLf &
                "        <div style=""width: 700px; text-align: right; margin-top: 5px;"">" & vbCrLf &
                "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7376, 149, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            ' The link text is a child literal of PrintButton, not its Text property, because
            ' content written between a link button's tags is added to it as children.
            ' __BuildControl__control41 does the same for Save.
            Dim ctrl As New LiteralControl("Print Emergency Access Details")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7657, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPrintButton() As LinkButton
            Dim ctrl As New LinkButton()
            PrintButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PrintButton"
            ctrl.CssClass = "stLink2"
            ' No validator runs for this click, so printing works while the password fields are
            ' empty or do not match.
            ctrl.CausesValidation = False
            ' The call has no "return", so the postback still follows after Print_EmergencyAccess
            ' runs.
            ctrl.OnClientClick = "Print_EmergencyAccess()"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control39())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7525, 179, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7704, 14, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim ctrl As New LiteralControl("Save")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7849, 4, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSaveButton() As LinkButton
            ' SaveButton follows PrintButton in the right-aligned div, separated by the whitespace
            ' in __BuildControl__control40. It is also the trigger and the only updated control of
            ' the third AJAX setting.
            Dim ctrl As New LinkButton()
            SaveButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SaveButton"
            ctrl.CssClass = "stLink2"
            ' Validators do not run as part of this postback. The server handler sees a validated
            ' page only if it calls Validate itself.
            ctrl.CausesValidation = False
            ' checkPageValid decides on the client. A false result cancels the postback, and a
            ' true one lets it proceed.
            ctrl.OnClientClick = "return checkPageValid()"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control41())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7718, 152, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        " & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7870, 36, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPassword_RequiredFieldValidator() As RequiredFieldValidator
            ' The three validators sit inside RadAjaxPanel1 with the boxes they check, so each
            ' AJAX refresh of the panel re-renders them as well. ControlToValidate holds a server
            ' ID that is looked up when the validator runs, so renaming a text box means changing
            ' these strings.
            Dim ctrl As New RequiredFieldValidator()
            Password_RequiredFieldValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Password_RequiredFieldValidator"
            ctrl.ControlToValidate = "Password"
            ' Display None keeps the messages out of the layout. They surface only through
            ' ValidationSummary1.
            ctrl.Display = ValidatorDisplay.None
            ' RequiredFieldValidator trims the input before comparing it with its empty
            ' InitialValue. A password made only of spaces therefore counts as missing and
            ' produces this message.
            ctrl.ErrorMessage = "Password is a required field"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7906, 197, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8103, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlConfirmPassword_RequiredFieldValidator() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            ConfirmPassword_RequiredFieldValidator = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ConfirmPassword_RequiredFieldValidator"
            ctrl.ControlToValidate = "ConfirmPassword"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ErrorMessage = "Confirm Password is a required field"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8113, 219, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8332, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCompareValidator1() As CompareValidator
            Dim ctrl As New CompareValidator()
            CompareValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CompareValidator1"
            ' CompareValidator passes when ConfirmPassword is empty, so only the required-field
            ' validator above catches an empty confirmation. With no Type or Operator set, the
            ' test is an exact, case-sensitive string equality.
            ctrl.ControlToValidate = "ConfirmPassword"
            ctrl.ControlToCompare = "Password"
            ctrl.Display = ValidatorDisplay.None
            ctrl.ErrorMessage = "The Password and Confirm Password fields must match."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8342, 230, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            Dim ctrl As New LiteralControl(" " & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8572, 11, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidationSummary1() As ValidationSummary
            ' The summary collects the ErrorMessage of each failed validator. At most two messages
            ' can appear at once. An empty confirmation fails its required check but passes the
            ' comparison, and a filled confirmation can fail only the comparison. For example,
            ' Password empty and ConfirmPassword "x" gives the Password-required message plus the
            ' mismatch message.
            Dim ctrl As New ValidationSummary()
            ValidationSummary1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidationSummary1"
            ctrl.Height = New Unit(67.0, UnitType.Pixel)
            ' Errors appear as one browser alert that lists each message, and nothing is written
            ' into the page.
            ctrl.ShowMessageBox = True
            ctrl.ShowSummary = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8583, 120, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8703, 12, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxPanel1() As Telerik.Web.UI.RadAjaxPanel
            ' Holds every region the AJAX settings refresh: intro text, heading, tab strip,
            ' multipage, buttons and validators. Its nineteen children are added in render order.
            ' Several literals open tags that later literals close, so the order cannot change
            ' without breaking the markup.
            Dim ctrl As New Telerik.Web.UI.RadAjaxPanel()
            RadAjaxPanel1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxPanel1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control22())
            parser.AddParsedSubObject(__BuildControlRadCodeBlock2())
            parser.AddParsedSubObject(__BuildControl__control25())
            parser.AddParsedSubObject(__BuildControlRadTabStrip1())
            parser.AddParsedSubObject(__BuildControl__control28())
            parser.AddParsedSubObject(__BuildControlRadMultiPage1())
            parser.AddParsedSubObject(__BuildControl__control38())
            parser.AddParsedSubObject(__BuildControlPrintButton())
            parser.AddParsedSubObject(__BuildControl__control40())
            parser.AddParsedSubObject(__BuildControlSaveButton())
            parser.AddParsedSubObject(__BuildControl__control42())
            parser.AddParsedSubObject(__BuildControlPassword_RequiredFieldValidator())
            parser.AddParsedSubObject(__BuildControl__control43())
            parser.AddParsedSubObject(__BuildControlConfirmPassword_RequiredFieldValidator())
            parser.AddParsedSubObject(__BuildControl__control44())
            parser.AddParsedSubObject(__BuildControlCompareValidator1())
            parser.AddParsedSubObject(__BuildControl__control45())
            parser.AddParsedSubObject(__BuildControlValidationSummary1())
            parser.AddParsedSubObject(__BuildControl__control46())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3335, 5403, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "            </div>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8738, 46, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            ' Width and Height of 100 percent size the panel relative to its container, the
            ' outerPageContainer div. RadAjaxPanel1 is nested inside it, so refreshes aimed at the
            ' inner panel leave MainPanel's own title markup in place.
            Dim ctrl As New Telerik.Web.UI.RadAjaxPanel()
            MainPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MainPanel"
            ctrl.Width = New Unit(100.0, UnitType.Percentage)
            ctrl.Height = New Unit(100.0, UnitType.Percentage)
            ctrl.CssClass = "mainPanel"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control20())
            parser.AddParsedSubObject(__BuildControlImage2())
            parser.AddParsedSubObject(__BuildControl__control21())
            ' RadAjaxPanel1 sits inside MainPanel. AJAX updates that name RadAjaxPanel1 replace
            ' only this inner region, not the title and icon around it.
            parser.AddParsedSubObject(__BuildControlRadAjaxPanel1())
            parser.AddParsedSubObject(__BuildControl__control47())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2843, 5964, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As LiteralControl
            ' Closes outerPageContainer, opened in __BuildControl__control19. The hidden-fields
            ' HTML comment that follows is sent to the browser like any other literal text.
            Dim ctrl As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & vbCrLf & "         <!-- Beginning Hidden Fields -->" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8807, 71, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_IncludeAlphaSpecial() As CheckBox
            Dim ctrl As New CheckBox()
            PG_IncludeAlphaSpecial = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_IncludeAlphaSpecial"
            ctrl.Text = ""
            ' A control with Visible False is not rendered at all. Its value never reaches the
            ' browser and is kept on the server side only. The same holds for every hidden field
            ' below except BadPasswords.
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8878, 83, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8961, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_IncludeWordPhrases() As CheckBox
            Dim ctrl As New CheckBox()
            PG_IncludeWordPhrases = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_IncludeWordPhrases"
            ctrl.Text = ""
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8971, 82, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9053, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMinLength() As TextBox
            Dim ctrl As New TextBox()
            MinLength = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MinLength"
            ctrl.Width = New Unit(50.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9063, 84, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9147, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMaxLength() As TextBox
            Dim ctrl As New TextBox()
            ' Within this class a bare MaxLength names this TextBox field. In the Password and
            ' ConfirmPassword builders, ctrl.MaxLength is the TextBox property that caps typing at
            ' 100. The two are unrelated despite the shared name, and the same holds for
            ' MinLength.
            MaxLength = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MaxLength"
            ctrl.Width = New Unit(50.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9157, 84, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9241, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLowerCaseChars() As CheckBox
            Dim ctrl As New CheckBox()
            LowerCaseChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LowerCaseChars"
            ctrl.Text = "Lower-case"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9251, 85, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9336, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpperCaseChars() As CheckBox
            Dim ctrl As New CheckBox()
            UpperCaseChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "UpperCaseChars"
            ctrl.Text = "Upper-case"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9346, 85, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9431, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumberChars() As CheckBox
            Dim ctrl As New CheckBox()
            NumberChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "NumberChars"
            ctrl.Text = "Numbers"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9441, 79, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9520, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeHigherAlphaRatio() As CheckBox
            Dim ctrl As New CheckBox()
            IncludeHigherAlphaRatio = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeHigherAlphaRatio"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9530, 76, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9606, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeAmbiguousChars() As CheckBox
            Dim ctrl As New CheckBox()
            IncludeAmbiguousChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeAmbiguousChars"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9616, 74, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9690, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeSpecialChars() As CheckBox
            Dim ctrl As New CheckBox()
            IncludeSpecialChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeSpecialChars"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9700, 72, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9772, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpecialChars() As TextBox
            Dim ctrl As New TextBox()
            SpecialChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SpecialChars"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9782, 88, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9870, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIncludeBrackets() As CheckBox
            Dim ctrl As New CheckBox()
            IncludeBrackets = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "IncludeBrackets"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9880, 68, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9948, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBracketChars() As TextBox
            Dim ctrl As New TextBox()
            BracketChars = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "BracketChars"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9958, 88, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10046, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_NumberOfWords() As TextBox
            Dim ctrl As New TextBox()
            PG_NumberOfWords = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_NumberOfWords"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10056, 92, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10148, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_MaximumWordLength() As TextBox
            Dim ctrl As New TextBox()
            PG_MaximumWordLength = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_MaximumWordLength"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10158, 96, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10254, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_PrefixAppendWords() As TextBox
            Dim ctrl As New TextBox()
            PG_PrefixAppendWords = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_PrefixAppendWords"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10264, 96, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10360, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_SeparateWordsWith() As TextBox
            Dim ctrl As New TextBox()
            PG_SeparateWordsWith = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_SeparateWordsWith"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10370, 96, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10466, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_GeneratePattern() As CheckBox
            Dim ctrl As New CheckBox()
            PG_GeneratePattern = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_GeneratePattern"
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10476, 71, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10547, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPG_Pattern() As TextBox
            Dim ctrl As New TextBox()
            PG_Pattern = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PG_Pattern"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10557, 86, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10643, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBadPasswords() As TextBox
            ' Of the fields between the hidden-field comments, this is the only one left visible
            ' to the framework. It renders as a text input, so its Text is written into the value
            ' attribute on each render and comes back with each postback of the form.
            Dim ctrl As New TextBox()
            BadPasswords = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "BadPasswords"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ' Unlike the fields above, this box is hidden with CSS. It is still rendered, so its
            ' value is posted back and can be read by script in the browser.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10653, 95, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    <!-- End Hidden Fields -->" & vbCrLf & vbCrLf & "     " & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10748, 47, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            ' Only one server form may be visible on a page, and every postback control here is
            ' nested in this one. HtmlForm writes the hidden view state and event fields inside
            ' the form element, so they travel with each postback, including the AJAX ones.
            Dim ctrl As New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            ' Every control that posts back must be inside this server form. That is why the
            ' managers, the panels and the hidden fields are all added here.
            parser.AddParsedSubObject(__BuildControl__control7())
            parser.AddParsedSubObject(__BuildControlRadScriptManager1())
            parser.AddParsedSubObject(__BuildControl__control8())
            parser.AddParsedSubObject(__BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(__BuildControl__control19())
            parser.AddParsedSubObject(__BuildControlMainPanel())
            parser.AddParsedSubObject(__BuildControl__control48())
            ' These settings fields sit outside MainPanel, so AJAX updates of the panels never
            ' re-render them.
            parser.AddParsedSubObject(__BuildControlPG_IncludeAlphaSpecial())
            parser.AddParsedSubObject(__BuildControl__control49())
            parser.AddParsedSubObject(__BuildControlPG_IncludeWordPhrases())
            parser.AddParsedSubObject(__BuildControl__control50())
            parser.AddParsedSubObject(__BuildControlMinLength())
            parser.AddParsedSubObject(__BuildControl__control51())
            parser.AddParsedSubObject(__BuildControlMaxLength())
            parser.AddParsedSubObject(__BuildControl__control52())
            parser.AddParsedSubObject(__BuildControlLowerCaseChars())
            parser.AddParsedSubObject(__BuildControl__control53())
            parser.AddParsedSubObject(__BuildControlUpperCaseChars())
            parser.AddParsedSubObject(__BuildControl__control54())
            parser.AddParsedSubObject(__BuildControlNumberChars())
            parser.AddParsedSubObject(__BuildControl__control55())
            parser.AddParsedSubObject(__BuildControlIncludeHigherAlphaRatio())
            parser.AddParsedSubObject(__BuildControl__control56())
            parser.AddParsedSubObject(__BuildControlIncludeAmbiguousChars())
            parser.AddParsedSubObject(__BuildControl__control57())
            parser.AddParsedSubObject(__BuildControlIncludeSpecialChars())
            parser.AddParsedSubObject(__BuildControl__control58())
            parser.AddParsedSubObject(__BuildControlSpecialChars())
            parser.AddParsedSubObject(__BuildControl__control59())
            parser.AddParsedSubObject(__BuildControlIncludeBrackets())
            parser.AddParsedSubObject(__BuildControl__control60())
            parser.AddParsedSubObject(__BuildControlBracketChars())
            parser.AddParsedSubObject(__BuildControl__control61())
            parser.AddParsedSubObject(__BuildControlPG_NumberOfWords())
            parser.AddParsedSubObject(__BuildControl__control62())
            parser.AddParsedSubObject(__BuildControlPG_MaximumWordLength())
            parser.AddParsedSubObject(__BuildControl__control63())
            parser.AddParsedSubObject(__BuildControlPG_PrefixAppendWords())
            parser.AddParsedSubObject(__BuildControl__control64())
            parser.AddParsedSubObject(__BuildControlPG_SeparateWordsWith())
            parser.AddParsedSubObject(__BuildControl__control65())
            parser.AddParsedSubObject(__BuildControlPG_GeneratePattern())
            parser.AddParsedSubObject(__BuildControl__control66())
            parser.AddParsedSubObject(__BuildControlPG_Pattern())
            parser.AddParsedSubObject(__BuildControl__control67())
            parser.AddParsedSubObject(__BuildControlBadPasswords())
            parser.AddParsedSubObject(__BuildControl__control68())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1594, 9208, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As LiteralControl
            ' Closes body and html. It is the last child of the page, added after the form in
            ' __BuildControlTree.
            Dim ctrl As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10802, 20, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the whole control tree into the page instance passed in, and the only call, from
        ''' FrameworkInitialize, passes Me. The five top-level children go in document order:
        ''' leading text, head, the opening body text, the form, and the closing text. Render order
        ''' therefore matches the markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_emergencyaccess_default_aspx)
            ' Encryption is forced for the whole page, whether or not any control asks for it. It
            ' is set before any child control exists.
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            ' Culture is set before any control is created, so values formatted while the tree is
            ' built use the request's culture.
            InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlHead1())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControlform1())
            parser.AddParsedSubObject(__BuildControl__control69())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base implementation runs before the string resource is attached and before the
            ' tree is built, so the framework's own setup comes ahead of any control creation.
            MyBase.FrameworkInitialize()
            ' This must come before the tree is built and rendered, because the script block reads
            ' its text from this resource by offset.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' Building the tree here puts every control and every field in place before Init, so
            ' the handlers in the code-behind find each field assigned. Each request builds a
            ' fresh tree. Only the string resource and the dependency list carry over from the
            ' shared fields.
            __BuildControlTree(Me)
            ' Registers the two files listed in the constructor, so an edit to either one
            ' invalidates this page.
            AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns the same fixed number for every instance of this page. The framework mixes
            ' the page's type hash code into its view state checks, so changing the value means
            ' view state rendered before the change no longer matches.
            Return -1211523305
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' Passes the whole request to the base Page. The base calls FrameworkInitialize above,
            ' then runs the life-cycle events on the finished tree.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
