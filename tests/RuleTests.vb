''' <summary>
''' The rules that the jobs rest on.
''' </summary>
Public Class RuleTests
    Inherits DatabaseTest

    ''' <summary>
    ''' One balance per receipt in date order: the source's balance after it when set, else the
    ''' destination's; each receipt here touches one account.
    ''' </summary>
    Private Function AfterBalances() As Decimal()
        Return Receipts(db).Rows.Cast(Of DataRow).Select(Function(r) CDec(If(IsDBNull(r("sourcebalanceafter")), r("destinationbalanceafter"), r("sourcebalanceafter")))).ToArray()
    End Function

    <Fact>
    Public Sub RecalculateReceiptsRedoesReceiptsAfterAnEarlierOne()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 100)
        AddReceipt(db, "D1", "2026-01-05", 10, Nothing, ann)
        AddReceipt(db, "D2", "2026-01-20", 50, Nothing, ann)
        Assert.Equal({110D, 160D}, AfterBalances())

        ' Dated between the two deposits, so recalculating from 2026-01-10 starts at 100 + 10 =
        ' 110.
        AddReceipt(db, "W1", "2026-01-10", 20, ann, Nothing)

        ' 110 is unchanged, then 110 - 20 = 90 and 90 + 50 = 140.
        Assert.Equal({110D, 90D, 140D}, AfterBalances())
        Assert.Equal(140D, LoadAccount(db, "Ann").AccountBalance)
    End Sub

    <Fact>
    Public Sub EditMovingReceiptLaterRedoesReceiptsBetweenTheDates()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 0)
        AddReceipt(db, "D1", "2026-01-10", 100, Nothing, ann)
        AddReceipt(db, "W1", "2026-01-20", 30, ann, Nothing)
        AddReceipt(db, "D2", "2026-01-30", 10, Nothing, ann)
        Dim old_receipt As ReceiptClass = LoadReceipt(db, Receipts(db).Rows(0))

        Using window As New DepositMoneyWindow With {.Mode = "Edit", .OldReceipt = old_receipt}
            window.Show()
            ' D1 moves from 2026-01-10 to 2026-01-25, behind W1.
            window.dteReceiptDate.Value = New Date(2026, 1, 25)
            window.Button1.PerformClick()
            Assert.Equal(DialogResult.OK, window.DialogResult)
        End Using

        Assert.Equal({"W1", "D1", "D2"}, Receipts(db).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("receiptnumber"))).ToArray())
        ' W1 is now first: 0 - 30 = -30, then +100 = 70 and +10 = 80.
        Assert.Equal({-30D, 70D, 80D}, AfterBalances())
        Assert.Equal(80D, LoadAccount(db, "Ann").AccountBalance)
    End Sub

    <Fact>
    Public Sub UpdateInDatabaseRefusesStaleVersionAndLeavesRowUnchanged()
        Dim first As AccountsClass = AddAccount(db, "Ann", 10)
        ' Both objects hold the same version until the first update raises the stored one.
        Dim second As AccountsClass = LoadAccount(db, "Ann")
        Dim err As String = ""
        first.AccountNotes = "first"
        Assert.True(first.UpdateInDatabase(db, err, True), err)

        second.AccountHolderName = "Bob"
        ' second still has the old version, so no row matches and nothing is written.
        Assert.False(second.UpdateInDatabase(db, err, True))
        Assert.NotEqual("", err)
        Dim stored As AccountsClass = LoadAccount(db, "Ann")
        Assert.Equal("first", stored.AccountNotes)
        Assert.Equal(first.AccountVersion, stored.AccountVersion)
    End Sub

    <Fact>
    Public Sub PerformUserLoginRefusesWrongPasswordWithReason()
        Dim err As String = ""
        ' "admin" is the user that OpenCleanDatabase keeps.
        Assert.Null(UsersClass.PerformUserLogin(db, "admin", "wrong", err))
        Assert.NotEqual("", err)
    End Sub

    <Fact>
    Public Sub SecondAccountWithSameHolderNameIsRefused()
        AddAccount(db, "Ann", 10)
        Dim twin As New AccountsClass With {.AccountHolderName = "Ann", .AccountBalance = 5}
        Dim err As String = ""
        Assert.False(twin.InsertIntoDatabase(db, err, True))
        Assert.NotEqual("", err)
        ' The first account's balance of 10 is untouched by the refused insert.
        Assert.Equal(10D, LoadAccount(db, "Ann").AccountBalance)
    End Sub

End Class
