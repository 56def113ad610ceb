Imports [Lib].DB

Public Module GUIModule

    ''' <summary>
    ''' Binds the grid to a fresh table of the accounts; the grid gets the column "accountid".
    ''' </summary>
    Public Function FillDGVWithAccounts(dgv As DataGridView, db As DatabaseManagerClass, ByRef err As String) As Boolean
        Dim dt As DataTable = AccountsClass.GetDataTable(db, err)
        If dt Is Nothing Then Return False
        dgv.DataSource = dt
        Return True
    End Function

    ''' <summary>
    ''' Binds the grid to a fresh table of the receipts, with the holder names of their accounts and
    ''' the balances after each; the grid gets the column "receiptid".
    ''' </summary>
    Public Function FillDGVWithReceipts(dgv As DataGridView, db As DatabaseManagerClass, ByRef err As String) As Boolean
        Try
            dgv.DataSource = db.GetDataTable("select r.receiptid, r.receiptnumber, date_format(r.receiptdate, '%Y-%m-%d') as receiptdate, r.receiptamount," &
                " s.accountholdername as sourceaccount, r.sourcebalanceafter, d.accountholdername as destinationaccount, r.destinationbalanceafter" &
                " from receipts r left join accounts s on s.accountid=r.sourceaccountid left join accounts d on d.accountid=r.destinationaccountid" &
                " order by r.receiptdate, r.receiptid")
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

End Module
