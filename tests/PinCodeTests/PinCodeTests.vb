Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' xUnit builds one Site for the whole class and passes it to every test. The database, audit rows
''' and mail folder therefore carry over between tests, which is why the checks use Contains and
''' StartsWith rather than exact row sets.
''' </summary>
Public Class PinCodeTests
    Implements IClassFixture(Of Site)

    Private ReadOnly Site As Site

    Public Sub New(ByVal Site As Site)
        Me.Site = Site
    End Sub

    ''' <summary>Asks for a pin (Timer2) and gives the pin of the mail that it sent.</summary>
    Private Function EmailPin(ByVal Browser As Browser) As String
        ' The new mail is found as the difference between the file lists taken before and after
        ' the postback. Single throws unless exactly one mail arrived, and the regex gives "" when
        ' the mail has no pin.
        Dim Before As String() = Site.Mails()
        Browser.PostBack("Timer2")
        Dim Mail As String = File.ReadAllText(Site.Mails().Except(Before).Single())
        Return Regex.Match(Mail, "Temporary Pin Code: <strong>(\d*)</strong>").Groups(1).Value
    End Function

    ''' <summary>Changes a system setting for one test, whose users sign in after it.</summary>
    Private Sub WithSetting(ByVal Name As String, ByVal Value As String, ByVal Test As Action)
        ' Sign-in copies every SystemSettings row into the session, so only browsers signed in
        ' after the UPDATE see the new value. Finally restores the saved value even when the test
        ' fails, so later tests see the seeded setting.
        Dim Saved As String = Site.Sql("SELECT Value FROM SystemSettings WHERE Name = @P0", Name)
        Site.Sql("UPDATE SystemSettings SET Value = @P1 WHERE Name = @P0", Name, Value)
        Try
            Test()
        Finally
            Site.Sql("UPDATE SystemSettings SET Value = @P1 WHERE Name = @P0", Name, Saved)
        End Try
    End Sub

    <Fact>
    Public Sub Open_ShowsTheListAndThatThePinIsBeingEmailed()
        ' Signs in user 1 to list 1. The first page arms Timer2 at 5000 ms, and its postback sends
        ' the pin mail.
        Dim Browser As Browser = New Browser().SignIn(1, 1)
        Assert.Contains("<span id=""TitleLabel"">Servers &amp; Routers</span>", Browser.Html)
        Assert.Contains("images/lookupimages/server.png", Browser.Html)
        Assert.Contains("<style type=""text/css"">body { font-family: Verdana", Browser.Html)
        Assert.Contains("currently being emailed to '<strong>alice@localhost</strong>'", Browser.Status)
        Assert.Contains("{""enabled"":true,""interval"":5000,""uniqueID"":""Timer2""}", Browser.Html)
    End Sub

    <Fact>
    Public Sub Email_SendsAPinOfTheSettingsLength()
        Dim Browser As Browser = New Browser().SignIn(1, 1)
        ' The anchors make a pin of any other length, or with non-digits, fail.
        Assert.Matches("^\d{6}$", EmailPin(Browser))
        Assert.Contains("#CC0033;"">5</span> minutes before", Browser.Status)
    End Sub

    <Fact>
    Public Sub Logon_WithTheMailedPinOpensTheListAndAudits()
        Dim Browser As Browser = New Browser().SignIn(1, 1)
        Browser.PostBack("LogonButton", EmailPin(Browser))
        ' The redirect stays visible as 302 Found because Browser turns off automatic redirects.
        Assert.Equal(HttpStatusCode.Found, Browser.Response.StatusCode)
        Assert.Equal("/passwords/shared/viewpasswords.aspx?PasswordListID=1", Browser.Response.Headers.Location.OriginalString)
        ' Site.Sql joins a row's columns with "|", so "...|1|0" checks that one row holds list 1
        ' and password 0.
        Assert.Contains("Alice Smith (1) successfully authenticated (Temporary Pin Code) to the Password List called 'Servers &amp; Routers'.|1|0",
                        Site.Sql("SELECT Description, PasswordListID, PasswordID FROM Auditing WHERE UserID = 1"))
    End Sub

    <Fact>
    Public Sub CountDown_ClearsThePinAndSendsTheBrowserHome()
        Dim Browser As Browser = New Browser().SignIn(1, 1)
        Dim Pin As String = EmailPin(Browser)
        ' After the mail, Timer3 fires once at 2000 ms and hands over to Timer1 at 60000 ms. Each
        ' Timer1 tick lowers the minutes shown, from 4 down to 1, and the fifth tick emits the
        ' redirect script. After that the mailed pin is refused.
        Assert.Contains("{""enabled"":true,""interval"":2000,""uniqueID"":""Timer3""}", Browser.Html)
        Browser.PostBack("Timer3")
        Assert.Contains("{""enabled"":true,""interval"":60000,""uniqueID"":""Timer1""}", Browser.Html)
        For Each Left As String In {"4</span> minutes", "3</span> minutes", "2</span> minutes", "1</span> minute before"}
            Browser.PostBack("Timer1")
            Assert.Contains(Left, Browser.Status)
            Assert.DoesNotContain("redirectHomePage();", Browser.Html)
        Next
        Browser.PostBack("Timer1")
        Assert.Contains("redirectHomePage();", Browser.Html)
        Browser.PostBack("LogonButton", Pin)
        Assert.Equal("Status: Incorrect Pin Code", Browser.Status)
        ' The second half fires no timers and waits a real minute with a one-minute expiry, so the
        ' refusal there comes from expiry rather than from the countdown. This makes the test last
        ' at least a minute.
        WithSetting("TempPinCodeExpires", "1",
            Sub()
                Dim NoTimers As Browser = New Browser().SignIn(1, 1)
                Dim Mailed As String = EmailPin(NoTimers)
                Threading.Thread.Sleep(TimeSpan.FromMinutes(1))
                NoTimers.PostBack("LogonButton", Mailed)
                Assert.Equal("Status: Incorrect Pin Code", NoTimers.Status)
            End Sub)
    End Sub

    <Fact>
    Public Sub NotSignedIn_GoesToTheSignIn()
        Dim Browser As New Browser()
        ' No sign-in has happened, so the session holds no UserID. The expected ReturnUrl keeps
        ' only the path, percent-encoded, and drops the query string.
        Browser.Send(New Http.HttpRequestMessage(Http.HttpMethod.Get, Browser.PageUrl & "1"))
        Assert.Equal("/?ReturnUrl=%2fpasswords%2fauth%2ftemppincode.aspx", Browser.Response.Headers.Location.OriginalString)
    End Sub

    <Fact>
    Public Sub NoPinAddressOrNoMailServer_DisablesThePinAndTheButton()
        ' NoAddress signs in before the MailServer change and keeps the seeded server. Both pages
        ' are then checked for the disabled input and button, and for a missing status label.
        Dim NoAddress As Browser = New Browser().SignIn(2, 1)
        Assert.Contains("You have not associated an Temporary Pin Code Email Address", NoAddress.Html)
        WithSetting("MailServer", "",
            Sub()
                Dim NoServer As Browser = New Browser().SignIn(1, 1)
                Assert.Contains("No Email Server has been specified", NoServer.Html)
                For Each Page As Browser In {NoAddress, NoServer}
                    Assert.Contains("name=""PinCode"" disabled=""disabled""", Page.Html)
                    Assert.Contains("<a id=""LogonButton"" class=""aspNetDisabled stLink2_Disabled""", Page.Html)
                    Assert.DoesNotContain("id=""StatusLabel""", Page.Html)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub ListAccess_ShowsTheNameOnlyOfAListTheUserMayOpen()
        ' User 1 opens list 2, which shows the default bullet_key image. The test expects user 2
        ' signed in to list 2 to see an empty title.
        Dim NoImage As Browser = New Browser().SignIn(1, 2)
        Assert.Contains("<span id=""TitleLabel"">Web Sites</span>", NoImage.Html)
        Assert.Contains("images/bullet_key.png", NoImage.Html)
        Assert.Contains("<span id=""TitleLabel""></span>", New Browser().SignIn(2, 2).Html)
    End Sub

    <Fact>
    Public Sub BlankOrWrongPin_IsRefused()
        ' Blank and wrong pins both keep the page (200) and are audited as failures. After three
        ' wrong entries in all, even the mailed pin is still refused.
        Dim Browser As Browser = New Browser().SignIn(1, 2)
        Dim Pin As String = EmailPin(Browser)
        Browser.PostBack("LogonButton", "")
        Assert.Equal("Status: Pin Code cannot be blank.", Browser.Status)
        Browser.PostBack("LogonButton", "wrong")
        Assert.Equal("Status: Incorrect Pin Code", Browser.Status)
        Assert.Equal(HttpStatusCode.OK, Browser.Response.StatusCode)
        Assert.Contains("Alice Smith (1) failed to authenticate (Temporary Pin Code) to the Password List called 'Web Sites'.",
                        Site.Sql("SELECT Description FROM Auditing WHERE PasswordListID = 2"))
        Browser.PostBack("LogonButton", "wrong")
        Browser.PostBack("LogonButton", "wrong")
        Browser.PostBack("LogonButton", Pin)
        Assert.Equal(HttpStatusCode.OK, Browser.Response.StatusCode)
        Assert.StartsWith("Status: Incorrect Pin Code", Browser.Status)
    End Sub

    <Fact>
    Public Sub RefusingMailServer_LeavesADebugRecordAndAnAlert()
        ' Port 1 makes the SMTP connection fail. The page then alerts and writes a DebugInfo row,
        ' read here as Title|Level|Details; StartsWith expects it to be the table's first row.
        WithSetting("MailServerPort", "1",
            Sub()
                Dim Browser As Browser = New Browser().SignIn(1, 1)
                Browser.PostBack("Timer2")
                Assert.Contains("alert(""There is an issue sending emails from", Browser.Html)
                Assert.StartsWith("General Error|Error|Error Code = ", Site.Sql("SELECT Title, Level, Details FROM DebugInfo"))
            End Sub)
    End Sub
End Class
