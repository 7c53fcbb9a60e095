' Stand-in for what Mono's System.Web.UI.Timer lacks: in an asynchronous postback ASP.NET's Timer sends its state,
' [enabled, interval], to its timer in the browser as a data item, and Mono's sends nothing; so the page sends it.
Partial Public Class passwords_auth_temppincode

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        MyBase.OnPreRender(e)
        Dim Manager As System.Web.UI.ScriptManager = System.Web.UI.ScriptManager.GetCurrent(Me)
        If Manager.IsInAsyncPostBack Then
            For Each Timer As System.Web.UI.Timer In {Timer1, Timer2, Timer3}
                Manager.RegisterDataItem(Timer, "[" & Timer.Enabled.ToString().ToLower() & "," & Timer.Interval & "]", True)
            Next
        End If
    End Sub

End Class
