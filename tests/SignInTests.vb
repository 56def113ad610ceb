''' <summary>
''' Signs in as the first user through the login dialog and checks that both grids show rows written
''' before the main window opened; the account balance is 10 + 5 = 15 after the deposit.
''' </summary>
Public Class SignInTests
    Inherits DatabaseTest

    <Fact>
    Public Sub SigningInWithTheFirstUserFillsBothGrids()
        Dim ann As AccountsClass = AddAccount(db, "Ann", 10)
        AddReceipt(db, "D1", "2026-01-05", 5, Nothing, ann)

        Using main As ApplicationMainWindow = SignIn()
            Assert.Equal("admin", main.LoggedUser.UserName)
            Assert.Equal("Ann", main.AccountsDataGridView.Rows(0).Cells("accountholdername").Value)
            Assert.Equal(15D, CDec(main.AccountsDataGridView.Rows(0).Cells("accountbalance").Value))
            Assert.Equal("D1", main.ReceiptsDataGridView.Rows(0).Cells("receiptnumber").Value)
            Assert.Equal("Ann", main.ReceiptsDataGridView.Rows(0).Cells("destinationaccount").Value)
        End Using
    End Sub

End Class
