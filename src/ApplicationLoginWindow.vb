''' <summary>
''' Setting DialogResult closes the modal window, with OK from Button1 and Cancel from Button2.
''' </summary>
Public Class ApplicationLoginWindow

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
