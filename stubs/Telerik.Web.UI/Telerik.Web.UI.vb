' Stand-in for the commercial Telerik.Web.UI control library, which no registry serves.
' It holds only what the page calls: a code block container, a script manager on ASP.NET AJAX's own,
' and an AJAX manager that makes its settings' controls post back asynchronously, updating only their updated
' controls, and shows alerts in the browser.
Imports System.Collections.ObjectModel
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    ''' <summary>A container that renders its child controls as they are.</summary>
    Public Class RadCodeBlock
        Inherits Control
    End Class

    ''' <summary>ASP.NET AJAX's ScriptManager, which the page's timers need.</summary>
    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxManager
        Inherits WebControl

        Private ReadOnly _ajaxSettings As New AjaxSettingsCollection()

        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property AjaxSettings As AjaxSettingsCollection
            Get
                Return _ajaxSettings
            End Get
        End Property

        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            MyBase.OnInit(e)
            AddHandler Page.InitComplete, AddressOf AjaxifyControls
        End Sub

        ''' <summary>
        ''' Registers each setting's control for asynchronous postbacks, and moves each updated control into an update panel
        ''' of its own, in its place, once all controls are initialized and before their view state loads.
        ''' </summary>
        Private Sub AjaxifyControls(ByVal sender As Object, ByVal e As EventArgs)
            For Each Setting As AjaxSetting In AjaxSettings
                ScriptManager.GetCurrent(Page).RegisterAsyncPostBackControl(Page.FindControl(Setting.AjaxControlID))
                For Each Updated As AjaxUpdatedControl In Setting.UpdatedControls
                    Dim Control As Control = Page.FindControl(Updated.ControlID)
                    If Not TypeOf Control.Parent.Parent Is UpdatePanel Then
                        Dim Panel As New UpdatePanel With {.ID = Updated.ControlID & "Panel", .RenderMode = UpdatePanelRenderMode.Inline}
                        Control.Parent.Controls.AddAt(Control.Parent.Controls.IndexOf(Control), Panel)
                        Panel.ContentTemplateContainer.Controls.Add(Control)
                    End If
                Next
            Next
        End Sub

        ''' <summary>Shows the message in the browser, in a startup script.</summary>
        Public Sub Alert(ByVal message As String)
            ScriptManager.RegisterStartupScript(Page, GetType(RadAjaxManager), "RadAjaxManagerAlert", "alert(" & HttpUtility.JavaScriptStringEncode(message, True) & ");", True)
        End Sub
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String

        Private ReadOnly _updatedControls As New AjaxUpdatedControlsCollection()

        Public ReadOnly Property UpdatedControls As AjaxUpdatedControlsCollection
            Get
                Return _updatedControls
            End Get
        End Property
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collection(Of AjaxSetting)
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collection(Of AjaxUpdatedControl)
    End Class

End Namespace
