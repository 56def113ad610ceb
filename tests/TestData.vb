''' <summary>
''' What the tests share: the test database emptied of accounts and receipts, rows added through
''' Lib.DB, and the main window signed in as the program does it.
''' </summary>
Friend Module TestData

    ' The first user of the schema stays, so the program can still sign in.
    Function OpenCleanDatabase() As DatabaseManagerClass
        Dim db As New DatabaseManagerClass
        Dim err As String = ""
        Assert.True(db.OpenDatabaseConnection(err), err)
        db.ExecuteSQL("delete from receipts")
        db.ExecuteSQL("delete from accounts")
        Return db
    End Function

    Function AddAccount(db As DatabaseManagerClass, name As String, balance As Decimal) As AccountsClass
        Dim account As New AccountsClass With {.AccountHolderName = name, .AccountBalance = balance}
        Dim err As String = ""
        Assert.True(account.InsertIntoDatabase(db, err, True), err)
        Return LoadAccount(db, name)
    End Function

    Function LoadAccount(db As DatabaseManagerClass, name As String) As AccountsClass
        Dim account As New AccountsClass
        Dim err As String = ""
        Assert.True(account.LoadFromDatabaseByAccountHolderName(db, name, err), err)
        Return account
    End Function

    ' Stores a receipt and redoes the balances from its date, as the money windows do.
    Sub AddReceipt(db As DatabaseManagerClass, number As String, receipt_date As String, amount As Decimal, source As AccountsClass, destination As AccountsClass)
        Dim receipt As New ReceiptClass With {.ReceiptNumber = number, .ReceiptDate = receipt_date, .ReceiptAmount = amount,
            .SourceAccountID = If(source Is Nothing, -1, source.AccountID),
            .DestinationAccountID = If(destination Is Nothing, -1, destination.AccountID)}
        Dim err As String = ""
        Assert.True(receipt.InsertIntoDatabase(db, err, True), err)
        Assert.True(AccountsClass.RecalculateReceipts(db, receipt_date, err, True), err)
    End Sub

    Function Receipts(db As DatabaseManagerClass) As DataTable
        Return db.GetDataTable("select * from receipts order by receiptdate, receiptid")
    End Function

    ' Loads the receipt of a row of Receipts(db).
    Function LoadReceipt(db As DatabaseManagerClass, row As DataRow) As ReceiptClass
        Dim receipt As New ReceiptClass
        Assert.True(receipt.LoadReceiptByReceiptID(db, row("receiptid"), ""))
        Return receipt
    End Function

    ' Runs start while a timer waits for the first visible form that matches, and answers it.
    Private Sub RunAnswering(matches As Func(Of Form, Boolean), answer As Action(Of Form), start As Action)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim shown As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso matches(f))
                    If shown IsNot Nothing Then
                        timer.Stop()
                        answer(shown)
                    End If
                End Sub
            timer.Start()
            start()
        End Using
    End Sub

    ' Clicks the button and closes the message box that the click shows; returns the box's caption.
    Function ClickClosingMessageBox(button As Button) As String
        Dim caption As String = Nothing
        RunAnswering(Function(f) f.GetType().Name = "MessageBoxForm",
                     Sub(f)
                         caption = f.Text
                         f.Close()
                     End Sub,
                     AddressOf button.PerformClick)
        Return caption
    End Function

    ' Shows the main window and answers its login dialog with the first user.
    Function SignIn() As ApplicationMainWindow
        Dim main As New ApplicationMainWindow()
        RunAnswering(Function(f) TypeOf f Is ApplicationLoginWindow,
                     Sub(f)
                         Dim login As ApplicationLoginWindow = f
                         login.txUserName.Text = "admin"
                         login.txPassword.Text = "admin"
                         login.Button1.PerformClick()
                     End Sub,
                     AddressOf main.Show)
        Return main
    End Function

End Module

''' <summary>
''' A test class whose every test starts on the emptied test database.
''' </summary>
Public MustInherit Class DatabaseTest
    Implements IDisposable

    Protected ReadOnly db As DatabaseManagerClass = OpenCleanDatabase()

    Public Sub Dispose() Implements IDisposable.Dispose
        db.CloseDatabase("")
    End Sub
End Class
