Imports System.IO
Imports Microsoft.Data.Sqlite
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>An instance of the site, started by the start command on ports of its own, with a fresh database and Maildir.</summary>
Public Class Site
    Implements IDisposable

    ''' <summary>
    ''' Browser builds its base address from this constant, so two Sites cannot run at once on one
    ''' machine.
    ''' </summary>
    Public Const Port As Integer = 18080
    ''' <summary>
    ''' A GUID in "N" form gives each instance its own folder. The start script gets it as
    ''' STATE_DIR, and Sql and Mails read the database and Maildir under it.
    ''' </summary>
    Public ReadOnly StateDir As String = Path.Combine(Path.GetTempPath(), "pincode-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Start As Process

    Public Sub New()
        Dim Root As String = AppContext.BaseDirectory
        ' Walks up from the test binaries' folder until it reaches the folder holding the start
        ' script.
        Do Until File.Exists(Path.Combine(Root, "start"))
            Root = Path.GetDirectoryName(Root)
        Loop
        Dim Info As New ProcessStartInfo("bash", Path.Combine(Root, "start"))
        Info.Environment("PORT") = Port.ToString()
        Info.Environment("SMTP_PORT") = "12525"
        Info.Environment("STATE_DIR") = StateDir
        Start = Process.Start(Info)
        Using Client As New HttpClient()
            ' Polls "/" up to 600 times, one second apart, and returns on the first 200. It stops
            ' at once if the script exits. Refused connections surface from .Result as
            ' AggregateException and are ignored until the site listens.
            For Attempt As Integer = 1 To 600
                If Start.HasExited Then Throw New Exception("The start command ended with " & Start.ExitCode)
                Try
                    If Client.GetAsync("http://127.0.0.1:" & Port & "/").Result.StatusCode = HttpStatusCode.OK Then Return
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(1000)
            Next
        End Using
        ' Kill(True) ends the whole process tree, so no site is left holding the port after a
        ' timeout.
        Start.Kill(True)
        Throw New TimeoutException("The site did not answer")
    End Sub

    ''' <summary>Runs SQL with the values @P0, @P1, ... on the site's database, and gives its rows, their values joined by "|".</summary>
    Public Function Sql(ByVal Statement As String, ByVal ParamArray Values() As Object) As String
        ' Opens the site's own SQLite file directly, with the same @P0, @P1 naming as the site's
        ' Database module. Rows are joined by line feeds and columns by "|": the row (5, "x")
        ' gives "5|x", and no rows gives "".
        Using Connection As New SqliteConnection("Data Source=" & Path.Combine(StateDir, "site", "App_Data", "passwords.db")), Command As SqliteCommand = Connection.CreateCommand()
            Connection.Open()
            Command.CommandText = Statement
            For i As Integer = 0 To Values.Length - 1
                Command.Parameters.AddWithValue("@P" & i, Values(i))
            Next
            Dim Rows As New List(Of String)
            Using Reader As SqliteDataReader = Command.ExecuteReader()
                While Reader.Read()
                    Rows.Add(String.Join("|", Enumerable.Range(0, Reader.FieldCount).Select(Function(Field) Reader(Field))))
                End While
            End Using
            Return String.Join(vbLf, Rows)
        End Using
    End Function

    Public Function Mails() As String()
        ' Each delivered mail is a file in the Maildir's new folder, which is how EmailPin spots
        ' the new one.
        Return Directory.GetFiles(Path.Combine(StateDir, "mail", "new"))
    End Function

    ''' <summary>
    ''' Waits for the killed processes to end before deleting StateDir, so no running process still
    ''' holds its files.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Start.Kill(True)
        Start.WaitForExit()
        Directory.Delete(StateDir, True)
    End Sub
End Class

''' <summary>Drives the site as a browser does: its cookies, and postbacks with the page's hidden fields.</summary>
Public Class Browser
    ''' <summary>
    ''' Automatic redirects are off so tests can check 302 responses and their Location. The cookie
    ''' container keeps this Browser's session cookie, so each Browser is a session of its own.
    ''' </summary>
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri("http://127.0.0.1:" & Site.Port)}
    Public Const PageUrl As String = "/passwords/auth/temppincode.aspx?PasswordListID="
    Public Html As String = ""
    Public Response As HttpResponseMessage
    ''' <summary>
    ''' Remembered by SignIn so that every PostBack returns to the same list's page.
    ''' </summary>
    Private ListID As Integer

    ''' <summary>Signs in through the stand-in and opens the pin page that it leads to.</summary>
    Public Function SignIn(ByVal UserID As Integer, ByVal PasswordListID As Integer) As Browser
        ListID = PasswordListID
        ' Posts the sign-in form, which redirects to the pin page with the list ID. The second
        ' Send follows that Location by hand.
        Send(New HttpRequestMessage(HttpMethod.Post, "/") With {.Content = New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"UserID", UserID}, {"PasswordListID", PasswordListID}})})
        Send(New HttpRequestMessage(HttpMethod.Get, Response.Headers.Location))
        Return Me
    End Function

    Public Sub Send(ByVal Request As HttpRequestMessage)
        ' Blocks on .Result. Html is replaced on every send, so PostBack and Status always work
        ' from the latest page.
        Response = Client.SendAsync(Request).Result
        Html = Response.Content.ReadAsStringAsync().Result
    End Sub

    Public Sub PostBack(ByVal EventTarget As String, Optional ByVal PinCode As String = Nothing)
        Dim Fields As New Dictionary(Of String, String)
        ' Carries over the hidden fields whose names start with two underscores, in the attribute
        ' order ASP.NET renders. Values are HTML-decoded because they arrive attribute-encoded.
        For Each Field As Match In Regex.Matches(Html, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            Fields(Field.Groups(1).Value) = WebUtility.HtmlDecode(Field.Groups(2).Value)
        Next
        ' As the page's __doPostBack would, names the control that raises the event: a timer's ID
        ' for its tick, or LogonButton.
        Fields("__EVENTTARGET") = EventTarget
        If PinCode IsNot Nothing Then Fields("PinCode") = PinCode
        Send(New HttpRequestMessage(HttpMethod.Post, PageUrl & ListID) With {.Content = New FormUrlEncodedContent(Fields)})
    End Sub

    Public ReadOnly Property Status As String
        Get
            ' The lazy match runs to the first </span> that is followed by an optional second
            ' </span> and then </td>. Inner spans such as the coloured minutes therefore stay in
            ' the result, and so does an inline update panel's span around the label. Gives ""
            ' when there is no label.
            Return Regex.Match(Html, "<span id=""StatusLabel""[^>]*>(.*?)</span>(</span>)?\s*</td>", RegexOptions.Singleline).Groups(1).Value
        End Get
    End Property
End Class
