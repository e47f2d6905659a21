''' <summary>
''' A navigation form: each button hides it and shows either the complaints form or the financials
''' form.
''' </summary>
Public Class userhome
    Private Sub ComplaintsButton_Click(sender As Object, e As EventArgs) Handles ComplaintsButton.Click
        Me.Hide()
        usercd.Show()
    End Sub

    Private Sub FinancialsButton_Click(sender As Object, e As EventArgs) Handles FinancialsButton.Click
        Me.Hide()
        userfinancials.Show()
    End Sub
End Class
