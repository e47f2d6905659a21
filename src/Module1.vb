Module Module1
    ' The shared connection that the forms open and close; localhost:1433 is SQL Server or its stand-in.
    Public Conn As New SqlClient.SqlConnection("Data Source=localhost;Initial Catalog=WindowsApp1;User ID=WindowsApp1;Password=WindowsApp1")
    Public q1var As String
    Public q2Var As String
    ' The signed-in user's ID, set by the login form.
    Public id As String
End Module
