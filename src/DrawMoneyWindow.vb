' A dialog for recording a money withdrawal as a receipt with a source account and no destination,
' or for rewriting an existing one. Before showing it, the caller sets Mode and, for "Edit",
' OldReceipt. On load, the form fills the account list and, when editing, copies the old receipt
' into the controls. On save, it checks the inputs, then in one transaction deletes the old row if
' editing, inserts the new receipt and recalculates receipts from the earliest affected date.
Imports [Lib].DB

Public Class DrawMoneyWindow

    ''' <summary>
    ''' Only the exact value "Edit" switches the form to update behaviour; any other value adds a
    ''' new receipt.
    ''' </summary>
    Public Mode As String = "Add"
    ''' <summary>
    ''' Must be set whenever Mode is "Edit", since both Load and the save handler read it without a
    ''' null check.
    ''' </summary>
    Public OldReceipt As ReceiptClass

    Private Sub DrawMoneyWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim mgr As New DatabaseManagerClass
        Dim msg As String = ""

        Try
            If mgr.OpenDatabaseConnection(msg) = False Then
                MessageBox.Show("Can not open database" + vbCrLf + msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If

            Dim tbl As DataTable = AccountsClass.GetDataTable(mgr, msg)
            If tbl Is Nothing Then
                Throw New Exception(msg)
            End If

            ' The combo holds holder names rather than IDs, so the save handler finds the account
            ' again by the chosen name.
            For i = 0 To tbl.Rows.Count - 1
                cbAccount.Items.Add(tbl.Rows(i)("accountholdername"))
            Next

            If Mode = "Edit" Then
                Button1.Text = "Update"
                txReceiptNumber.Text = OldReceipt.ReceiptNumber
                ' ReceiptDate is read as yyyy-MM-dd text: characters 0 to 3 give the year, 5 and 6
                ' the month, and 8 and 9 the day.
                Dim dte As New Date(CInt(OldReceipt.ReceiptDate.Substring(0, 4)), CInt(OldReceipt.ReceiptDate.Substring(5, 2)), CInt(OldReceipt.ReceiptDate.Substring(8, 2)))
                dteReceiptDate.Value = dte

                Dim acc As New AccountsClass
                If acc.LoadFromDatabaseByAccountID(mgr, OldReceipt.SourceAccountID, msg) = False Then
                    MessageBox.Show("Can not load account" + vbCrLf + msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    DialogResult = DialogResult.Cancel
                    Me.Close()
                    Exit Sub
                End If
                cbAccount.Text = acc.AccountHolderName

                txAmount.Text = CStr(OldReceipt.ReceiptAmount)
            End If
        Catch ex As Exception
            MessageBox.Show("Unexpected error" + vbCrLf + msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DialogResult = DialogResult.Cancel
            Me.Close()
        Finally
            ' Runs on every exit from the Try block, including the early Exit Sub after a failed
            ' account load.
            mgr.CloseDatabase(msg)
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If txReceiptNumber.Text.Trim() = "" Then
            MessageBox.Show("You should enter a receipt number", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If cbAccount.Text = "" Then
            MessageBox.Show("You should select an account", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim amt As Decimal = 0
        ' TryParse uses the current culture, so the decimal separator follows the user's locale.
        If Decimal.TryParse(txAmount.Text, amt) = False Then
            MessageBox.Show("Invalid money amount.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Zero and negative amounts are rejected, so every stored receipt has a positive amount.
        If amt <= 0 Then
            MessageBox.Show("Invalid money amount.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim rec As New ReceiptClass
        rec.DestinationAccountID = -1
        rec.ReceiptAmount = amt
        rec.ReceiptNumber = txReceiptNumber.Text.Trim()
        ' Written in the same yyyy-MM-dd layout that Load parses and that the date comparison
        ' below relies on.
        rec.ReceiptDate = Format(dteReceiptDate.Value, "yyyy-MM-dd")

        Dim mgr As New DatabaseManagerClass
        Dim msg As String = ""

        Try
            If mgr.OpenDatabaseConnection(msg) = False Then
                Throw New Exception(msg)
            End If
            Dim src As New AccountsClass
            If src.LoadFromDatabaseByAccountHolderName(mgr, cbAccount.Text, msg) = False Then
                Throw New Exception(msg)
            End If
            ' An empty or unknown name fails the lookup and aborts the save before any write.
            rec.SourceAccountID = src.AccountID

            Dim startDate As String = rec.ReceiptDate
            ' Nothing below is kept unless all of it succeeds.
            If mgr.BeginTransaction(msg) = False Then
                Throw New Exception(msg)
            End If

            If Mode = "Edit" Then
                ' An edit is a delete of the old row followed by a fresh insert. No row deleted means
                ' the receipt was edited or removed meanwhile.
                If mgr.ExecuteSQL("delete from receipts where receiptid=@0", OldReceipt.ReceiptID) = 0 Then
                    Throw New Exception("The receipt does not exist.")
                End If
                ' yyyy-MM-dd strings sort in date order, so this keeps the earlier of the new and
                ' old dates, and recalculation then covers both positions of a receipt moved in
                ' time.
                If startDate > OldReceipt.ReceiptDate Then
                    startDate = OldReceipt.ReceiptDate
                End If
            End If

            If rec.InsertIntoDatabase(mgr, msg, False) = False Then
                Throw New Exception(msg)
            End If
            If AccountsClass.RecalculateReceipts(mgr, startDate, msg, True) = False Then
                Throw New Exception(msg)
            End If
            If mgr.CommitTransaction(msg) = False Then
                Throw New Exception(msg)
            End If

            ' The dialog closes with OK only after insert and recalculation both succeed; on error
            ' it stays open, and closing the connection undoes what was written.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            ' Any failure in the block, whether on connection, lookup, delete, insert,
            ' recalculation or commit, shows this same message and leaves DialogResult unset.
            MessageBox.Show("Could not open database connection.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            mgr.CloseDatabase(msg)
        End Try
    End Sub
End Class
