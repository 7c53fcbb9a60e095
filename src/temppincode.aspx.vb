Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Web.Security
Imports System.Web
Imports System.Web.UI
Imports System.Drawing
Imports Telerik.Web.UI
Imports Passwordstate
Imports Passwordstate.Common
Imports Passwordstate.PasswordList
Imports Passwordstate.Audit

Partial Public Class passwords_auth_temppincode
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Page.IsPostBack = False Then
            ' 1440 minutes is 24 hours, so the session outlives the pin code countdown and this
            ' page can keep posting back.
            Session.Timeout = 1440 
            QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine & ReturnCSSStyling()

            ' An empty BuildNo means the session was not populated by a normal sign-in, so the
            ' user is sent to the site root before any pin code logic runs.
            If Session("BuildNo") = "" Then
                Response.Redirect("/")
            End If

            ' Two preconditions must both hold before a pin code can be sent: an address to send
            ' it to and a mail server. If either is missing, the entry box and button are disabled
            ' and the status line is hidden.
            If Session("TempPinCodeEmailAddress") = "" Then
                LoginLabel.Text = "You have not associated an Temporary Pin Code Email Address with your Passwordstate account. Please go to the screen Preferences, and specify an email address where you would like the Temporary Pin Codes to be sent."
                PinCode.Enabled = false
                LogonButton.Enabled = false
                ' Clearing the client click handler stops the button's browser-side script from
                ' running while it is disabled.
                LogonButton.OnClientClick = Nothing
                LogonButton.CssClass = "stLink2_Disabled"
                StatusLabel.Visible = false
            Else
                If HttpContext.Current.Session("MailServer") = "" Then
                    LoginLabel.Text = "No Email Server has been specified for Passwordstate to use, preventing sending of the Temporary Pin Codes."
                    PinCode.Enabled = false
                    LogonButton.Enabled = false
                    LogonButton.OnClientClick = Nothing
                    LogonButton.CssClass = "stLink2_Disabled"
                    StatusLabel.Visible = false
                Else
                    LoginLabel.Text = "To authenticate with your Temporary Pin Code, please check your registered email address and enter the Pin Code below."
                    ' PinExpiresIn is a working copy of the configured lifetime in minutes. Timer1
                    ' ticks decrement it, for example 5, 4, 3, 2, 1, 0, while TempPinCodeExpires
                    ' keeps the configured value for the email text.
                    Session("PinExpiresIn") = Session("TempPinCodeExpires")
                    StatusLabel.Text = "Your Temporary Pin Code is currently being emailed to '<strong>" & HttpUtility.HtmlEncode(Session("TempPinCodeEmailAddress")) & "</strong>'."
                    ' The email is not sent here. Timer2 fires a later postback that calls
                    ' EmailPinCode, so the page first renders with this "being emailed" message.
                    Timer2.Enabled = true
                End If
            End If

            QueryPasswordListOptions()

            If Session("DialogLogoFileName").ToString() <> "" Then
                Logo.Attributes("src") = "/images/logos/" & Session("DialogLogoFileName").ToString()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the page title and icon from the password list whose ID is in the session. The lookup
    ''' takes an array, so the single ID is wrapped in a one-element array. If several rows come
    ''' back the last one wins, and with no rows the controls keep their markup defaults.
    ''' </summary>
    Sub QueryPasswordListOptions()
        Dim PasswordListTable as datatable
        Dim r As DataRow
        Dim PasswordList(0) As String

        'Get the PasswordListID from the session and put it in an array
        PasswordList(0) = Session("PasswordListID")
        PasswordListTable = QueryPasswordListAccess(PasswordList)

        If PasswordListTable.Rows.Count > 0 Then
            For Each r In PasswordListTable.Rows
                ' The list name is HTML-encoded because the label renders raw markup, and this
                ' encoded text is later reused in the audit messages.
                TitleLabel.Text = HttpUtility.HtmlEncode(r("PasswordList").ToString())
                'If an image isnt specified on the screen Administration -> Password Lists, use images/bullet_key.png
                If r("ImageFileName").ToString() <> "" Then
                    TitleImage.imageurl = "~/images/lookupimages/" & r("ImageFileName").ToString()
                Else 
                    TitleImage.imageurl = "~/images/bullet_key.png"
                End If
            Next
        End If

        PasswordListTable.Dispose()

    End Sub


    ''' <summary>
    ''' Generates a pin code and stores it in the session with its expiry time and a failure
    ''' counter, then emails it. The session values are set before sending. If any step throws, the
    ''' Catch logs and alerts, and Timer3 is never enabled, so no countdown starts.
    ''' </summary>
    Sub EmailPinCode()
        Dim FromAddress As String = ""
        Dim ToAddress As String = ""
        Dim PinCode As String = ""
        Dim MailBody As String

        Timer2.Enabled = false ' Need to disable this timer, so the email isnt send if the user refreshes the page

        Try
            ' The same TempPinCodeLength value is passed as both the minimum and maximum length,
            ' so every pin code has exactly that length.
            PinCode = RandomPassword.Generate(True, False, Session("TempPinCodeLength"), Session("TempPinCodeLength"), False, False, True, False, False, False, "", False, "", 0, 0, "P", "D", 0, "", False, "")
            Session("TemporaryPinCode") = PinCode
            ' For example, with TempPinCodeExpires = "5" and a pin generated at 10:00,
            ' LogonButton_Click rejects it from 10:05 on.
            Session("TemporaryPinCodeExpiresAt") = DateTime.Now.AddMinutes(CInt(Session("TempPinCodeExpires"))) ' the server expires the pin code too, as the timers only run in the browser
            ' Resetting the counter gives each newly emailed pin code a fresh three attempts.
            Session("TemporaryPinCodeFailures") = 0

            FromAddress = HttpContext.Current.Session("MB_SMTPAddress").ToString()
            ToAddress = HttpContext.Current.Session("TempPinCodeEmailAddress").ToString()

            Using SmtpMail As New SmtpClient()
            ' The timeout is in milliseconds, so 300000 is 5 minutes.
            SmtpMail.Timeout = 300000
            SmtpMail.Host = HttpContext.Current.Session("MailServer").ToString()
            ' Port is an Integer, so the session string is converted implicitly. A non-numeric
            ' value throws and ends up in the Catch below.
            SmtpMail.Port = HttpContext.Current.Session("MailServerPort").ToString()

            If HttpContext.Current.Session("MailTLS").ToString() = "True" Then
                SmtpMail.EnableSsl = true
            End If

            If HttpContext.Current.Session("MB_SendViaMB").ToString() = "True" Then
                SmtpMail.UseDefaultCredentials = false
                If HttpContext.Current.Session("MB_DomainName").ToString() <> "" Then
                    SmtpMail.Credentials = New System.Net.NetworkCredential(HttpContext.Current.Session("MB_DomainName").ToString() & "\" & HttpContext.Current.Session("MB_UserName").ToString(), HttpContext.Current.Session("MB_Password").ToString())
                Else
                    SmtpMail.Credentials = New System.Net.NetworkCredential(HttpContext.Current.Session("MB_UserName").ToString(), HttpContext.Current.Session("MB_Password").ToString())
                End If
            End If

            SmtpMail.DeliveryMethod = SmtpDeliveryMethod.Network

            ' The nested Using blocks dispose the message and the SMTP client even when Send
            ' throws.
            Using Message As New MailMessage()
            Message.To.Clear()
            Message.IsBodyHtml = True
            Message.Subject = "Passwordstate Temporary Pin Code - " & Session("TemporaryPinCode")
            ' The requester's IP address is put in the email so the account owner can spot
            ' requests they did not make.
            MailBody = "<span style=""font-family: 'verdana','sans-serif'; font-size: 1em;"">A Temporary Pin Code authentication request has been made using your Passwordstate account, from the IP Address of " & GetIPAddress() & ". "
            MailBody = MailBody & "If you believe this is in error, please ask your Passwordstate Security Administrators to investigate.<br><br>"
            MailBody = MailBody & "Please authenticate using the following details:<br><br>"
            MailBody += "Temporary Pin Code: <strong>" & Session("TemporaryPinCode") & "</strong><br>"
            ' Picks singular or plural wording: "1" gives "1 minute", and "5" gives "5 minutes".
            If Session("TempPinCodeExpires").ToString() = "1" Then
                MailBody += "Pin Code Expires In: <strong>" & Session("TempPinCodeExpires") & " minute</strong> (from the time this email was originally sent).<br><br>"
            Else
                MailBody += "Pin Code Expires In: <strong>" & Session("TempPinCodeExpires") & " minutes</strong> (from the time this email was originally sent).<br><br>"
            End If
            MailBody = MailBody & "Passwordstate " & Session("Version").ToString() & " -  Secure Password Management.<br>"
            MailBody = MailBody & "<a href='" & Session("SiteURL").ToString() & "'>" & Session("SiteURL").ToString() & "</a>"
            MailBody = MailBody & "</span>"

            ' MailAddress throws on a malformed address, which the Catch reports as a mail
            ' settings issue.
            Message.From = new MailAddress(FromAddress)
            Message.To.Add(New MailAddress(ToAddress))
            Message.Body = MailBody

            'Now send the email
            SmtpMail.Send(Message)

            End Using
            End Using

            If Session("PinExpiresIn") = "1" Then
                StatusLabel.Text = "You have <span style=""font-weight: 700; color: #CC0033;"">" & Session("PinExpiresIn") & "</span> minute before the temporary Pin Code expires, at which time you will be redirected to your default home page."
            Else
                StatusLabel.Text = "You have <span style=""font-weight: 700; color: #CC0033;"">" & Session("PinExpiresIn") & "</span> minutes before the temporary Pin Code expires, at which time you will be redirected to your default home page."
            End If
                    
            ' Timer3's tick enables Timer1, and Timer1's ticks drive the per-minute countdown and
            ' the final redirect.
            Timer3.Enabled = true


        Catch ex As Exception
            ' The error is logged without redirecting, so the user stays on the page and sees the
            ' alert.
            Common.AddDebugInfoDataNoRedirect("General Error", "Error Code = " & ex.Message & ", StackTrace = " & ex.StackTrace, "Error")
            RadAjaxManager1.Alert("There is an issue sending emails from Passwordstate. Please ask your Passwordstate Security Administrator(s) if the email settings on the screen Administration -> Passwordstate Administration -> System Settings are correct.")
        End Try

    End Sub

    Protected Sub LogonButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogonButton.Click
        
        If PinCode.Text = "" Then
            StatusLabel.Text = "Status: Pin Code cannot be blank."
            StatusLabel.ForeColor = Color.Red
            ' Timer1 restores the label colour. Its tick also decrements PinExpiresIn.
            Timer1.Enabled = true
        Else
            ' An expired pin is blanked. Because blank input is rejected above, no entry can match
            ' it afterwards.
            If DateTime.Now >= Session("TemporaryPinCodeExpiresAt") Then Session("TemporaryPinCode") = "" ' the pin code has expired
            If Session("TemporaryPinCode").ToString() = PinCode.Text Then ' is the pin code the same as the one that was emailed?
                ' The flag is keyed by password list ID, so authenticating here unlocks only this
                ' list for the rest of the session.
                Session("PasswordListAuthenticated_" & Session("PasswordListID")) = true ' this is to note they have authenticated
                Session("LoginFailureCount") = 0 ' need to reset this incase the account was locked
                AddAuditing("Password List Authentication", Session("FirstName") & " " & Session("Surname") & " (" & Session("UserID") & ") successfully authenticated (Temporary Pin Code) to the Password List called '" & TitleLabel.Text & "'.", Session("PasswordListID"), 0)
            Else
                StatusLabel.Text = "Status: Incorrect Pin Code"
                StatusLabel.ForeColor = Color.Red
                Timer1.Enabled = true
                Session("PasswordListAuthenticated_" & Session("PasswordListID")) = false ' this is to note they have NOT authenticated
                AddAuditing("Password List Authentication", HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") failed to authenticate (Temporary Pin Code) to the Password List called '" & TitleLabel.Text & "'.", Session("PasswordListID"), 0)
                ' For example, the third wrong entry takes the counter from 2 to 3, which blanks
                ' the pin. Further entries all fail until reloading the page sends a new one.
                Session("TemporaryPinCodeFailures") = CInt(Session("TemporaryPinCodeFailures")) + 1
                If Session("TemporaryPinCodeFailures") >= 3 Then
                    Session("TemporaryPinCode") = "" ' too many incorrect attempts, so this pin code can no longer be used
                    StatusLabel.Text = "Status: Incorrect Pin Code. After too many incorrect attempts, please reload this screen to have a new Pin Code emailed."
                End If
            End If
        End If

        ' This check runs after every branch, including a blank entry. A flag already set to true
        ' earlier in the session therefore also redirects.
        If Session("PasswordListAuthenticated_" & Session("PasswordListID")) = true
            ' The original query string is passed through so the passwords page opens the same
            ' list.
            Response.Redirect("/passwords/shared/viewpasswords.aspx?" & Request.QueryString.ToString())
        End If

    End Sub

    ''' <summary>
    ''' Each tick takes one from the minutes remaining. At 0 the pin code is blanked and the browser
    ''' function redirectHomePage is run, while 1 and above refresh the countdown text. For example,
    ''' 2 becomes 1 and shows "1 minute", and the next tick reaches 0 and redirects.
    ''' </summary>
    Protected Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' This timer is for turning the font colour back to black, after displaying an error
        Timer3.Enabled = false ' Need to disable this timer, otherwise the javascript will get executed twice
        ' CInt turns the session value into an Integer. The later comparisons with "0" and "1"
        ' rely on VB converting between that number and the strings.
        Session("PinExpiresIn") = CInt(Session("PinExpiresIn")) - 1
        StatusLabel.ForeColor = Color.Black
        If Session("PinExpiresIn") = "0" Then
            Session("TemporaryPinCode") = ""
            Dim script As String = "redirectHomePage();"
            ScriptManager.RegisterStartupScript(Me, Me.GetType(), "RunJavascript", script, True)
        ElseIf Session("PinExpiresIn") = "1" Then
            StatusLabel.Text = "You have <span style=""font-weight: 700; color: #CC0033;"">" & Session("PinExpiresIn") & "</span> minute before the temporary Pin Code expires, at which time you will be redirected to your default home page."
        Else
            StatusLabel.Text = "You have <span style=""font-weight: 700; color: #CC0033;"">" & Session("PinExpiresIn") & "</span> minutes before the temporary Pin Code expires, at which time you will be redirected to your default home page."
        End If
    End Sub

    ''' <summary>
    ''' EmailPinCode disables Timer2 first, so this tick sends only one email.
    ''' </summary>
    Protected Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick        
        EmailPinCode()
    End Sub

    ''' <summary>
    ''' Starting Timer1 from here begins the countdown after the email send has completed.
    ''' </summary>
    Protected Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer1.Enabled = true
    End Sub

End Class
