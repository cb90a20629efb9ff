Option Strict On
Option Explicit On

Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_hostsoperatingsystems_default_aspx
        Inherits Global.admin_hostsoperatingsystems_default

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/hostsoperatingsystems/default.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/hostsoperatingsystems/default.aspx"
                dependencies(1) = "~/admin/hostsoperatingsystems/default.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 215, 68, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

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

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "~/App_Themes/stylesheet-8000.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 319, 81, False})
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "~/App_Themes/Menu.Metro.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 402, 76, False})
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/jquery-3.3.1.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 478, 167, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlTitle
            Dim title As New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 645, 15, False})
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As Literal
            Dim headLiteral As New Literal()
            litHead = headLiteral
            headLiteral.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {headLiteral, Nothing, 662, 43, False})
            Return headLiteral
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Telerik.Web.UI.RadCodeBlock
            Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
            codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control7))
            Me.__PageInspector_SetTraceData(New Object() {codeBlock, Nothing, 707, 980, False})
            Return codeBlock
        End Function

        Private Sub __Render__control7(__w As HtmlTextWriter, parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/hostsoperatingsystems/default.aspx", 744, 349, True})
            __w.Write(vbCrLf & "<script type=""text/javascript"" src=""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/hostsoperatingsystems/default.aspx", 1093, 131, False})
            __w.Write(Telerik.Web.SkinRegistrar.GetWebResourceUrl(Me.Page, GetType(Telerik.Web.UI.RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/hostsoperatingsystems/default.aspx", 1224, 440, True})
            __w.Write("""></script>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "<script type=""text/javascript"" language=""javascript"">" & vbCrLf &
                vbCrLf &
                "    function onGridMenuClicked1(sender, eventArgs) {" & vbCrLf &
                "        var item = eventArgs.get_item();" & vbCrLf &
                vbCrLf &
                "        // ¿ is used so we can extract multiple values" & vbCrLf &
                "        // Arg(0) = BadPasswordID" & vbCrLf &
                vbCrLf &
                "        if (item.get_text() == 'Delete') {" & vbCrLf &
                "            var alertMessage = ""Are you sure you want to delete the selected Host Type - all associated Operating Systems will also be deleted?"";" & vbCrLf &
                "            var proceed = confirm(alertMessage);" & vbCrLf &
                "            if (!proceed) {" & vbCrLf &
                "                eventArgs.set_cancel(true);" & vbCrLf &
                "                sender.findItemByValue(""RootMenu"").close();" & vbCrLf &
                "            }" & vbCrLf &
                "            else" & vbCrLf &
                "                displayPopupMessage('Host Type Successfully Deleted');" & vbCrLf &
                "        }" & vbCrLf &
                "    }" & vbCrLf &
                "        " & vbCrLf &
                "    //We have to cancel Ajax if the user clicks on the ExportButton, due to the error below (remember to include the ClientEvents for RadAjaxManager, and the AjaxUpdateControl as well):" & vbCrLf &
                "    //Sys.WebForms.PageRequestManagerParserErrorException: The message received from the server could not be parsed. Common causes for this error are when the response is modified by calls to Response.Write(), response filters, HttpModules, or server trace is enabled." & vbCrLf &
                "    function onRequestStart(sender, args) {" & vbCrLf &
                vbCrLf &
                "        if (args.get_eventTarget().indexOf(""ExportButton"") >= 0) {" & vbCrLf &
                "            args.set_enableAjax(false);" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function GridActionsIndexChanging(sender, eventArgs) {" & vbCrLf &
                "        var numberRecords = eventArgs.get_item().get_value()" & vbCrLf &
                vbCrLf &
                "        if (numberRecords == '0') {" & vbCrLf &
                "            var alertMessage = ""Are you sure you want to display All Records - this could cause slow page loading times depending on how many records there are to display?"";" & vbCrLf &
                "            var proceed = confirm(alertMessage);" & vbCrLf &
                "            if (!proceed)" & vbCrLf &
                "                eventArgs.set_cancel(true);" & vbCrLf &
                "        }" & vbCrLf &
                "    }" & vbCrLf &
                "</script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1745, 1881, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock1 = codeBlock
            codeBlock.ID = "RadCodeBlock1"
            Dim scriptLiteral As LiteralControl = __BuildControl__control8()
            Dim parser As IParserAccessor = codeBlock
            parser.AddParsedSubObject(scriptLiteral)
            Me.__PageInspector_SetTraceData(New Object() {codeBlock, Nothing, 1689, 1960, False})
            Return codeBlock
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim styleLink As HtmlLink = __BuildControl__control3()
            Dim menuLink As HtmlLink
            Dim scripts As LiteralControl
            Dim title As HtmlTitle
            Dim headLiteral As Literal
            Dim skinCodeBlock, scriptCodeBlock As Telerik.Web.UI.RadCodeBlock
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(styleLink)
            menuLink = __BuildControl__control4()
            parser.AddParsedSubObject(menuLink)
            scripts = __BuildControl__control5()
            parser.AddParsedSubObject(scripts)
            title = __BuildControl__control6()
            parser.AddParsedSubObject(title)
            headLiteral = __BuildControllitHead()
            parser.AddParsedSubObject(headLiteral)
            skinCodeBlock = __BuildControl__control7()
            parser.AddParsedSubObject(skinCodeBlock)
            scriptCodeBlock = __BuildControlRadCodeBlock1()
            parser.AddParsedSubObject(scriptCodeBlock)
            Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 283, 3375, False})
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3658, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "     ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3704, 7, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim scriptManager As New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = scriptManager
            scriptManager.ID = "RadScriptManager1"
            scriptManager.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {scriptManager, Nothing, 3711, 119, False})
            Return scriptManager
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3830, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(__ctrl As Telerik.Web.UI.AjaxClientEvents)
            __ctrl.OnRequestStart = "onRequestStart"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updatedControl As New Telerik.Web.UI.AjaxUpdatedControl()
            updatedControl.ControlID = "RadGrid1"
            Return updatedControl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control16()
            __ctrl.Add(updatedControl)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "RadGrid1"
            __BuildControl__control15(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updatedControl As New Telerik.Web.UI.AjaxUpdatedControl()
            updatedControl.ControlID = "RadGrid1"
            Return updatedControl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control19()
            __ctrl.Add(updatedControl)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "ExportButton"
            __BuildControl__control18(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(__ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            Dim gridSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control14()
            __ctrl.Add(gridSetting)
            Dim exportSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control17()
            __ctrl.Add(exportSetting)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim ajaxManager As New Telerik.Web.UI.RadAjaxManager()
            RadAjaxManager1 = ajaxManager
            ajaxManager.ApplyStyleSheetSkin(Me)
            ajaxManager.ID = "RadAjaxManager1"
            DirectCast(ajaxManager, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            __BuildControl__control12(ajaxManager.ClientEvents)
            __BuildControl__control13(ajaxManager.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {ajaxManager, Nothing, 3836, 707, False})
            Return ajaxManager
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4543, 72, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf &
                "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
                "     <div class=""title"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4715, 185, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As WebControls.Image
            Dim titleImage As New WebControls.Image()
            Image2 = titleImage
            titleImage.ApplyStyleSheetSkin(Me)
            titleImage.ID = "Image2"
            titleImage.ImageUrl = "~/images/black-hosts-os-16.png"
            titleImage.ImageAlign = ImageAlign.Baseline
            Me.__PageInspector_SetTraceData(New Object() {titleImage, Nothing, 4900, 104, False})
            Return titleImage
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            Dim literal As New LiteralControl("&nbsp;Host Types & Operating Systems</div> " & vbCrLf &
                "    <div class=""line"" style=""width: 270px;""></div> " & vbCrLf &
                "    Below are all the Host Types and Operating Systems data types which can be used for any Host records added to Passwordstate." & vbCrLf &
                "    <br /><br />" & vbCrLf &
                vbCrLf &
                "     <table style=""border: 0px;"">" & vbCrLf &
                vbCrLf &
                "         <tr>" & vbCrLf &
                "             <td style=""vertical-align: top; height: 30px;""><div class=""title"">Host Types & Operating Systems</div></td>" & vbCrLf &
                "         </tr>" & vbCrLf &
                vbCrLf &
                "         <tr>" & vbCrLf &
                "             <td style=""vertical-align: top;"">" & vbCrLf &
                "                 ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5004, 520, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "                            <!-- Don't need to see the following label - it's just there so we can test in the RadGrid1_PreRender method if we need to hide the expansion arrow image if there are no records -->" & vbCrLf &
                "                            ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9010, 241, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Label
            Dim hostTypeLabel As New Label()
            hostTypeLabel.TemplateControl = Me
            hostTypeLabel.ApplyStyleSheetSkin(Me)
            hostTypeLabel.ID = "Label1"
            hostTypeLabel.Visible = False
            AddHandler hostTypeLabel.DataBinding, AddressOf __DataBinding__control26
            Me.__PageInspector_SetTraceData(New Object() {hostTypeLabel, Nothing, 9251, 98, False})
            Return hostTypeLabel
        End Function

        Public Sub __DataBinding__control26(sender As Object, e As EventArgs)
            Dim target As Label = DirectCast(sender, Label)
            Dim Container As Telerik.Web.UI.GridItem = DirectCast(target.BindingContainer, Telerik.Web.UI.GridItem)
            If Me.Page.GetDataItem() IsNot Nothing Then
                target.Text = Convert.ToString(Me.Eval("HostTypeID"), CultureInfo.CurrentCulture)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        " & vbCrLf & "                            ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9349, 40, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf &
                "             " & vbCrLf &
                "                                     <div style=""padding-left: 83px; padding-bottom: 5px;"">" & vbCrLf &
                "                                         ")
            literal.SetStaticString(1, " " & vbCrLf &
                "                                         <br />" & vbCrLf &
                "                                    </div>" & vbCrLf &
                vbCrLf &
                "                              ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control30
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9514, 236, False})
            Return literal
        End Function

        Public Sub __DataBind__control30(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = DirectCast(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "OperatingSystem")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(__ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control30()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Repeater
            Dim osRepeater As New Repeater()
            osRepeater.TemplateControl = Me
            osRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control29))
            osRepeater.ID = "Repeater1"
            osRepeater.DataSourceID = "SqlDataSource2"
            Me.__PageInspector_SetTraceData(New Object() {osRepeater, Nothing, 9389, 549, False})
            Return osRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9938, 26, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(__ctrl As Control)
            Dim commentLiteral As LiteralControl = __BuildControl__control25()
            Dim hostTypeLabel As Label
            Dim spacer As LiteralControl
            Dim osRepeater As Repeater
            Dim trailer As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(commentLiteral)
            hostTypeLabel = __BuildControl__control26()
            parser.AddParsedSubObject(hostTypeLabel)
            spacer = __BuildControl__control27()
            parser.AddParsedSubObject(spacer)
            osRepeater = __BuildControl__control28()
            parser.AddParsedSubObject(osRepeater)
            trailer = __BuildControl__control31()
            parser.AddParsedSubObject(trailer)
        End Sub

        <DebuggerNonUserCode()>
        Public Function __ExtractValues__control24(__container As Control) As IOrderedDictionary
            Dim values As OrderedDictionary
            Dim hostTypeLabel As Label = DirectCast(__container.FindControl("Label1"), Label)
            values = New OrderedDictionary()
            If hostTypeLabel IsNot Nothing Then
                values("HostTypeID") = hostTypeLabel.Text
            End If
            Return values
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(1, 1)
            literal.TemplateControl = Me
            AddHandler literal.DataBinding, AddressOf __DataBind__control35
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6192, 23, False})
            Return literal
        End Function

        Public Sub __DataBind__control35(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim Container As Telerik.Web.UI.GridItem = DirectCast(target.BindingContainer, Telerik.Web.UI.GridItem)
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("HostTypeID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(__ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control35()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(__ctrl As TableItemStyle)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As Telerik.Web.UI.GridTemplateColumn
            Dim column As New Telerik.Web.UI.GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control34), Nothing)
            column.DataField = "HostTypeID"
            column.UniqueName = "HostTypeID"
            column.SortExpression = "HostTypeID"
            column.HeaderText = "HostTypeID"
            column.DataType = GetType(Short)
            column.Visible = False
            __BuildControl__control36(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6632, 30, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As Telerik.Web.UI.RadMenuItem
            Dim item As New Telerik.Web.UI.RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.FocusedCssClass = "BaseColor"
            item.Text = "Delete"
            item.ImageUrl = "~/images/black-delete-16.png"
            DirectCast(item, IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 7469, 130, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(__ctrl As Telerik.Web.UI.RadMenuItemCollection)
            Dim item As Telerik.Web.UI.RadMenuItem = __BuildControl__control44()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As Telerik.Web.UI.RadMenuItem
            Dim item As New Telerik.Web.UI.RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.GroupSettings.OffsetY = 2
            item.GroupSettings.OffsetX = 1
            item.PostBack = False
            DirectCast(item, IAttributeAccessor).SetAttribute("style", "height:18px; margin-top: -2px; cursor: pointer;")
            item.ImageUrl = "~/images/action3.png"
            item.HoveredImageUrl = "~/images/action3_hover.png"
            item.ExpandedImageUrl = "~/images/action3_expanded.png"
            __BuildControl__control43(item.Items)
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 7094, 623, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control41(__ctrl As Telerik.Web.UI.RadMenuItemCollection)
            Dim item As Telerik.Web.UI.RadMenuItem = __BuildControl__control42()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As Telerik.Web.UI.RadMenu
            Dim menu As New Telerik.Web.UI.RadMenu()
            menu.TemplateControl = Me
            menu.ApplyStyleSheetSkin(Me)
            menu.ID = "RadMenu1"
            menu.Skin = "Metro"
            DirectCast(menu, IAttributeAccessor).SetAttribute("style", "padding-left: 15px; z-index: 10;")
            menu.OnClientItemClicking = "onGridMenuClicked1"
            menu.BorderColor = System.Drawing.Color.Transparent
            menu.BackColor = System.Drawing.Color.Transparent
            menu.ForeColor = System.Drawing.Color.Transparent
            menu.ClickToOpen = True
            menu.ExpandAnimation.Duration = 1
            menu.CollapseAnimation.Duration = 1
            DirectCast(menu, IAttributeAccessor).SetAttribute("Value", "RootMenu")
            __BuildControl__control41(menu.Items)
            AddHandler menu.ItemClick, AddressOf RadMenu1_ItemClick
            Me.__PageInspector_SetTraceData(New Object() {menu, Nothing, 6662, 1153, False})
            Return menu
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                        ")
            literal.TemplateControl = Me
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7815, 42, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(__ctrl As Control)
            Dim leading As LiteralControl = __BuildControl__control39()
            Dim menu As Telerik.Web.UI.RadMenu
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(leading)
            menu = __BuildControl__control40()
            parser.AddParsedSubObject(menu)
            trailing = __BuildControl__control45()
            parser.AddParsedSubObject(trailing)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As Telerik.Web.UI.GridTemplateColumn
            Dim column As New Telerik.Web.UI.GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control38), Nothing)
            column.UniqueName = "ActionsColumn"
            column.HeaderText = "Actions"
            column.AllowFiltering = False
            column.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            column.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            column.HeaderStyle.Width = New Unit(60.0, UnitType.Pixel)
            column.ItemStyle.Width = New Unit(60.0, UnitType.Pixel)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                ")
            literal.SetStaticString(1, vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control48
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8272, 197, False})
            Return literal
        End Function

        Public Sub __DataBind__control48(sender As Object, e As EventArgs)
            Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim Container As Telerik.Web.UI.GridItem = DirectCast(target.BindingContainer, Telerik.Web.UI.GridItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(HttpUtility.HtmlEncode(DataBinder.Eval(Container.DataItem, "HostType").ToString()) = "", "&nbsp;", HttpUtility.HtmlEncode(Me.Eval("HostType").ToString())), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control47(__ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control48()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As Telerik.Web.UI.GridTemplateColumn
            Dim column As New Telerik.Web.UI.GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control47), Nothing)
            column.UniqueName = "HostType"
            column.DataField = "HostType"
            column.SortExpression = "HostType"
            column.HeaderText = "Host Type"
            column.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            column.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            column.AutoPostBackOnFilter = True
            column.CurrentFilterFunction = Telerik.Web.UI.GridKnownFunction.Contains
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(__ctrl As Telerik.Web.UI.GridColumnCollection)
            Dim idColumn As Telerik.Web.UI.GridTemplateColumn = __BuildControl__control33()
            __ctrl.Add(idColumn)
            Dim actionsColumn As Telerik.Web.UI.GridTemplateColumn = __BuildControl__control37()
            __ctrl.Add(actionsColumn)
            Dim hostTypeColumn As Telerik.Web.UI.GridTemplateColumn = __BuildControl__control46()
            __ctrl.Add(hostTypeColumn)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As Telerik.Web.UI.GridRelationFields
            Dim relation As New Telerik.Web.UI.GridRelationFields()
            relation.DetailKeyField = "HostTypeID"
            relation.MasterKeyField = "HostTypeID"
            Return relation
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(__ctrl As Telerik.Web.UI.GridTableViewRelation)
            Dim relation As Telerik.Web.UI.GridRelationFields = __BuildControl__control51()
            __ctrl.Add(relation)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(__ctrl As Telerik.Web.UI.GridNestedViewSettings)
            __ctrl.DataSourceID = "SqlDataSource2"
            __BuildControl__control50(__ctrl.ParentTableRelation)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(__ctrl As Telerik.Web.UI.GridTableView)
            __ctrl.NestedViewTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control24), New ExtractTemplateValuesMethod(AddressOf __ExtractValues__control24))
            Dim keyNames(1) As String
            keyNames(0) = "HostTypeID"
            keyNames(1) = "Inbuilt"
            __ctrl.DataKeyNames = keyNames
            keyNames = New String(1) {}
            keyNames(0) = "HostTypeID"
            keyNames(1) = "Inbuilt"
            __ctrl.ClientDataKeyNames = keyNames
            __ctrl.PagerStyle.Mode = Telerik.Web.UI.GridPagerMode.NextPrev
            __ctrl.HierarchyLoadMode = Telerik.Web.UI.GridChildLoadMode.ServerBind
            __BuildControl__control32(__ctrl.Columns)
            __BuildControl__control49(__ctrl.NestedViewSettings)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control52(__ctrl As Telerik.Web.UI.GridGroupingSettings)
            __ctrl.CaseSensitive = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control54(__ctrl As Telerik.Web.UI.GridSelecting)
            __ctrl.AllowRowSelect = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(__ctrl As Telerik.Web.UI.GridResizing)
            __ctrl.AllowResizeToFit = True
            __ctrl.AllowColumnResize = True
            __ctrl.AllowRowResize = False
            __ctrl.ResizeGridOnColumnResize = False
            __ctrl.ClipCellContentOnResize = False
            __ctrl.EnableRealTimeResize = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control53(__ctrl As Telerik.Web.UI.GridClientSettings)
            __ctrl.AllowColumnsReorder = True
            __ctrl.ReorderColumnsOnClient = False
            __ctrl.ColumnsReorderMethod = Telerik.Web.UI.GridClientSettings.GridColumnsReorderMethod.Reorder
            __ctrl.EnableRowHoverStyle = True
            __BuildControl__control54(__ctrl.Selecting)
            __BuildControl__control55(__ctrl.Resizing)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control57(__ctrl As Telerik.Web.UI.AnimationSettings)
            __ctrl.Type = Telerik.Web.UI.AnimationType.OutQuint
            __ctrl.Duration = 200
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(__ctrl As Telerik.Web.UI.GridFilterMenu)
            __ctrl.Skin = "Metro"
            __ctrl.EnableTheming = True
            __BuildControl__control57(__ctrl.CollapseAnimation)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadGrid1() As Telerik.Web.UI.RadGrid
            Dim grid As New Telerik.Web.UI.RadGrid()
            RadGrid1 = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "RadGrid1"
            grid.AllowPaging = True
            grid.AllowSorting = True
            grid.Skin = "Metro"
            grid.AutoGenerateColumns = False
            DirectCast(grid, IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
            grid.PageSize = 10
            grid.ShowStatusBar = True
            grid.EnableLinqExpressions = False
            __BuildControl__control23(grid.MasterTableView)
            __BuildControl__control52(grid.GroupingSettings)
            __BuildControl__control53(grid.ClientSettings)
            __BuildControl__control56(grid.FilterMenu)
            Me.__PageInspector_SetTraceData(New Object() {grid, Nothing, 5524, 5323, False})
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                  ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10847, 20, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As Parameter
            Dim hostTypeParameter As New Parameter()
            hostTypeParameter.Name = "HostTypeID"
            Return hostTypeParameter
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control59(__ctrl As ParameterCollection)
            Dim hostTypeParameter As Parameter = __BuildControl__control60()
            __ctrl.Add(hostTypeParameter)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlSqlDataSource2() As SqlDataSource
            Dim dataSource As New SqlDataSource()
            SqlDataSource2 = dataSource
            dataSource.ID = "SqlDataSource2"
            dataSource.ProviderName = "System.Data.SqlClient"
            dataSource.SelectCommand = "SELECT OperatingSystems.HostTypeID, OperatingSystems.OperatingSystem FROM [OperatingSystems] INNER JOIN [HostTypes] ON HostTypes.HostTypeID = OperatingSystems.HostTypeID WHERE OperatingSystems.HostTypeID=@HostTypeID ORDER BY OperatingSystems.OperatingSystem"
            __BuildControl__control59(dataSource.SelectParameters)
            dataSource.ConnectionString = Convert.ToString(System.Web.Compilation.ConnectionStringsExpressionBuilder.GetConnectionString("PasswordstateConnectionString"), CultureInfo.CurrentCulture)
            Me.__PageInspector_SetTraceData(New Object() {dataSource, Nothing, 10867, 640, False})
            Return dataSource
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "                     <div style=""margin-top: 8px;"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11507, 81, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            Dim literal As New LiteralControl("Add Host Type")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11678, 13, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAddButton1() As LinkButton
            Dim button As New LinkButton()
            AddButton1 = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "AddButton1"
            button.CssClass = "stLink"
            button.CausesValidation = False
            Dim caption As LiteralControl = __BuildControl__control62()
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(caption)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 11588, 120, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As LiteralControl
            Dim literal As New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11708, 39, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As LiteralControl
            Dim literal As New LiteralControl("View Operating Systems")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11839, 22, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlViewOSButton() As LinkButton
            Dim button As New LinkButton()
            ViewOSButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ViewOSButton"
            button.CssClass = "stLink"
            button.CausesValidation = False
            Dim caption As LiteralControl = __BuildControl__control64()
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(caption)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 11747, 131, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As LiteralControl
            Dim literal As New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11878, 39, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11978, 30, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As Telerik.Web.UI.RadComboBoxItem
            Dim item As New Telerik.Web.UI.RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Grid Layout Actions..."
            item.Font.Italic = True
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 12245, 76, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As Telerik.Web.UI.RadComboBoxItem
            Dim item As New Telerik.Web.UI.RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Save Grid Layout"
            item.Value = "Save"
            item.ImageUrl = "/images/black-save-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 12355, 101, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As Telerik.Web.UI.RadComboBoxItem
            Dim item As New Telerik.Web.UI.RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 10 Records"
            item.Value = "10"
            item.ImageUrl = "/images/black-bars-10-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 12490, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As Telerik.Web.UI.RadComboBoxItem
            Dim item As New Telerik.Web.UI.RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 20 Records"
            item.Value = "20"
            item.ImageUrl = "/images/black-bars-20-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 12629, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As Telerik.Web.UI.RadComboBoxItem
            Dim item As New Telerik.Web.UI.RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 30 Records"
            item.Value = "30"
            item.ImageUrl = "/images/black-bars-30-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 12768, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As Telerik.Web.UI.RadComboBoxItem
            Dim item As New Telerik.Web.UI.RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 40 Records"
            item.Value = "40"
            item.ImageUrl = "/images/black-bars-40-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 12907, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As Telerik.Web.UI.RadComboBoxItem
            Dim item As New Telerik.Web.UI.RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 50 Records"
            item.Value = "50"
            item.ImageUrl = "/images/black-bars-50-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 13046, 105, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As Telerik.Web.UI.RadComboBoxItem
            Dim item As New Telerik.Web.UI.RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to All Records"
            item.Value = "0"
            item.ImageUrl = "/images/black-bars-all-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 13185, 106, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control67(__ctrl As Telerik.Web.UI.RadComboBoxItemCollection)
            Dim actionsItem As Telerik.Web.UI.RadComboBoxItem = __BuildControl__control68()
            __ctrl.Add(actionsItem)
            Dim saveItem As Telerik.Web.UI.RadComboBoxItem = __BuildControl__control69()
            __ctrl.Add(saveItem)
            Dim tenItem As Telerik.Web.UI.RadComboBoxItem = __BuildControl__control70()
            __ctrl.Add(tenItem)
            Dim twentyItem As Telerik.Web.UI.RadComboBoxItem = __BuildControl__control71()
            __ctrl.Add(twentyItem)
            Dim thirtyItem As Telerik.Web.UI.RadComboBoxItem = __BuildControl__control72()
            __ctrl.Add(thirtyItem)
            Dim fortyItem As Telerik.Web.UI.RadComboBoxItem = __BuildControl__control73()
            __ctrl.Add(fortyItem)
            Dim fiftyItem As Telerik.Web.UI.RadComboBoxItem = __BuildControl__control74()
            __ctrl.Add(fiftyItem)
            Dim allItem As Telerik.Web.UI.RadComboBoxItem = __BuildControl__control75()
            __ctrl.Add(allItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlGridActionsComboBox1() As Telerik.Web.UI.RadComboBox
            Dim comboBox As New Telerik.Web.UI.RadComboBox()
            GridActionsComboBox1 = comboBox
            comboBox.ApplyStyleSheetSkin(Me)
            comboBox.ID = "GridActionsComboBox1"
            comboBox.Skin = "Metro"
            comboBox.Width = New Unit(160.0, UnitType.Pixel)
            comboBox.AutoPostBack = True
            comboBox.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
            __BuildControl__control67(comboBox.Items)
            Me.__PageInspector_SetTraceData(New Object() {comboBox, Nothing, 12008, 1373, False})
            Return comboBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13381, 26, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGridActions() As HtmlGenericControl
            Dim actionsDiv As New HtmlGenericControl("div")
            GridActions = actionsDiv
            actionsDiv.ID = "GridActions"
            DirectCast(actionsDiv, IAttributeAccessor).SetAttribute("style", "display:inline;")
            Dim leading As LiteralControl = __BuildControl__control66()
            Dim comboBox As Telerik.Web.UI.RadComboBox
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = actionsDiv
            parser.AddParsedSubObject(leading)
            comboBox = __BuildControlGridActionsComboBox1()
            parser.AddParsedSubObject(comboBox)
            trailing = __BuildControl__control76()
            parser.AddParsedSubObject(trailing)
            Me.__PageInspector_SetTraceData(New Object() {actionsDiv, Nothing, 11917, 1496, False})
            Return actionsDiv
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "                   </div>" & vbCrLf &
                "             </td>" & vbCrLf &
                "         </tr>" & vbCrLf &
                "     </table>" & vbCrLf &
                "    </div>" & vbCrLf &
                "    </div>" & vbCrLf &
                "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13413, 108, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim panel As New Telerik.Web.UI.RadAjaxPanel()
            MainPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MainPanel"
            Dim containersLiteral As LiteralControl
            Dim viewButton As LinkButton
            Dim secondSeparator As LiteralControl
            Dim actionsDiv As HtmlGenericControl
            Dim closingLiteral As LiteralControl
            Dim titleImage As WebControls.Image
            Dim introLiteral As LiteralControl
            Dim grid As Telerik.Web.UI.RadGrid
            Dim gridSpacer As LiteralControl
            Dim dataSource As SqlDataSource
            Dim buttonsLiteral As LiteralControl
            Dim addButton As LinkButton
            Dim firstSeparator As LiteralControl
            Dim parser As IParserAccessor
            panel.Width = New Unit(100.0, UnitType.Percentage)
            panel.Height = New Unit(100.0, UnitType.Percentage)
            panel.CssClass = "mainPanel"
            containersLiteral = __BuildControl__control21()
            parser = panel
            parser.AddParsedSubObject(containersLiteral)
            titleImage = __BuildControlImage2()
            parser.AddParsedSubObject(titleImage)
            introLiteral = __BuildControl__control22()
            parser.AddParsedSubObject(introLiteral)
            grid = __BuildControlRadGrid1()
            parser.AddParsedSubObject(grid)
            gridSpacer = __BuildControl__control58()
            parser.AddParsedSubObject(gridSpacer)
            dataSource = __BuildControlSqlDataSource2()
            parser.AddParsedSubObject(dataSource)
            buttonsLiteral = __BuildControl__control61()
            parser.AddParsedSubObject(buttonsLiteral)
            addButton = __BuildControlAddButton1()
            parser.AddParsedSubObject(addButton)
            firstSeparator = __BuildControl__control63()
            parser.AddParsedSubObject(firstSeparator)
            viewButton = __BuildControlViewOSButton()
            parser.AddParsedSubObject(viewButton)
            secondSeparator = __BuildControl__control65()
            parser.AddParsedSubObject(secondSeparator)
            actionsDiv = __BuildControlGridActions()
            parser.AddParsedSubObject(actionsDiv)
            closingLiteral = __BuildControl__control77()
            parser.AddParsedSubObject(closingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 4615, 8929, False})
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13544, 26, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim leading As LiteralControl = __BuildControl__control10()
            Dim scriptManager As Telerik.Web.UI.RadScriptManager
            Dim managerSpacer As LiteralControl
            Dim ajaxManager As Telerik.Web.UI.RadAjaxManager
            Dim outerLiteral As LiteralControl
            Dim panel As Telerik.Web.UI.RadAjaxPanel
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(leading)
            scriptManager = __BuildControlRadScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            managerSpacer = __BuildControl__control11()
            parser.AddParsedSubObject(managerSpacer)
            ajaxManager = __BuildControlRadAjaxManager1()
            parser.AddParsedSubObject(ajaxManager)
            outerLiteral = __BuildControl__control20()
            parser.AddParsedSubObject(outerLiteral)
            panel = __BuildControlMainPanel()
            parser.AddParsedSubObject(panel)
            trailing = __BuildControl__control78()
            parser.AddParsedSubObject(trailing)
            Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 3672, 9905, False})
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 13577, 20, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_hostsoperatingsystems_default_aspx)
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            Me.InitializeCulture()
            Dim doctypeLiteral As LiteralControl = __BuildControl__control2()
            Dim head As HtmlHead
            Dim bodyLiteral As LiteralControl
            Dim form As HtmlForm
            Dim closingLiteral As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(doctypeLiteral)
            head = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            bodyLiteral = __BuildControl__control9()
            parser.AddParsedSubObject(bodyLiteral)
            form = __BuildControlform1()
            parser.AddParsedSubObject(form)
            closingLiteral = __BuildControl__control79()
            parser.AddParsedSubObject(closingLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 812803835
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
