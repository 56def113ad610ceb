' Gates the session behind a login dialog and a user check against the database, then fills an
' accounts grid and a receipts grid. Every button handler repeats one pattern: create its own
' DatabaseManagerClass, open the connection, refill one or both grids through GUIModule, then
' close the connection, so no connection survives between events. The add, deposit, draw and move
' dialogs trigger a refresh only when they return OK. The two edit handlers load an existing
' account or receipt and pass it to a dialog whose Mode is set to "Edit".
Imports [Lib].DB

Public Class ApplicationMainWindow
    
    ''' <summary>
    ''' In the shown code this is assigned only in the Load handler. If login fails the process
    ''' ends, so once the form is running it is not Nothing.
    ''' </summary>
    Public LoggedUser As UsersClass = Nothing
    
    ''' <summary>
    ''' Runs before the form is shown. The login dialog, the connection and the user check are each
    ''' fatal, because End terminates the whole application at once rather than just closing this
    ''' form.
    ''' </summary>
    Private Sub ApplicationMainWindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim login As String = ""
        Dim password As String = ""

        'Show login window
        Using iw As New ApplicationLoginWindow()
            ' Any result other than OK from the login dialog quits the program. The credentials
            ' are copied into locals before Using disposes the dialog at End Using.
            If iw.ShowDialog() <> Windows.Forms.DialogResult.OK Then End
            login = iw.txUserName.Text
            password = iw.txPassword.Text
        End Using

        'Open database connection
        Dim db As New [Lib].DB.DatabaseManagerClass()
        ' The same errmsg is handed to each database call and is shown in the message box when
        ' that call reports failure.
        Dim errmsg As String = ""

        ' If the connection never opened, there is nothing to close before End.
        If Not db.OpenDatabaseConnection(errmsg) Then
            MessageBox.Show("Can not open connection with database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        'Perform login
        LoggedUser = UsersClass.PerformUserLogin(db, login, password, errmsg)

        ' A Nothing result is the only failure signal from PerformUserLogin; the reason travels
        ' back in errmsg.
        If LoggedUser Is Nothing Then
            MessageBox.Show("Can not login into the system." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The connection is closed first because End skips the rest of this handler, including
            ' the final CloseDatabase.
            db.CloseDatabase("")
            End
        End If

        'Load accounts from the database

        If Not GUIModule.FillDGVWithAccounts(Me.AccountsDataGridView, db, errmsg) Then
            ' From here on, failures are not fatal: the connection is closed and Exit Sub leaves
            ' the form open with whatever the grids hold, so the user can retry through the
            ' refresh buttons.
            MessageBox.Show("Can not load accounts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            db.CloseDatabase("")

            Exit Sub
        End If

        ' Receipts are loaded only after accounts succeeded, over the same open connection.
        If Not GUIModule.FillDGVWithReceipts(Me.ReceiptsDataGridView, db, errmsg) Then
            MessageBox.Show("Can not load receipts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            db.CloseDatabase("")
            Exit Sub
        End If

        ' With both grids filled, the connection is released so none stays open while the form is
        ' idle.
        db.CloseDatabase("")

    End Sub

    ''' <summary>
    ''' Refreshes only the accounts grid, using a fresh connection that is closed on every path
    ''' after it has opened.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim db As New [Lib].DB.DatabaseManagerClass()
        Dim errmsg As String = ""

        'Open database connection
        If Not db.OpenDatabaseConnection(errmsg) Then
            ' Open failed, so there is nothing to close, and the grid keeps its previous rows
            ' because FillDGVWithAccounts is never called.
            MessageBox.Show("Can not open connection with database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End If

        'Load accounts from the database

        If Not GUIModule.FillDGVWithAccounts(Me.AccountsDataGridView, db, errmsg) Then
            MessageBox.Show("Can not load accounts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            db.CloseDatabase("")

            Exit Sub
        End If

        db.CloseDatabase("")
    End Sub

    ''' <summary>
    ''' The connection is created only after the add dialog returns OK, so a cancelled dialog causes
    ''' no database work here.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Using iw As New AddAccountWindow()
            If iw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Load accounts again
                Dim db As New [Lib].DB.DatabaseManagerClass()
                Dim errmsg As String = ""

                'Open database connection
                If Not db.OpenDatabaseConnection(errmsg) Then
                    MessageBox.Show("Can not open connection with database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ' Exit Sub inside the Using block still disposes the dialog.
                    Exit Sub
                End If

                'Load accounts from the database

                If Not GUIModule.FillDGVWithAccounts(Me.AccountsDataGridView, db, errmsg) Then
                    MessageBox.Show("Can not load accounts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    db.CloseDatabase("")
                    Exit Sub
                End If

                db.CloseDatabase("")
                
            End If
        End Using
    End Sub

    ''' <summary>
    ''' With no selected row, the handler returns before any connection is opened. When several rows
    ''' are selected, only the first is used.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Me.AccountsDataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        ' The value is kept as Object and passed unchanged to LoadFromDatabaseByAccountID. The
        ' column name must match one present in the grid filled by FillDGVWithAccounts, or the
        ' Cells lookup fails.
        Dim selected_account = Me.AccountsDataGridView.SelectedRows(0).Cells("accountid").Value

        Using iw As New AddAccountWindow()
            ' Unlike the add handler, the connection opens before the dialog and stays open while
            ' the user edits. It is then reused for the grid refresh.
            Dim db As New [Lib].DB.DatabaseManagerClass()
            Dim errmsg As String = ""

            'Open database connection
            If Not db.OpenDatabaseConnection(errmsg) Then
                MessageBox.Show("Can not open connection with database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub
            End If

            'Load account
            Dim ac As New AccountsClass()
            ' If the account cannot be loaded, the dialog is never shown, and Using still disposes
            ' it on Exit Sub.
            If Not ac.LoadFromDatabaseByAccountID(db, selected_account, errmsg) Then
                MessageBox.Show("Can not load account." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                db.CloseDatabase("")

                Exit Sub
            End If

            ' Both properties are set before ShowDialog, which turns the same window used for
            ' adding into an edit of the loaded account.
            iw.Mode = "Edit"
            iw.AccountEdit = ac

            If iw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Load accounts again
                If Not GUIModule.FillDGVWithAccounts(Me.AccountsDataGridView, db, errmsg) Then
                    MessageBox.Show("Can not load accounts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    db.CloseDatabase("")

                    Exit Sub
                End If
            End If

            ' Reached whether the dialog returned OK or not, so a cancelled edit also closes the
            ' connection.
            db.CloseDatabase("")

        End Using
    End Sub

    ''' <summary>
    ''' After an OK from the deposit dialog, both grids are reloaded: accounts first, then receipts.
    ''' A failure in the accounts load skips the receipts load.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Using iw As New DepositMoneyWindow()
            If iw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim db As New [Lib].DB.DatabaseManagerClass()
                Dim errmsg As String = ""

                'Open database connection
                If Not db.OpenDatabaseConnection(errmsg) Then
                    MessageBox.Show("Can not open connection with database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Exit Sub
                End If

                'Load accounts from the database
                If Not GUIModule.FillDGVWithAccounts(Me.AccountsDataGridView, db, errmsg) Then
                    MessageBox.Show("Can not load accounts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    db.CloseDatabase("")
                    Exit Sub
                End If

                'Load receipts from the database
                If Not GUIModule.FillDGVWithReceipts(Me.ReceiptsDataGridView, db, errmsg) Then
                    MessageBox.Show("Can not load receipts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    db.CloseDatabase("")
                    Exit Sub
                End If

                db.CloseDatabase("")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Refreshes only the receipts grid, mirroring the accounts-only refresh handler.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim db As New [Lib].DB.DatabaseManagerClass()
        Dim errmsg As String = ""

        'Open database connection
        If Not db.OpenDatabaseConnection(errmsg) Then
            MessageBox.Show("Can not open connection with database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End If

        'Load receipts from the database
        If Not GUIModule.FillDGVWithReceipts(Me.ReceiptsDataGridView, db, errmsg) Then
            MessageBox.Show("Can not load receipts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            db.CloseDatabase("")
            Exit Sub
        End If

        db.CloseDatabase("")
    End Sub

    ''' <summary>
    ''' Same flow as the deposit handler, driven by DrawMoneyWindow instead.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Using iw As New DrawMoneyWindow()
            If iw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim db As New [Lib].DB.DatabaseManagerClass()
                Dim errmsg As String = ""

                'Open database connection
                If Not db.OpenDatabaseConnection(errmsg) Then
                    MessageBox.Show("Can not open connection with database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Exit Sub
                End If

                'Load accounts from the database
                If Not GUIModule.FillDGVWithAccounts(Me.AccountsDataGridView, db, errmsg) Then
                    MessageBox.Show("Can not load accounts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    db.CloseDatabase("")
                    Exit Sub
                End If

                'Load receipts from the database
                If Not GUIModule.FillDGVWithReceipts(Me.ReceiptsDataGridView, db, errmsg) Then
                    MessageBox.Show("Can not load receipts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    db.CloseDatabase("")
                    Exit Sub
                End If

                db.CloseDatabase("")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Same flow as the deposit handler, driven by MoveMoneyWindow instead.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Using iw As New MoveMoneyWindow()
            If iw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim db As New [Lib].DB.DatabaseManagerClass()
                Dim errmsg As String = ""

                'Open database connection
                If Not db.OpenDatabaseConnection(errmsg) Then
                    MessageBox.Show("Can not open connection with database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Exit Sub
                End If

                'Load accounts from the database
                If Not GUIModule.FillDGVWithAccounts(Me.AccountsDataGridView, db, errmsg) Then
                    MessageBox.Show("Can not load accounts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    db.CloseDatabase("")
                    Exit Sub
                End If

                'Load receipts from the database
                If Not GUIModule.FillDGVWithReceipts(Me.ReceiptsDataGridView, db, errmsg) Then
                    MessageBox.Show("Can not load receipts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    db.CloseDatabase("")
                    Exit Sub
                End If

                db.CloseDatabase("")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Opens an edit dialog for the selected receipt. Which window opens depends on which of the
    ''' receipt's account IDs is -1.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If Me.ReceiptsDataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        Dim errmsg As String = ""
        Dim db As New [Lib].DB.DatabaseManagerClass()
        ' The connection opens before the receipt is read and stays open while the edit dialog is
        ' shown.
        If Not db.OpenDatabaseConnection(errmsg) Then
            MessageBox.Show("Can not open connection with the database." & vbNewLine & errmsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The cell value is converted implicitly to Long before the lookup.
        Dim receiptid As Long = Me.ReceiptsDataGridView.SelectedRows(0).Cells("receiptid").Value

        Dim receipt As New ReceiptClass()
        If Not receipt.LoadReceiptByReceiptID(db, receiptid, errmsg) Then
            MessageBox.Show("Can not load receipt." & vbNewLine & errmsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            db.CloseDatabase("")
        Else
            ' For example, source -1 with destination 7 opens DepositMoneyWindow, source 3 with
            ' destination -1 opens DrawMoneyWindow, and source 3 with destination 7 opens
            ' MoveMoneyWindow. If both are -1, this first test wins and the deposit window opens.
            If receipt.SourceAccountID = -1 Then
                Using iw As New DepositMoneyWindow()
                    iw.Mode = "Edit"
                    iw.OldReceipt = receipt
                    ' The dialog result is ignored here, so the grids below are reloaded after any
                    ' close, including cancel.
                    iw.ShowDialog()
                End Using
            ElseIf receipt.DestinationAccountID = -1 Then
                Using iw As New DrawMoneyWindow()
                    iw.Mode = "Edit"
                    iw.OldReceipt = receipt
                    iw.ShowDialog()
                End Using
            Else
                Using iw As New MoveMoneyWindow()
                    iw.Mode = "Edit"
                    iw.OldReceipt = receipt
                    iw.ShowDialog()
                End Using
            End If

            'Load accounts from the database
            If Not GUIModule.FillDGVWithAccounts(Me.AccountsDataGridView, db, errmsg) Then
                ' This reuses the connection that was held open during the dialog; on failure it
                ' is closed before leaving.
                MessageBox.Show("Can not load accounts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                db.CloseDatabase("")
                Exit Sub
            End If

            'Load receipts from the database
            If Not GUIModule.FillDGVWithReceipts(Me.ReceiptsDataGridView, db, errmsg) Then
                MessageBox.Show("Can not load receipts from the database." & vbNewLine & errmsg, "Fatal Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                db.CloseDatabase("")
                Exit Sub
            End If

            ' This close covers the success path. A failed receipt load already closed the
            ' connection in the branch above and skips this block.
            db.CloseDatabase("")
        End If

    End Sub
End Class
