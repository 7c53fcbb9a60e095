' Stand-in for the commercial Telerik.Web.UI control library, which no registry serves.
' It holds only what the page calls: a code block container, a script manager on ASP.NET AJAX's own,
' and an AJAX manager that keeps its settings and shows alerts in the browser.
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
