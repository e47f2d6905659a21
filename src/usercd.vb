''' <summary>
''' Registers a new complaint in the Complaints table through the shared Conn connection, taking its
''' values from the form's text box, two combo boxes, check box and rich text box. Button1 first
''' requires every field to be filled, then looks up the entered ComplaintID and inserts only when
''' no row already has it. Button2 hides this form and shows userhome.
''' </summary>
Public Class usercd
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closing first lets Open succeed whether or not an earlier handler left Conn open.
        If Conn.State = ConnectionState.Open Then : Conn.Close() : End If
        Conn.Open()
        ' Only an empty string counts as missing, so a field holding just spaces passes.
        If TextBox1.Text = "" Or ComboBox1.Text = "" Or ComboBox2.Text = "" Or RichTextBox1.Text = "" Then
            MsgBox("Please Enter All Details")
        Else
            Dim cmd4 As New SqlClient.SqlCommand("Select ComplaintID from Complaints where ComplaintID = @ComplaintID ", Conn)
            cmd4.Parameters.AddWithValue("@ComplaintID", TextBox1.Text)
            Dim rdr As SqlClient.SqlDataReader
            rdr = cmd4.ExecuteReader
            If rdr.HasRows Then
                MsgBox("For this ComplaintID  is already Generated")
            Else
                ' The reader from the lookup is still open on Conn, and closing Conn also closes
                ' it, so the insert below can run on the same connection.
                If Conn.State = ConnectionState.Open Then : Conn.Close() : End If
                Conn.Open()
                Dim s As String
                ' Urgent is stored as the text "Yes" or "No" rather than as a boolean.
                If CheckBox1.Checked = True Then
                    s = "Yes"
                Else
                    s = "No"
                End If
                q1var = "insert into Complaints(ComplaintID, ComplaintType, Category, Urgent, Description)"
                q2Var = " values( @ComplaintID, @ComplaintType, @Category, @Urgent, @Description)"
                MsgBox(q1var & q2Var)
                Dim cd As New SqlClient.SqlCommand(q1var & q2Var, Conn)
                ' Every value is bound as a parameter, so control text never becomes part of the
                ' SQL string.
                cd.Parameters.AddWithValue("@ComplaintID", TextBox1.Text)
                cd.Parameters.AddWithValue("@ComplaintType", ComboBox1.Text)
                cd.Parameters.AddWithValue("@Category", ComboBox2.Text)
                cd.Parameters.AddWithValue("@Urgent", s)
                cd.Parameters.AddWithValue("@Description", RichTextBox1.Text)
                cd.ExecuteNonQuery()
                If Conn.State = ConnectionState.Open Then : Conn.Close() : End If
                MsgBox("Your Complaint is Registered")
            End If
        End If


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Hide()
        userhome.Show()
    End Sub
End Class
