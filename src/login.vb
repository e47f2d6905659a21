''' <summary>
''' Stores the typed user ID in shared id, then shows the home form.
''' </summary>
Public Class login
    Private Sub LoginButton_Click(sender As Object, e As EventArgs) Handles LoginButton.Click
        id = UserIDTextBox.Text
        Me.Hide()
        userhome.Show()
    End Sub
End Class
