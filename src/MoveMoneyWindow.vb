' A dialog that records a transfer of money between two accounts as a receipt, or edits an
' existing one. On load it fills both account lists with holder names and, when Mode is "Edit",
' fills the fields from OldReceipt, so the caller sets both before showing it. On confirm it
' validates the input and turns the chosen names back into account IDs. Then, in one transaction,
' it deletes the old receipt when editing, inserts the new one and recalculates receipts from the
' earliest affected date. Each handler opens its own connection and closes it in Finally.
Imports [Lib].DB

Public Class MoveMoneyWindow
    ''' <summary>
    ''' Only the exact value "Edit" switches both handlers to edit behaviour; any other value, the
    ''' default "Add" included, just inserts a new receipt.
    ''' </summary>
    Public Mode As String = "Add"
    ''' <summary>
    ''' Must be set when Mode is "Edit", since both Load and Save read its ID, date, accounts and
    ''' amount.
    ''' </summary>
    Public OldReceipt As ReceiptClass

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it, and the caller sees Cancel with nothing
    ''' saved.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub MoveMoneyWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dbm As New DatabaseManagerClass
        Dim err As String = ""
        Try
            If dbm.OpenDatabaseConnection(err) = False Then
                MessageBox.Show("Can not open database" & vbCrLf & err, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                DialogResult = DialogResult.Cancel
                Close()
                Exit Sub
            End If
            Dim dt As DataTable = AccountsClass.GetDataTable(dbm, err)
            If dt Is Nothing Then
                Throw New Exception(err)
            End If
            ' Both lists receive the same holder names in the same order. Save resolves the chosen
            ' text back to an account by holder name, not by ID.
            For i As Integer = 0 To dt.Rows.Count - 1
                sourceAccount.Items.Add(dt.Rows(i).Item("accountholdername"))
                destinationAccount.Items.Add(dt.Rows(i).Item("accountholdername"))
            Next
            If Mode = "Edit" Then
                Button1.Text = "Update"
                txReceiptNumber.Text = OldReceipt.ReceiptNumber
                ' ReceiptDate is text in yyyy-MM-dd form, as Save writes it, so characters 0–3,
                ' 5–6 and 8–9 give year, month and day.
                Dim receiptDate As New Date(CInt(OldReceipt.ReceiptDate.Substring(0, 4)), _
                                            CInt(OldReceipt.ReceiptDate.Substring(5, 2)), _
                                            CInt(OldReceipt.ReceiptDate.Substring(8, 2)))
                dteReceiptDate.Value = receiptDate
                Dim sa As New AccountsClass
                ' The receipt stores account IDs but the form shows names, so each ID is loaded to
                ' get its holder name. If either lookup fails, the dialog is cancelled.
                If sa.LoadFromDatabaseByAccountID(dbm, OldReceipt.SourceAccountID, err) = False Then
                    MessageBox.Show("Can not load account" & vbCrLf & err, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    DialogResult = DialogResult.Cancel
                    Close()
                    Exit Sub
                End If
                Dim da As New AccountsClass
                If da.LoadFromDatabaseByAccountID(dbm, OldReceipt.DestinationAccountID, err) = False Then
                    MessageBox.Show("Can not load account" & vbCrLf & err, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    DialogResult = DialogResult.Cancel
                    Close()
                    Exit Sub
                End If
                sourceAccount.Text = sa.AccountHolderName
                destinationAccount.Text = da.AccountHolderName
                txAmount.Text = CStr(OldReceipt.ReceiptAmount)
            End If
        Catch ex As Exception
            ' Any exception during loading, including a missing accounts table, cancels and closes
            ' the dialog.
            MessageBox.Show("Unexpected error" & vbCrLf & err, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DialogResult = DialogResult.Cancel
            Close()
        Finally
            ' This runs on every exit path, the early Exit Sub returns included, so each load
            ' closes its connection.
            dbm.CloseDatabase(err)
        End Try

    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure, which leaves the dialog open for
    ''' correction.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txReceiptNumber.Text.Trim = "" Then
            MessageBox.Show("You should enter a receipt number", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If sourceAccount.Text = "" Then
            MessageBox.Show("You should select the source account", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If destinationAccount.Text = "" Then
            MessageBox.Show("You should select the destination account", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Accounts are compared by displayed name, so two entries with the same text count as the
        ' same account.
        If sourceAccount.Text = destinationAccount.Text Then
            MessageBox.Show("The source and destination accounts can not be the same.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim amount As Decimal = 0
        If Decimal.TryParse(txAmount.Text, amount) = False Then
            MessageBox.Show("Invalid money amount.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' TryParse accepts zero and negative numbers, so only strictly positive amounts get past
        ' this check.
        If amount <= 0 Then
            MessageBox.Show("Invalid money amount.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim rcp As New ReceiptClass
        ' This is overwritten after the destination name is resolved below.
        rcp.DestinationAccountID = -1
        rcp.ReceiptAmount = amount
        rcp.ReceiptNumber = txReceiptNumber.Text.Trim
        ' Save writes the same text form that Load later splits with Substring.
        rcp.ReceiptDate = Format(dteReceiptDate.Value, "yyyy-MM-dd")
        Dim dbm As New DatabaseManagerClass
        Dim err As String = ""
        Try
            If dbm.OpenDatabaseConnection(err) = False Then
                Throw New Exception(err)
            End If
            Dim sa As New AccountsClass
            If sa.LoadFromDatabaseByAccountHolderName(dbm, sourceAccount.Text, err) = False Then
                Throw New Exception(err)
            End If
            Dim da As New AccountsClass
            If da.LoadFromDatabaseByAccountHolderName(dbm, destinationAccount.Text, err) = False Then
                Throw New Exception(err)
            End If
            rcp.SourceAccountID = sa.AccountID
            rcp.DestinationAccountID = da.AccountID
            ' Dates in yyyy-MM-dd form sort correctly as strings. If an edit moves a receipt to a
            ' later date, first_date becomes the old, earlier date, so recalculation also covers
            ' where the old row was.
            Dim first_date As String = rcp.ReceiptDate
            ' Nothing below is kept unless all of it succeeds.
            If dbm.BeginTransaction(err) = False Then
                Throw New Exception(err)
            End If
            If Mode = "Edit" Then
                ' An edit is a delete followed by an insert. The old row must be gone before the
                ' new one is inserted; no row deleted means it was edited or removed meanwhile.
                If dbm.ExecuteSQL("delete from receipts where receiptid=@0", OldReceipt.ReceiptID) = 0 Then
                    Throw New Exception("The receipt does not exist.")
                End If
                If first_date > OldReceipt.ReceiptDate Then
                    first_date = OldReceipt.ReceiptDate
                End If
            End If
            If rcp.InsertIntoDatabase(dbm, err, False) = False Then
                Throw New Exception(err)
            End If
            ' Recalculation starts at first_date and runs inside the same transaction as the
            ' delete and insert.
            If AccountsClass.RecalculateReceipts(dbm:=dbm, from_date:=first_date, err:=err, suppress_rights:=True) = False Then
                Throw New Exception(err)
            End If
            If dbm.CommitTransaction(err) = False Then
                Throw New Exception(err)
            End If
            ' Setting DialogResult closes the modal dialog. After an error it stays open so the
            ' user can retry, and closing the connection undoes what was written.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            ' Every failure in the save chain ends here: a message is shown and the dialog stays
            ' open, since DialogResult was never set to OK.
            MessageBox.Show("Could not open database connection.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' The connection is closed after success and failure alike.
            dbm.CloseDatabase(err)
        End Try
    End Sub
End Class
