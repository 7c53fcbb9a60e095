' Stand-in for Control.ValidateRequestMode, which Mono's System.Web lacks: the compiled page's FrameworkInitialize sets it,
' and the page's request validation is off through web.config as well.
Partial Public Class passwords_auth_temppincode

    Public Shadows Property ValidateRequestMode As System.Web.UI.ValidateRequestMode

End Class
