''' <summary>
''' Holds the signed-in user's id and name; PerformUserLogin builds one from the users row whose
''' name and password hash match.
''' </summary>
Public Class UsersClass
    Public UserID As Integer = -1
    Public UserName As String = ""

    ''' <summary>
    ''' Returns the user whose name and password match, or Nothing with the reason in err.
    ''' </summary>
    Public Shared Function PerformUserLogin(db As DatabaseManagerClass, login As String, password As String, ByRef err As String) As UsersClass
        Try
            ' The server hashes the password with SHA-256 and compares it with userpassword, and a
            ' wrong name and a wrong password get the same message.
            Dim dt As DataTable = db.GetDataTable("select userid, username from users where username=@0 and userpassword=sha2(@1, 256)", login, password)
            If dt.Rows.Count = 0 Then
                err = "Wrong user name or password."
                Return Nothing
            End If
            Dim user As New UsersClass
            user.UserID = dt.Rows(0)("userid")
            user.UserName = dt.Rows(0)("username")
            Return user
        Catch ex As Exception
            err = ex.Message
            Return Nothing
        End Try
    End Function
End Class
