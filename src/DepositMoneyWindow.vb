' A Windows Forms dialog that records a deposit receipt for an account, or replaces an existing
' receipt when Mode is "Edit". The caller sets Mode and, for editing, OldReceipt before showing
' the dialog. Load fills the account list and, in edit mode, fills the fields from OldReceipt.
' Saving validates the input, finds the account by holder name, and then, in one transaction,
' deletes the old receipt, inserts the new one and recalculates receipts from the earliest
' affected date. DialogResult tells the caller whether anything was saved.
Imports [Lib].DB

Public Class DepositMoneyWindow
    ' Edit mode is "Add" or "Edit"
    Public Mode As String = "Add"

    ' You can use this field in edit mode to load the data of the old receipt
    Public OldReceipt As ReceiptClass

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it and reports Cancel to the caller.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub DepositMoneyWindow_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Each handler opens its own connection and closes it in Finally, so no connection stays
        ' open between events.
        Dim Database As New DatabaseManagerClass
        Dim Err As String = ""

        Try
            If (Not Database.OpenDatabaseConnection(Err)) Then
                MessageBox.Show("Can not open database" & vbCrLf & Err, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
                Return
            End If

            ' Load the List of accounts
            Dim dt As DataTable = AccountsClass.GetDataTable(Database, Err)
            If (dt Is Nothing) Then Throw New Exception(Err)

            For i As Integer = 0 To dt.Rows.Count - 1
                ' Only holder names are listed, and saving later finds the account again by that
                ' name rather than by ID.
                cbAccount.Items.Add(dt.Rows(i)("accountholdername"))
            Next

            If (Me.Mode = "Edit") Then
                Button1.Text = "Update"
                txReceiptNumber.Text = OldReceipt.ReceiptNumber
                ' ReceiptDate is text in the yyyy-MM-dd form that saving writes: characters 0-3
                ' are the year, 5-6 the month and 8-9 the day. Visual Basic converts each
                ' substring to an integer implicitly.
                dteReceiptDate.Value = New DateTime(OldReceipt.ReceiptDate.Substring(0, 4), OldReceipt.ReceiptDate.Substring(5, 2), OldReceipt.ReceiptDate.Substring(8, 2))

                Dim Account As New AccountsClass
                If (Not Account.LoadFromDatabaseByAccountID(Database, OldReceipt.DestinationAccountID, Err)) Then
                    MessageBox.Show("Can not load account" & vbCrLf & Err, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
                    Return
                End If

                ' Setting Text selects the list item with the same holder name.
                cbAccount.Text = Account.AccountHolderName
                txAmount.Text = OldReceipt.ReceiptAmount
            End If

        Catch ex As Exception
            MessageBox.Show("Unexpected error" & vbCrLf & Err, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Finally
            Database.CloseDatabase(Err)
        End Try

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' All input checks run before any database work, so invalid input never opens a
        ' connection.
        If (txReceiptNumber.Text.Trim = "") Then
            MessageBox.Show("You should enter a receipt number", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        If (cbAccount.Text = "") Then
            MessageBox.Show("You should select an account", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim Amount As Decimal = 0
        If (Not Decimal.TryParse(txAmount.Text, Amount)) Then
            MessageBox.Show("Invalid money amount.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        ElseIf (Amount <= 0) Then
            MessageBox.Show("Invalid money amount.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim Receipt As New DB.ReceiptClass()
        ' The form asks for no source account, so -1 is stored in its place.
        Receipt.SourceAccountID = -1
        Receipt.ReceiptAmount = Amount
        Receipt.ReceiptNumber = txReceiptNumber.Text.Trim()
        ' This is the same fixed-width, zero-padded format that Load parses, so plain string
        ' comparison orders these dates correctly.
        Receipt.ReceiptDate = Format(dteReceiptDate.Value, "yyyy-MM-dd")

        Dim Database As New DB.DatabaseManagerClass()
        Dim Err As String = ""
        Try
            If (Not Database.OpenDatabaseConnection(Err)) Then Throw New Exception(Err)

            Dim Account As New AccountsClass
            If (Not Account.LoadFromDatabaseByAccountHolderName(Database, cbAccount.Text, Err)) Then Throw New Exception(Err)

            Receipt.DestinationAccountID = Account.AccountID
            Dim MinDate As String = Receipt.ReceiptDate
            ' Nothing below is kept unless all of it succeeds.
            If (Not Database.BeginTransaction(Err)) Then Throw New Exception(Err)

            If (Me.Mode = "Edit") Then
                'delete old receipt; no row deleted means it was edited or removed meanwhile
                If (Database.ExecuteSQL("delete from receipts where receiptid=@0", New Object() {OldReceipt.ReceiptID}) = 0) Then Throw New Exception("The receipt does not exist.")

                ' If an edit moves a receipt later, recalculation must start from the old, earlier
                ' date, because balances from that date on lost the old receipt's effect.
                If (MinDate > OldReceipt.ReceiptDate) Then MinDate = OldReceipt.ReceiptDate
            End If

            If (Not Receipt.InsertIntoDatabase(Database, Err, False)) Then Throw New Exception(Err)

            ' This runs after the delete and the insert, so the recalculation sees the new receipt
            ' and no longer sees the old one.
            If (Not AccountsClass.RecalculateReceipts(Database, MinDate, Err, True)) Then Throw New Exception(Err)

            If (Not Database.CommitTransaction(Err)) Then Throw New Exception(Err)

            ' The window closes only on success; after an error it stays open for correction, and
            ' closing the connection undoes what was written.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MessageBox.Show("Could not open database connection.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Return still runs the Finally block, which closes the connection.
            Return
        Finally
            Database.CloseDatabase(Err)
        End Try


    End Sub
End Class
