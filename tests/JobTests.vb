' Starts the SQL Server stand-in on a fresh database for the tests, and stops it after.
Public Class Server
    Implements IDisposable

    ''' <summary>
    ''' A random file name in the temp folder means the server finds no database and builds a new
    ''' one from the schema on each fixture run.
    ''' </summary>
    Private ReadOnly Database As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")
    Private ReadOnly Process As Process

    Public Sub New()
        ' Four levels up from the test binaries is the repository root, from which the server's
        ' assembly and the schema file are found.
        Dim root = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
        Process = Process.Start(New ProcessStartInfo("dotnet", $"""{root}/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll"" ""{Database}"" ""{root}/src/schema.sql""") With {.UseShellExecute = False})
        ' Polls up to 300 times at 100 ms, about 30 seconds, for the port to accept a connection;
        ' if it never does, the constructor still returns and the tests fail on their first query.
        For i = 1 To 300
            Try
                Using New Net.Sockets.TcpClient("127.0.0.1", 1433)
                End Using
                Exit For
            Catch e As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Waiting for the exit lets the process release the database file before it is deleted.
        Process.Kill()
        Process.WaitForExit()
        File.Delete(Database)
    End Sub
End Class

Public Class JobTests
    Implements IClassFixture(Of Server), IDisposable

    Private ReadOnly Property Forms As Global.WindowsApp1.My.MyProject.MyForms
        Get
            Return Global.WindowsApp1.My.MyProject.Forms
        End Get
    End Property

    ' Closes the forms that a test left, so that the next one starts with fresh default instances.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is a copy because disposing a form removes it from OpenForms while the loop
        ' runs.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

    ' Runs an action, closing each message box that it shows; gives their texts.
    Private Function Answering(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' This is a Windows Forms timer, so it ticks from the message loop that a modal message
        ' box runs; that lets it close boxes that would otherwise block action.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                       ' The box's text is read by reflection from a private
                                       ' field, because the box exposes no public text.
                                       texts.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                       box.Close()
                                   Next
                               End Sub
        timer.Start()
        action()
        ' Disposing the timer stops its ticks, so boxes shown by later actions are not closed.
        timer.Dispose()
        Return texts
    End Function

    ' Runs SQL with values @p0, @p1... through the program's connection; gives each row as "a|b|...".
    Private Function Query(sql As String, ParamArray values As String()) As List(Of String)
        ' Conn is shared with the forms; it is closed first if a form left it open, because
        ' opening an already open connection throws.
        If Conn.State = ConnectionState.Open Then Conn.Close()
        Conn.Open()
        Dim cmd As New SqlClient.SqlCommand(sql, Conn)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Dim rows As New List(Of String)
        Using r = cmd.ExecuteReader()
            While r.Read()
                ' Each column becomes text through ToString, so a null comes out as an empty
                ' string.
                rows.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(c) r(c).ToString())))
            End While
        End Using
        ' Closing it leaves the connection free for the forms to open themselves.
        Conn.Close()
        Return rows
    End Function

    Private Function Complaint(complaintId As String, type As String, urgent As Boolean) As List(Of String)
        ' After Dispose, this gives a new default instance, so no text is left from an earlier
        ' test.
        Dim f = Forms.usercd
        f.Show()
        f.TextBox1.Text = complaintId
        f.ComboBox1.Text = type
        f.ComboBox2.Text = "Plumbing"
        f.CheckBox1.Checked = urgent
        f.RichTextBox1.Text = "Leak in " & complaintId
        ' The returned texts are in the order the boxes appeared.
        Return Answering(Sub() f.Button1.PerformClick())
    End Function

    <Fact>
    Public Sub LoginSetsIdAndShowsHome()
        Dim f = Forms.login
        f.Show()
        f.UserIDTextBox.Text = "u7"
        f.LoginButton.PerformClick()
        Assert.Equal("u7", id)
        Assert.False(f.Visible)
        Assert.True(Forms.userhome.Visible)
    End Sub

    <Fact>
    Public Sub HomeOpensComplaintsAndFinancials()
        Dim home = Forms.userhome
        home.Show()
        home.ComplaintsButton.PerformClick()
        Assert.False(home.Visible)
        Assert.True(Forms.usercd.Visible)
        home.Show()
        home.FinancialsButton.PerformClick()
        Assert.False(home.Visible)
        Assert.True(Forms.userfinancials.Visible)
    End Sub

    <Fact>
    Public Sub ComplaintIsRegisteredWithUrgentYesOrNo()
        ' A registration shows two boxes: the insert statement, then the confirmation. A checked
        ' urgent box is stored as "Yes".
        Assert.Equal({"insert into Complaints(ComplaintID, ComplaintType, Category, Urgent, Description) values( @ComplaintID, @ComplaintType, @Category, @Urgent, @Description)", "Your Complaint is Registered"}, Complaint("R1", "Water", True))
        Complaint("R2", "Power", False)
        ' Columns come back in table order, and rows are sorted by ID.
        Assert.Equal({"R1|Water|Plumbing|Yes|Leak in R1", "R2|Power|Plumbing|No|Leak in R2"}, Query("select * from Complaints where ComplaintID in (@p0, @p1) order by ComplaintID", "R1", "R2"))
    End Sub

    <Fact>
    Public Sub ComplaintWithAnEmptyFieldIsRefused()
        ' An empty complaint type is refused and writes no row.
        Assert.Equal({"Please Enter All Details"}, Complaint("E1", "", True))
        Assert.Empty(Query("select * from Complaints where ComplaintID = @p0", "E1"))
        Assert.Equal({"Please Enter All Details"}, Complaint("", "Water", True))
        Assert.Empty(Query("select * from Complaints where ComplaintID = @p0", ""))
    End Sub

    <Fact>
    Public Sub ComplaintWithAnIdAlreadyThereIsRefused()
        Complaint("D1", "Water", True)
        ' The second attempt with D1 is refused, and the first row keeps its original values.
        Assert.Equal({"For this ComplaintID  is already Generated"}, Complaint("D1", "Power", False))
        Assert.Equal({"D1|Water|Plumbing|Yes|Leak in D1"}, Query("select * from Complaints where ComplaintID = @p0", "D1"))
    End Sub

    <Fact>
    Public Sub CancelHidesKeepingWhatWasTypedAndShowsHome()
        Dim f = Forms.usercd
        f.Show()
        f.TextBox1.Text = "C9"
        ' Cancel only hides the form, so the same default instance keeps the typed text.
        f.Button2.PerformClick()
        Assert.False(f.Visible)
        Assert.True(Forms.userhome.Visible)
        Assert.Equal("C9", Forms.usercd.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub FinancialsShowTheUsersCharges()
        ' The charges are inserted before Show, and f is shown only after id is set, so the form
        ' finds them when it loads.
        Query("insert into AdminMaintenance values (@p0, @p1, @p2)", "u1", "1500", "300")
        id = "u1"
        Dim f = Forms.userfinancials
        f.Show()
        Assert.Equal("1500", f.MaintenanceLabel.Text)
        Assert.Equal("300", f.ElectricityLabel.Text)
        Assert.True(f.PayButton.Visible)
    End Sub

    <Fact>
    Public Sub FinancialsWithoutChargesSayNotYetGenerated()
        ' No charges row exists for this ID.
        id = "nobody"
        Dim f = Forms.userfinancials
        f.Show()
        Assert.Equal("Maintenance  Charges is not yet Generated", f.Label1.Text)
        ' The amount labels and the pay button are all hidden, and only Back stays visible.
        Assert.False(f.MaintenanceLabel.Visible Or f.ElectricityLabel.Visible Or f.PayButton.Visible)
        Assert.True(f.BackButton.Visible)
    End Sub

    <Fact>
    Public Sub BackFromFinancialsShowsHome()
        Dim f = Forms.userfinancials
        f.Show()
        f.BackButton.PerformClick()
        Assert.False(f.Visible)
        Assert.True(Forms.userhome.Visible)
    End Sub

    <Fact>
    Public Sub PayShowsThePaymentPortal()
        Query("insert into AdminMaintenance values (@p0, @p1, @p2)", "u2", "900", "100")
        id = "u2"
        Dim f = Forms.userfinancials
        f.Show()
        ' Pay needs a charges row so that the button is shown; clicking it hides the financials
        ' form.
        f.PayButton.PerformClick()
        Assert.False(f.Visible)
        Assert.True(Forms.Paymentportal.Visible)
    End Sub
End Class
