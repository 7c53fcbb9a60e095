Imports System.Web

Namespace Passwordstate

    Public Module PasswordList

        ''' <summary>The name (PasswordList) and ImageFileName of those of the given lists that the signed-in user has access to.</summary>
        Public Function QueryPasswordListAccess(ByVal PasswordListIDs() As String) As DataTable
            ' The user ID is always @P0, so the list IDs start at @P1. For the IDs {"3", "7"},
            ' Placeholders becomes "@P1, @P2" and Values becomes {UserID, "3", "7"}.
            Dim Values As New List(Of Object) From {HttpContext.Current.Session("UserID")}
            Dim Placeholders As New List(Of String)
            For Each PasswordListID As String In PasswordListIDs
                Placeholders.Add("@P" & Values.Count)
                Values.Add(PasswordListID)
            Next
            ' Only the generated placeholder names are spliced into the SQL; the list IDs
            ' themselves travel as parameters. A list with no access row for the user gives no
            ' row.
            Return Database.Query("SELECT PasswordLists.PasswordList, PasswordLists.ImageFileName FROM PasswordLists INNER JOIN PasswordListAccess ON PasswordListAccess.PasswordListID = PasswordLists.PasswordListID WHERE PasswordListAccess.UserID = @P0 AND PasswordLists.PasswordListID IN (" & String.Join(", ", Placeholders) & ")", Values.ToArray())
        End Function

    End Module

End Namespace
