' Stand-in for the rest of the application, which this part doesn't hold: its sign-in ("/"), which fills the session
' the way the application's sign-in does, without a password check, and its password list screen
' (/passwords/shared/viewpasswords.aspx), which only says whether the session is authenticated to the list.
Imports System.Web
Imports System.Web.SessionState
Imports Passwordstate

Public Class SignInHandler
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim UserID As String = context.Request("UserID")
        Dim Message As String = ""
        If UserID <> "" Then
            Dim Users As DataTable = Database.Query("SELECT UserID, FirstName, Surname, TempPinCodeEmailAddress FROM Users WHERE UserID = @P0", UserID)
            If Users.Rows.Count > 0 Then
                context.Session.Clear()
                For Each Setting As DataRow In Database.Query("SELECT Name, Value FROM SystemSettings").Rows
                    context.Session(Setting("Name").ToString()) = Setting("Value").ToString()
                Next
                For Each Column As DataColumn In Users.Columns
                    context.Session(Column.ColumnName) = Users.Rows(0)(Column).ToString()
                Next
                context.Session("LoginFailureCount") = 0
                context.Session("TemporaryPinCode") = ""
                context.Session("PasswordListID") = context.Request("PasswordListID")
                Dim ReturnUrl As String = context.Request("ReturnUrl")
                If ReturnUrl = "" Then
                    ReturnUrl = "/passwords/auth/temppincode.aspx"
                End If
                context.Response.Redirect(ReturnUrl & "?PasswordListID=" & HttpUtility.UrlEncode(context.Request("PasswordListID")))
                Return
            End If
            Message = "<p>There is no user with the UserID '" & HttpUtility.HtmlEncode(UserID) & "'.</p>"
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><h1>Sign in</h1>" & Message &
            "<form method=""post"" action=""/""><input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(context.Request("ReturnUrl")) & """ />" &
            "<p><label>UserID <input name=""UserID"" /></label></p><p><label>PasswordListID <input name=""PasswordListID"" /></label></p>" &
            "<p><input type=""submit"" value=""Sign in"" /></p></form></body></html>")
    End Sub

End Class

Public Class ViewPasswordsHandler
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim PasswordListID As String = context.Request.QueryString("PasswordListID")
        If context.Session("PasswordListAuthenticated_" & PasswordListID) = True Then
            context.Response.ContentType = "text/html"
            context.Response.Write("<!DOCTYPE html><html><head><title>Password list</title></head><body><p>The session is authenticated to the password list " & HttpUtility.HtmlEncode(PasswordListID) & ".</p></body></html>")
        Else
            context.Response.Redirect("/passwords/auth/temppincode.aspx?" & context.Request.QueryString.ToString())
        End If
    End Sub

End Class
