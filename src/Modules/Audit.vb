Imports System.Web

Namespace Passwordstate

    Public Module Audit

        ''' <summary>Writes an audit record of the activity, with the signed-in user and the time.</summary>
        Public Sub AddAuditing(ByVal Activity As String, ByVal Description As String, ByVal PasswordListID As Integer, ByVal PasswordID As Integer)
            Database.Execute("INSERT INTO Auditing (UserID, Activity, Description, PasswordListID, PasswordID, AuditDate) VALUES (@P0, @P1, @P2, @P3, @P4, @P5)", HttpContext.Current.Session("UserID"), Activity, Description, PasswordListID, PasswordID, DateTime.Now)
        End Sub

    End Module

End Namespace
