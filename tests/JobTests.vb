''' <summary>
''' One test a job: the window shown so that its Load runs, its fields set, its button clicked.
''' </summary>
Public Class JobTests
    Inherits DatabaseTest

    <Fact>
    Public Sub AddAccountStoresItWithBalanceAndNotes()
        Using window As New AddAccountWindow()
            window.Show()
            window.TextBox1.Text = "Ann"
            window.TextBox2.Text = "12.50"
            window.TextBox3.Text = "savings"
            ' Button2 saves in this window; the stored 12.5 shows the text "12.50" read as a
            ' decimal.
            window.Button2.PerformClick()
            Assert.Equal(DialogResult.OK, window.DialogResult)
        End Using
        Dim ann As AccountsClass = LoadAccount(db, "Ann")
        Assert.Equal(12.5D, ann.AccountBalance)
        Assert.Equal("savings", ann.AccountNotes)
    End Sub

    <Fact>
    Public Sub EditAccountStoresNameAndNotesButNotBalance()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 10)
        Using window As New AddAccountWindow With {.Mode = "Edit", .AccountEdit = ann}
            window.Show()
            Assert.Equal("Ann", window.TextBox1.Text)
            window.TextBox1.Text = "Anna"
            ' Text in the balance box is ignored on edit: the balance below stays 10, since only
            ' name and notes are saved.
            window.TextBox2.Text = "999"
            window.TextBox3.Text = "moved"
            window.Button2.PerformClick()
            Assert.Equal(DialogResult.OK, window.DialogResult)
        End Using
        Dim anna As AccountsClass = LoadAccount(db, "Anna")
        ' The same id shows the row was updated in place, not inserted again.
        Assert.Equal(ann.AccountID, anna.AccountID)
        Assert.Equal("moved", anna.AccountNotes)
        Assert.Equal(10D, anna.AccountBalance)
    End Sub

    <Fact>
    Public Sub DepositStoresReceiptWithoutSourceAndRaisesDestination()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 10)
        Using window As New DepositMoneyWindow()
            window.Show()
            window.txReceiptNumber.Text = "D1"
            window.cbAccount.Text = "Ann"
            window.txAmount.Text = "5"
            window.Button1.PerformClick()
            Assert.Equal(DialogResult.OK, window.DialogResult)
        End Using
        Dim receipt As DataRow = Receipts(db).Rows(0)
        ' A deposit stores -1 as its source.
        Assert.Equal(-1, receipt("sourceaccountid"))
        Assert.Equal(ann.AccountID, receipt("destinationaccountid"))
        ' 10 opening plus 5 deposited.
        Assert.Equal(15D, LoadAccount(db, "Ann").AccountBalance)
    End Sub

    <Fact>
    Public Sub DrawStoresReceiptWithoutDestinationAndLowersSource()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 10)
        Using window As New DrawMoneyWindow()
            window.Show()
            window.txReceiptNumber.Text = "W1"
            window.cbAccount.Text = "Ann"
            window.txAmount.Text = "4"
            window.Button1.PerformClick()
            Assert.Equal(DialogResult.OK, window.DialogResult)
        End Using
        Dim receipt As DataRow = Receipts(db).Rows(0)
        Assert.Equal(ann.AccountID, receipt("sourceaccountid"))
        Assert.Equal(-1, receipt("destinationaccountid"))
        ' 10 opening minus 4 drawn.
        Assert.Equal(6D, LoadAccount(db, "Ann").AccountBalance)
    End Sub

    <Fact>
    Public Sub MoveChangesBothBalancesByTheAmount()
        AddAccount(db, "Ann", 10)
        AddAccount(db, "Bob", 1)
        Using window As New MoveMoneyWindow()
            window.Show()
            window.txReceiptNumber.Text = "M1"
            window.sourceAccount.Text = "Ann"
            window.destinationAccount.Text = "Bob"
            window.txAmount.Text = "3"
            window.Button1.PerformClick()
            Assert.Equal(DialogResult.OK, window.DialogResult)
        End Using
        ' Ann 10 - 3 = 7 and Bob 1 + 3 = 4.
        Assert.Equal(7D, LoadAccount(db, "Ann").AccountBalance)
        Assert.Equal(4D, LoadAccount(db, "Bob").AccountBalance)
    End Sub

    <Fact>
    Public Sub EditReceiptReplacesItAndRecomputesBalances()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 10)
        Dim bob As AccountsClass = AddAccount(db, "Bob", 0)
        AddReceipt(db, "M1", "2026-01-05", 3, ann, bob)
        Dim old_receipt As ReceiptClass = LoadReceipt(db, Receipts(db).Rows(0))

        Using window As New MoveMoneyWindow With {.Mode = "Edit", .OldReceipt = old_receipt}
            window.Show()
            Assert.Equal("Bob", window.destinationAccount.Text)
            window.txAmount.Text = "7"
            window.Button1.PerformClick()
            Assert.Equal(DialogResult.OK, window.DialogResult)
        End Using
        Dim receipt As DataRow = Assert.Single(Receipts(db).Rows.Cast(Of DataRow))
        ' A single row with a new id shows the edit deletes the old receipt and inserts a new one.
        Assert.NotEqual(old_receipt.ReceiptID, receipt("receiptid"))
        Assert.Equal(7D, CDec(receipt("receiptamount")))
        ' Recomputed from the receipt date: Ann 10 - 7 = 3, Bob 0 + 7 = 7.
        Assert.Equal(3D, CDec(receipt("sourcebalanceafter")))
        Assert.Equal(7D, CDec(receipt("destinationbalanceafter")))
        Assert.Equal(3D, LoadAccount(db, "Ann").AccountBalance)
    End Sub

    <Fact>
    Public Sub EditWhoseInsertFailsKeepsTheOldReceipt()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 10)
        Dim bob As AccountsClass = AddAccount(db, "Bob", 0)
        AddReceipt(db, "D1", "2026-01-05", 5, Nothing, ann)
        AddReceipt(db, "W1", "2026-01-06", 2, ann, Nothing)
        AddReceipt(db, "M1", "2026-01-07", 3, ann, bob)
        Dim old_receipts As ReceiptClass() = Receipts(db).Rows.Cast(Of DataRow).Select(Function(r) LoadReceipt(db, r)).ToArray()
        ' Longer than the receipt number column, so the insert after the delete fails.
        Dim too_long As New String("9"c, 51)

        Using window As New DepositMoneyWindow With {.Mode = "Edit", .OldReceipt = old_receipts(0)}
            window.Show()
            window.txReceiptNumber.Text = too_long
            ' ClickClosingMessageBox returns the caption of the box the click shows.
            Assert.Equal("Error", ClickClosingMessageBox(window.Button1))
        End Using
        Using window As New DrawMoneyWindow With {.Mode = "Edit", .OldReceipt = old_receipts(1)}
            window.Show()
            window.txReceiptNumber.Text = too_long
            Assert.Equal("Error", ClickClosingMessageBox(window.Button1))
        End Using
        Using window As New MoveMoneyWindow With {.Mode = "Edit", .OldReceipt = old_receipts(2)}
            window.Show()
            window.txReceiptNumber.Text = too_long
            Assert.Equal("Error", ClickClosingMessageBox(window.Button1))
        End Using

        ' The same ids in the same order show that, in all three windows, the failed insert left
        ' the old receipt in place.
        Assert.Equal(old_receipts.Select(Function(r) r.ReceiptID), Receipts(db).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("receiptid"))))
        ' 10 + 5 - 2 - 3 = 10, the balance the three receipts gave.
        Assert.Equal(10D, LoadAccount(db, "Ann").AccountBalance)
    End Sub

    <Fact>
    Public Sub SecondEditOfTheSameReceiptIsRefused()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 10)
        AddReceipt(db, "W1", "2026-01-05", 2, ann, Nothing)
        Dim old_receipt As ReceiptClass = LoadReceipt(db, Receipts(db).Rows(0))

        ' Both windows load the same receipt before either saves.
        Using first As New DrawMoneyWindow With {.Mode = "Edit", .OldReceipt = old_receipt},
              second As New DrawMoneyWindow With {.Mode = "Edit", .OldReceipt = old_receipt}
            first.Show()
            second.Show()
            first.txAmount.Text = "3"
            first.Button1.PerformClick()
            Assert.Equal(DialogResult.OK, first.DialogResult)
            second.txAmount.Text = "4"
            ' After the first edit replaced the receipt, the second window's old receipt is gone,
            ' so its save shows an error.
            Assert.Equal("Error", ClickClosingMessageBox(second.Button1))
        End Using

        Assert.Equal(3D, CDec(Assert.Single(Receipts(db).Rows.Cast(Of DataRow))("receiptamount")))
        ' Only the first edit counts: 10 - 3 = 7.
        Assert.Equal(7D, LoadAccount(db, "Ann").AccountBalance)
    End Sub

    <Fact>
    Public Sub RefreshButtonsShowWhatWasWrittenBehindTheirBack()
        Using main As ApplicationMainWindow = SignIn()
            ' The grids are filled at sign-in from the emptied database; rows written afterwards
            ' appear only after a refresh.
            Assert.Equal(0, main.AccountsDataGridView.Rows.Count)
            Dim ann As AccountsClass = AddAccount(db, "Ann", 10)
            AddReceipt(db, "D1", "2026-01-05", 5, Nothing, ann)

            ' Button3 refreshes only the accounts grid, so the receipts grid stays empty until
            ' Button8 on TabPage2.
            main.Button3.PerformClick()
            Assert.Equal("Ann", main.AccountsDataGridView.Rows(0).Cells("accountholdername").Value)
            Assert.Equal(0, main.ReceiptsDataGridView.Rows.Count)
            main.TabControl1.SelectedTab = main.TabPage2
            main.Button8.PerformClick()
            Assert.Equal("D1", main.ReceiptsDataGridView.Rows(0).Cells("receiptnumber").Value)
        End Using
    End Sub

End Class
