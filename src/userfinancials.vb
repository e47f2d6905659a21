''' <summary>
''' Shows the current user's maintenance and electricity charges from AdminMaintenance when the form
''' loads. If no row matches, the charge labels and the Pay button are hidden and a not-generated
''' message is shown instead. PayButton opens Paymentportal, and BackButton returns to userhome.
''' </summary>
Public Class userfinancials

    Private Sub BackButton_Click(sender As Object, e As EventArgs) Handles BackButton.Click
        Me.Hide()
        userhome.Show()
    End Sub

    Private Sub userfinancials_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Conn.State = ConnectionState.Open Then : Conn.Close() : End If
        Conn.Open()
        Dim cmd As New SqlClient.SqlCommand("Select Maintenance , Electricity from AdminMaintenance where UserID = @UserID  ", Conn)
        ' When id is Nothing, an empty string is bound instead.
        cmd.Parameters.AddWithValue("@UserID", If(id, ""))
        Dim rdr As SqlClient.SqlDataReader
        rdr = cmd.ExecuteReader
        If rdr.HasRows Then
            ' Only the first matching row is displayed.
            rdr.Read()
            MaintenanceLabel.Text = rdr(0).ToString
            ElectricityLabel.Text = rdr(1).ToString
        Else
            Label1.Text = "Maintenance  Charges is not yet Generated"
            MaintenanceLabel.Visible = False
            ElectricityLabel.Visible = False
            PayButton.Visible = False
            BackButton.Visible = True

        End If


    End Sub

    Private Sub PayButton_Click(sender As Object, e As EventArgs) Handles PayButton.Click
        Me.Hide()
        Paymentportal.Show()
    End Sub

    Private Sub MaintenanceLabel_Click(sender As Object, e As EventArgs) Handles MaintenanceLabel.Click

    End Sub
End Class
