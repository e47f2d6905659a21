' Stand-in for the payment portal: taking a payment is a billing service that can't be had here.
' It takes no payment and always answers unpaid.
Public Class Paymentportal
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackButton As New Button With {.Text = "Back", .Location = New Point(40, 80)}

    Public Sub New()
        Me.Text = "Payment"
        Me.ClientSize = New Size(360, 130)
        Me.Controls.Add(New Label With {.Text = "Payment service not available: nothing was paid.", .AutoSize = True, .Location = New Point(40, 40)})
        Me.Controls.Add(BackButton)
    End Sub

    Private Sub BackButton_Click(sender As Object, e As EventArgs) Handles BackButton.Click
        Me.Hide()
        userfinancials.Show()
    End Sub
End Class
