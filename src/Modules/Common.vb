Imports System.Web

Namespace Passwordstate

    Public Module Common

        ''' <summary>Sends the browser to the sign-in, which brings it back to Path, when the session holds no signed-in user.</summary>
        Public Sub QuerySessionStatus(ByVal Path As String)
            If Convert.ToString(HttpContext.Current.Session("UserID")) = "" Then
                HttpContext.Current.Response.Redirect("/?ReturnUrl=" & HttpUtility.UrlEncode(Path))
            End If
        End Sub

        ''' <summary>The site's styling from the system setting CSSStyling, as a style element, or "" where it is blank.</summary>
        Public Function ReturnCSSStyling() As String
            Dim Settings As DataTable = Database.Query("SELECT Value FROM SystemSettings WHERE Name = @P0", "CSSStyling")
            Dim Styling As String = ""
            If Settings.Rows.Count > 0 Then
                Styling = Settings.Rows(0)("Value").ToString()
            End If
            If Styling = "" Then
                Return ""
            End If
            Return "<style type=""text/css"">" & Styling & "</style>"
        End Function

        ''' <summary>Writes a debug-info record with the time, and sends nobody anywhere.</summary>
        Public Sub AddDebugInfoDataNoRedirect(ByVal Title As String, ByVal Details As String, ByVal Level As String)
            Database.Execute("INSERT INTO DebugInfo (Title, Details, Level, DebugDate) VALUES (@P0, @P1, @P2, @P3)", Title, Details, Level, DateTime.Now)
        End Sub

        Public Function GetIPAddress() As String
            Return HttpContext.Current.Request.UserHostAddress
        End Function

    End Module

End Namespace
