Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>
    Public Class passwords_auth_temppincode_aspx
        Inherits Global.passwords_auth_temppincode
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __fileDependencies As Object

        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/passwords/auth/temppincode.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/passwords/auth/temppincode.aspx"
                dependencies(1) = "~/passwords/auth/temppincode.aspx.vb"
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

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & vbCrLf &
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 142, 129, True})
            Return __ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim helperClass As System.Type = System.Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperClass IsNot Nothing Then
                Return helperClass.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & vbCrLf &
                "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 359, 49, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlLink = New System.Web.UI.HtmlControls.HtmlLink()
            __ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 446, 81, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/jquery-1.12.4.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf &
                "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 527, 172, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control6() As System.Web.UI.HtmlControls.HtmlTitle
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlTitle = New System.Web.UI.HtmlControls.HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 699, 15, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControllitHead() As System.Web.UI.WebControls.Literal
            Dim __ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            Me.litHead = __ctrl
            __ctrl.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 716, 43, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "    <style type=""text/css"">" & vbCrLf &
                "    html, body, form" & vbCrLf &
                "    {" & vbCrLf &
                "        height: 100%;" & vbCrLf &
                "        margin: 0;" & vbCrLf &
                "        padding: 0;" & vbCrLf &
                "        overflow: hidden;" & vbCrLf &
                "    }" & vbCrLf &
                "    " & vbCrLf &
                "    #centered" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 500px;" & vbCrLf &
                "        height: 300px;" & vbCrLf &
                "        position: absolute;" & vbCrLf &
                "        top: 50%;" & vbCrLf &
                "        left: 50%;" & vbCrLf &
                "        margin: -200px auto auto -250px; /* text-align: center; */" & vbCrLf &
                "    }" & vbCrLf &
                "   " & vbCrLf &
                "</style>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 759, 391, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "<script type=""text/javascript"" language=""javascript"">" & vbCrLf &
                vbCrLf &
                "    function pageLoad() {" & vbCrLf &
                "        //Hide the loading panel" & vbCrLf &
                "        if (find('shell_frame'))" & vbCrLf &
                "            if (typeof top.frames['shell_frame'].HideLoadingPanel == 'function')" & vbCrLf &
                "                top.frames['shell_frame'].HideLoadingPanel();" & vbCrLf &
                vbCrLf &
                "        document.getElementById('PinCode').focus();" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function find(what) {" & vbCrLf &
                "        for (var i = 0; i < top.frames.length; i++) {" & vbCrLf &
                "            if (top.frames[i].name == what)" & vbCrLf &
                "                return true;" & vbCrLf &
                "        }" & vbCrLf &
                "        return false;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function clickLogonButton() {" & vbCrLf &
                "        window.location.href = document.getElementById('LogonButton').href; //.click() doesn't work in Firefox and Chrome, so had to replace with this" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function redirectHomePage() {" & vbCrLf &
                "        top.location.href = '/';" & vbCrLf &
                "    }" & vbCrLf &
                "</script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1206, 846, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim __ctrl As Telerik.Web.UI.RadCodeBlock = New Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock1 = __ctrl
            __ctrl.ID = "RadCodeBlock1"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control8()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1150, 925, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlHead = New System.Web.UI.HtmlControls.HtmlHead("head")
            Me.Head1 = __ctrl
            __ctrl.ID = "Head1"
            Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlLink = Me.__BuildControl__control4()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As System.Web.UI.LiteralControl = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTitle = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As System.Web.UI.WebControls.Literal = Me.__BuildControllitHead()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Telerik.Web.UI.RadCodeBlock = Me.__BuildControlRadCodeBlock1()
            __parser.AddParsedSubObject(__ctrl6)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 408, 1676, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2084, 14, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2130, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim __ctrl As Telerik.Web.UI.RadScriptManager = New Telerik.Web.UI.RadScriptManager()
            Me.RadScriptManager1 = __ctrl
            __ctrl.ID = "RadScriptManager1"
            __ctrl.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2136, 119, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2255, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTimer1() As System.Web.UI.Timer
            Dim __ctrl As System.Web.UI.Timer = New System.Web.UI.Timer()
            Me.Timer1 = __ctrl
            __ctrl.ID = "Timer1"
            __ctrl.Interval = 60000
            __ctrl.Enabled = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2261, 73, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2334, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTimer2() As System.Web.UI.Timer
            Dim __ctrl As System.Web.UI.Timer = New System.Web.UI.Timer()
            Me.Timer2 = __ctrl
            __ctrl.ID = "Timer2"
            __ctrl.Interval = 5000
            __ctrl.Enabled = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2340, 72, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2412, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTimer3() As System.Web.UI.Timer
            Dim __ctrl As System.Web.UI.Timer = New System.Web.UI.Timer()
            Me.Timer3 = __ctrl
            __ctrl.ID = "Timer3"
            __ctrl.Interval = 2000
            __ctrl.Enabled = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2418, 72, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "       ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2490, 9, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control18() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "StatusLabel"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control17(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control18()
            __ctrl.Add(__ctrl1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control16() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "Timer1"
            Me.__BuildControl__control17(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control21() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "StatusLabel"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control20(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control21()
            __ctrl.Add(__ctrl1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control19() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "Timer2"
            Me.__BuildControl__control20(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control24() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "StatusLabel"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control23(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control24()
            __ctrl.Add(__ctrl1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control22() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "Timer3"
            Me.__BuildControl__control23(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control27() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "StatusLabel"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control26(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control27()
            __ctrl.Add(__ctrl1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control25() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "LogonButton"
            Me.__BuildControl__control26(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control16()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control19()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control22()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control25()
            __ctrl.Add(__ctrl4)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim __ctrl As Telerik.Web.UI.RadAjaxManager = New Telerik.Web.UI.RadAjaxManager()
            Me.RadAjaxManager1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadAjaxManager1"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__BuildControl__control15(__ctrl.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2499, 1121, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "    <br />" & vbCrLf &
                "    <br />" & vbCrLf &
                "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3620, 34, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "        <span class=""corner_tr""></span><span class=""corner_tl""></span><span class=""corner_br"">" & vbCrLf &
                "        </span><span class=""corner_bl""></span><span class=""knob"" style=""left: 20px; display: none;"">" & vbCrLf &
                "        </span>" & vbCrLf &
                "        <div class=""bd"">" & vbCrLf &
                "            <div class=""colmask blogstyle"" style=""padding: 5px; padding-left: 15px;"">" & vbCrLf &
                "                <div style=""margin-top: 5px; margin-left: 20px;"">" & vbCrLf &
                "                    <table style=""width: 430px;"">" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td>" & vbCrLf &
                "                                <table style=""width: 430px;"">" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td style=""text-align: right; vertical-align: top;"">" & vbCrLf &
                "                                        <div style=""float: right;"" class=""title"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3765, 826, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLogo() As System.Web.UI.HtmlControls.HtmlImage
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlImage = New System.Web.UI.HtmlControls.HtmlImage()
            Me.Logo = __ctrl
            __ctrl.ID = "Logo"
            __ctrl.Src = "/images/logos/dialog_logo.png"
            __ctrl.Alt = ""
            __ctrl.Border = 0
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4591, 86, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("<br />" & vbCrLf &
                "                                        Temporary Pin Code Authentication</div>" & vbCrLf &
                "                                    </td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td valign=""top"">" & vbCrLf &
                "                                       ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4677, 303, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "                                                <div class=""title"">" & vbCrLf &
                "                                                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5036, 123, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTitleImage() As System.Web.UI.WebControls.Image
            Dim __ctrl As System.Web.UI.WebControls.Image = New System.Web.UI.WebControls.Image()
            Me.TitleImage = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TitleImage"
            __ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.Baseline
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5159, 66, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("&nbsp;&nbsp;")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5225, 12, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlTitleLabel() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.TitleLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TitleLabel"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5237, 54, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control33() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</div>" & vbCrLf &
                "                                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5291, 52, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRadCodeBlock3() As Telerik.Web.UI.RadCodeBlock
            Dim __ctrl As Telerik.Web.UI.RadCodeBlock = New Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock3 = __ctrl
            __ctrl.ID = "RadCodeBlock3"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control31()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As System.Web.UI.WebControls.Image = Me.__BuildControlTitleImage()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control32()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As System.Web.UI.WebControls.Label = Me.__BuildControlTitleLabel()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control33()
            __parser.AddParsedSubObject(__ctrl5)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4980, 386, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control34() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "                                        <div class=""horizontal_dotted_line"" style=""width: 400px;""></div>" & vbCrLf &
                "                                        <div style=""text-align: left; padding-top: 5px; padding-left: 0px;"">" & vbCrLf &
                "                                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5366, 262, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLoginLabel() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.LoginLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "LoginLabel"
            __ctrl.Visible = True
            __ctrl.Text = ""
            __ctrl.Height = New System.Web.UI.WebControls.Unit(15.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5628, 89, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control35() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "                                            <br />" & vbCrLf &
                "                                            <br /><br />" & vbCrLf &
                "                                            <table cellpadding=""0"" cellspacing=""0"" style=""padding-left: 20px;"">" & vbCrLf &
                "                                            <tr>" & vbCrLf &
                "                                                <td style=""width: 75px; height: 27px;""><strong>Pin Code</strong></td>" & vbCrLf &
                "                                                <td>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5717, 446, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlPinCode() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.PinCode = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PinCode"
            __ctrl.Width = New System.Web.UI.WebControls.Unit(220.0R, System.Web.UI.WebControls.UnitType.Pixel)
            __ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            __ctrl.AutoCompleteType = System.Web.UI.WebControls.AutoCompleteType.Disabled
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeydown", "if (event.keyCode == 13) { clickLogonButton(); return false; }")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6163, 209, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control36() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("&nbsp;&nbsp; " & vbCrLf &
                "                                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6372, 63, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlLogonButton() As System.Web.UI.WebControls.LinkButton
            Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            Me.LogonButton = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "LogonButton"
            __ctrl.CssClass = "stLink2"
            __ctrl.Text = "Logon"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-top: 0px;")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6435, 122, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control37() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf &
                "                                            </tr>" & vbCrLf &
                "                                            </table>" & vbCrLf &
                "                                            <br />" & vbCrLf &
                "                                        </div>" & vbCrLf &
                "                                    </td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td valign=""top"" style=""text-align: center; padding-top: 15px;"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6557, 474, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control38() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("Status: Awaiting Login")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7097, 22, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlStatusLabel() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.StatusLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "StatusLabel"
            __ctrl.Visible = True
            __ctrl.Text = ""
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control38()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7031, 100, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control39() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf &
                "                                    </td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                                </table>" & vbCrLf &
                "                        </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                </div>" & vbCrLf &
                "            </div>" & vbCrLf &
                "        </div>" & vbCrLf &
                "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7131, 278, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlScreenOptions() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.ScreenOptions = __ctrl
            __ctrl.ID = "ScreenOptions"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-left: 20px; display: block; width: 500px; height: 320px;")
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control29()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlImage = Me.__BuildControlLogo()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control30()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Telerik.Web.UI.RadCodeBlock = Me.__BuildControlRadCodeBlock3()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control34()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As System.Web.UI.WebControls.Label = Me.__BuildControlLoginLabel()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control35()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As System.Web.UI.WebControls.TextBox = Me.__BuildControlPinCode()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As System.Web.UI.LiteralControl = Me.__BuildControl__control36()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As System.Web.UI.WebControls.LinkButton = Me.__BuildControlLogonButton()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As System.Web.UI.LiteralControl = Me.__BuildControl__control37()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As System.Web.UI.WebControls.Label = Me.__BuildControlStatusLabel()
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As System.Web.UI.LiteralControl = Me.__BuildControl__control39()
            __parser.AddParsedSubObject(__ctrl13)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3654, 3761, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7415, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.RadScriptManager = Me.__BuildControlRadScriptManager1()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As System.Web.UI.Timer = Me.__BuildControlTimer1()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As System.Web.UI.Timer = Me.__BuildControlTimer2()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As System.Web.UI.Timer = Me.__BuildControlTimer3()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As System.Web.UI.LiteralControl = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As Telerik.Web.UI.RadAjaxManager = Me.__BuildControlRadAjaxManager1()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As System.Web.UI.LiteralControl = Me.__BuildControl__control28()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlScreenOptions()
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As System.Web.UI.LiteralControl = Me.__BuildControl__control40()
            __parser.AddParsedSubObject(__ctrl13)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2098, 5330, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7428, 18, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlTree(ByVal __ctrl As passwords_auth_temppincode_aspx)
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            Me.InitializeCulture()
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As System.Web.UI.LiteralControl = Me.__BuildControl__control3()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlHead = Me.__BuildControlHead1()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As System.Web.UI.LiteralControl = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As System.Web.UI.LiteralControl = Me.__BuildControl__control41()
            __parser.AddParsedSubObject(__ctrl6)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.ValidateRequestMode = System.Web.UI.ValidateRequestMode.Disabled
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -149799383
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
