' A dialog that collects an account name, balance and notes, checks them, and saves them as an
' AccountsClass record through a DatabaseManagerClass connection. The caller sets Mode, and
' AccountEdit when editing, before showing it. Load pre-fills the fields from AccountEdit, and the
' save button inserts or updates according to Mode. DialogResult becomes OK only after a
' successful save.
Imports [Lib].DB

Public Class AddAccountWindow
    ''' <summary>
    ''' Compared as an exact string. "Add" inserts, and any other value takes the update path, but
    ''' only "Edit" pre-fills the form.
    ''' </summary>
    Public Mode As String = "Add"
    ''' <summary>
    ''' Must be set whenever Mode is not "Add", because its AccountID and AccountVersion are read
    ''' for the update.
    ''' </summary>
    Public AccountEdit As AccountsClass = Nothing

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim accountname As String = TextBox1.Text.Trim
        If accountname = "" Then
            MessageBox.Show("You should enter an account name.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox1.Focus()
            Return
        End If
        Dim money As Decimal = 0
        ' Blank or non-numeric text fails here and stops the save before any database work.
        If Not Decimal.TryParse(TextBox2.Text, money) Then
            MessageBox.Show("You should enter a valid account balance.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox2.Focus()
            Return
        End If
        Dim notes As String = TextBox3.Text.Trim()
        Dim account As New AccountsClass
        account.AccountBalance = money
        account.AccountHolderName = accountname
        account.AccountNotes = notes
        Dim DBM As New DatabaseManagerClass
        Dim errormsg As String = ""
        If Not DBM.OpenDatabaseConnection(errormsg) Then
            MessageBox.Show("Could not connect to the database." & vbNewLine & errormsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        If Mode = "Add" Then
            If Not account.InsertIntoDatabase(DBM, errormsg, True) Then
                MessageBox.Show("Could not save account." & vbNewLine & errormsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The connection is closed on each failure path, and DialogResult stays unset so
                ' the dialog remains open for another try.
                DBM.CloseDatabase(errormsg)
                Return
            End If
        Else
            ' ID and version come from the loaded record, not the form, so the update targets the
            ' account that was opened.
            account.AccountID = AccountEdit.AccountID
            account.AccountVersion = AccountEdit.AccountVersion
            If Not account.UpdateInDatabase(DBM, errormsg, True) Then
                MessageBox.Show("Could not update account." & vbNewLine & errormsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                DBM.CloseDatabase(errormsg)
                Return
            End If
        End If
        DBM.CloseDatabase(errormsg)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub AddAccountWindow_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If Mode = "Edit" Then
            Text = "Edit Existing Account"
            TextBox1.Text = AccountEdit.AccountHolderName
            TextBox2.Text = AccountEdit.AccountBalance
            TextBox3.Text = AccountEdit.AccountNotes
            ' The balance is shown but locked when editing, so the update writes back the value
            ' that was pre-filled.
            TextBox2.Enabled = False
            Button2.Text = "Edit"
        End If
    End Sub
End Class
