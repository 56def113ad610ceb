''' <summary>
''' Carries one receipts row in fields, loading it by id and inserting it, with failures returned as
''' False and the message in err. Account ids use -1 for a missing side. The insert leaves the
''' balance-after columns for AccountsClass.RecalculateReceipts, which the caller runs from
''' ReceiptDate.
''' </summary>
Public Class ReceiptClass
    Public ReceiptID As Integer = -1
    Public ReceiptNumber As String = ""
    ' Text "yyyy-MM-dd".
    Public ReceiptDate As String = ""
    Public ReceiptAmount As Decimal = 0
    ' -1 where a deposit has no source or a draw no destination.
    Public SourceAccountID As Integer = -1
    Public DestinationAccountID As Integer = -1

    Public Function LoadReceiptByReceiptID(db As DatabaseManagerClass, receipt_id As Integer, ByRef err As String) As Boolean
        Try
            Dim dt As DataTable = db.GetDataTable("select receiptid, receiptnumber, receiptdate, receiptamount, sourceaccountid, destinationaccountid from receipts where receiptid=@0", receipt_id)
            If dt.Rows.Count = 0 Then
                err = "The receipt does not exist."
                Return False
            End If
            Dim row As DataRow = dt.Rows(0)
            ReceiptID = row("receiptid")
            ReceiptNumber = row("receiptnumber")
            ' Formats the stored date value as yyyy-MM-dd, the same text form used when inserting
            ' and when recalculating by date.
            ReceiptDate = Format(row("receiptdate"), "yyyy-MM-dd")
            ReceiptAmount = row("receiptamount")
            ' Both account columns are assigned directly; a missing side comes back as the -1 that
            ' was stored.
            SourceAccountID = row("sourceaccountid")
            DestinationAccountID = row("destinationaccountid")
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stores the receipt; its balances after it are filled by AccountsClass.RecalculateReceipts.
    ''' No rights scheme exists, so suppress_rights changes nothing.
    ''' </summary>
    Public Function InsertIntoDatabase(db As DatabaseManagerClass, ByRef err As String, suppress_rights As Boolean) As Boolean
        Try
            ' ReceiptID is not written or set, so the new id is known only by reading the row
            ' back.
            db.ExecuteSQL("insert into receipts (receiptnumber, receiptdate, receiptamount, sourceaccountid, destinationaccountid) values (@0, @1, @2, @3, @4)", ReceiptNumber, ReceiptDate, ReceiptAmount, SourceAccountID, DestinationAccountID)
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function
End Class
