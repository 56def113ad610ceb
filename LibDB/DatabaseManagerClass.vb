''' <summary>
''' One connection to the MariaDB server. Its connection string is "AccountingDatabase" in the
''' program's App.config.
''' </summary>
Public Class DatabaseManagerClass
    Private Connection As MySqlConnection = Nothing
    Private Transaction As MySqlTransaction = Nothing

    Public Function OpenDatabaseConnection(ByRef err As String) As Boolean
        Try
            Connection = New MySqlConnection(ConfigurationManager.ConnectionStrings("AccountingDatabase").ConnectionString)
            Connection.Open()
            Return True
        Catch ex As Exception
            err = ex.Message
            Connection = Nothing
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Starts a transaction for the statements that follow: CommitTransaction keeps them, and
    ''' closing the connection before it undoes them.
    ''' </summary>
    Public Function BeginTransaction(ByRef err As String) As Boolean
        Try
            Transaction = Connection.BeginTransaction()
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

    Public Function CommitTransaction(ByRef err As String) As Boolean
        Try
            Transaction.Commit()
            Transaction = Nothing
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

    ' Closing rolls back a transaction that was not committed.
    Public Function CloseDatabase(ByRef err As String) As Boolean
        Try
            Transaction = Nothing
            If Connection IsNot Nothing Then Connection.Close()
            Connection = Nothing
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

    ' The values in args are bound in order to @0, @1, ...
    Private Function CreateCommand(sql As String, args() As Object) As MySqlCommand
        Dim cmd As New MySqlCommand(sql, Connection, Transaction)
        For i As Integer = 0 To args.Length - 1
            cmd.Parameters.AddWithValue("@" & i, args(i))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Runs a statement and returns the number of rows it touched; throws when it fails.
    ''' </summary>
    Public Function ExecuteSQL(sql As String, ParamArray args() As Object) As Integer
        Using cmd As MySqlCommand = CreateCommand(sql, args)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Runs a query and returns its rows; throws when it fails.
    ''' </summary>
    Public Function GetDataTable(sql As String, ParamArray args() As Object) As DataTable
        Dim dt As New DataTable()
        Using cmd As MySqlCommand = CreateCommand(sql, args)
            Using reader As MySqlDataReader = cmd.ExecuteReader()
                dt.Load(reader)
            End Using
        End Using
        Return dt
    End Function
End Class
