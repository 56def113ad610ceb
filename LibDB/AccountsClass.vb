''' <summary>
''' Holds one account row in public fields and moves it to and from the accounts table through
''' DatabaseManagerClass, reporting each failure as a False or Nothing result with the message in
''' err instead of throwing. The load methods fill every field from one row, so an object is loaded
''' before UpdateInDatabase, whose where clause needs the stored id and version. Current balances
''' are only ever written at insert and by RecalculateReceipts, which rebuilds them from the opening
''' balances plus receipts; inserting a receipt is therefore followed by a recalculation from its
''' date.
''' </summary>
Public Class AccountsClass
    ''' <summary>
    ''' -1 marks an object not loaded yet; InsertIntoDatabase neither writes nor sets it, so a new
    ''' account's id is known only after loading it by holder name.
    ''' </summary>
    Public AccountID As Integer = -1
    Public AccountHolderName As String = ""
    Public AccountBalance As Decimal = 0
    Public AccountNotes As String = ""
    Public AccountVersion As Integer = 1

    ''' <summary>
    ''' Stores a new account; the balance entered is both its opening and its current balance.
    ''' No rights scheme exists, so suppress_rights changes nothing.
    ''' </summary>
    Public Function InsertIntoDatabase(db As DatabaseManagerClass, ByRef err As String, suppress_rights As Boolean) As Boolean
        Try
            ' @1 is bound once and fills both balance columns, so 12.50 entered gives opening and
            ' current balance 12.50; a second account with an existing holder name is refused by
            ' the database and its message lands in err.
            db.ExecuteSQL("insert into accounts (accountholdername, accountopeningbalance, accountbalance, accountnotes) values (@0, @1, @1, @2)", AccountHolderName, AccountBalance, AccountNotes)
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves the holder name and notes only when AccountVersion still matches the stored one, and
    ''' raises the version.
    ''' </summary>
    Public Function UpdateInDatabase(db As DatabaseManagerClass, ByRef err As String, suppress_rights As Boolean) As Boolean
        Try
            ' A result of 0 means no row had both this id and this version, whether another save
            ' came first or the id is unknown; accountbalance is never written here, so edits
            ' cannot change a balance.
            If db.ExecuteSQL("update accounts set accountholdername=@0, accountnotes=@1, accountversion=accountversion+1 where accountid=@2 and accountversion=@3", AccountHolderName, AccountNotes, AccountID, AccountVersion) = 0 Then
                err = "The account was changed by another user. Load it again."
                Return False
            End If
            ' Keeps the object in step with the stored row so it can be saved again: loaded at 1,
            ' the row becomes 2 and so does the field.
            AccountVersion += 1
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

    Public Function LoadFromDatabaseByAccountID(db As DatabaseManagerClass, account_id As Integer, ByRef err As String) As Boolean
        Return LoadFromDatabase(db, "accountid", account_id, err)
    End Function

    Public Function LoadFromDatabaseByAccountHolderName(db As DatabaseManagerClass, holder_name As String, ByRef err As String) As Boolean
        Return LoadFromDatabase(db, "accountholdername", holder_name, err)
    End Function

    Private Function LoadFromDatabase(db As DatabaseManagerClass, column As String, value As Object, ByRef err As String) As Boolean
        Try
            Dim dt As DataTable = db.GetDataTable("select accountid, accountholdername, accountbalance, accountnotes, accountversion from accounts where " & column & "=@0", value)
            If dt.Rows.Count = 0 Then
                err = "The account does not exist."
                Return False
            End If
            Dim row As DataRow = dt.Rows(0)
            AccountID = row("accountid")
            AccountHolderName = row("accountholdername")
            AccountBalance = row("accountbalance")
            ' Notes may be NULL in the table and become "", so the field is never Nothing.
            AccountNotes = If(IsDBNull(row("accountnotes")), "", row("accountnotes"))
            AccountVersion = row("accountversion")
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

    Public Shared Function GetDataTable(db As DatabaseManagerClass, ByRef err As String) As DataTable
        Try
            Return db.GetDataTable("select accountid, accountholdername, accountbalance, accountnotes from accounts order by accountholdername")
        Catch ex As Exception
            err = ex.Message
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Redoes, in date then receiptid order, the balances after every receipt dated from_date or
    ''' later, starting each account from its balance just before from_date, and stores each
    ''' account's resulting current balance.
    ''' </summary>
    Public Shared Function RecalculateReceipts(dbm As DatabaseManagerClass, from_date As String, ByRef err As String, suppress_rights As Boolean) As Boolean
        Try
            Dim balances As New Dictionary(Of Integer, Decimal)
            ' Start balance per account is its opening balance plus receipts into it minus
            ' receipts out of it strictly before from_date; coalesce makes an account with no such
            ' receipts start at its opening balance.
            For Each row As DataRow In dbm.GetDataTable("select a.accountid, a.accountopeningbalance" &
                    " + coalesce((select sum(receiptamount) from receipts where destinationaccountid=a.accountid and receiptdate<@0), 0)" &
                    " - coalesce((select sum(receiptamount) from receipts where sourceaccountid=a.accountid and receiptdate<@0), 0) as balance" &
                    " from accounts a", from_date).Rows
                balances(row("accountid")) = row("balance")
            Next

            ' Receipts on the same date are applied in receiptid order.
            For Each row As DataRow In dbm.GetDataTable("select receiptid, receiptamount, sourceaccountid, destinationaccountid from receipts where receiptdate>=@0 order by receiptdate, receiptid", from_date).Rows
                ' A side stays DBNull when its id, such as -1, is no key of the accounts loaded
                ' above, so a deposit stores no source balance and a draw no destination balance.
                Dim source_after As Object = DBNull.Value
                Dim destination_after As Object = DBNull.Value
                If balances.ContainsKey(row("sourceaccountid")) Then
                    balances(row("sourceaccountid")) -= row("receiptamount")
                    source_after = balances(row("sourceaccountid"))
                End If
                If balances.ContainsKey(row("destinationaccountid")) Then
                    balances(row("destinationaccountid")) += row("receiptamount")
                    destination_after = balances(row("destinationaccountid"))
                End If
                dbm.ExecuteSQL("update receipts set sourcebalanceafter=@0, destinationbalanceafter=@1 where receiptid=@2", source_after, destination_after, row("receiptid"))
            Next

            ' Example: Ann opens at 100 with +10 on 2026-01-05 and +50 on 2026-01-20; a -20 dated
            ' 2026-01-10 and a run from that date start at 110, give 90 then 140, and store 140.
            For Each account_id As Integer In balances.Keys
                dbm.ExecuteSQL("update accounts set accountbalance=@0 where accountid=@1", balances(account_id), account_id)
            Next
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function
End Class
