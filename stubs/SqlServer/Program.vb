' A stand-in for SQL Server, for running and testing WindowsApp1 where SQL Server can't be had.
' It listens on 127.0.0.1:1433, speaks the part of the TDS protocol that the program's SqlClient
' calls use (pre-login, login, sp_executesql calls with NVARCHAR parameters) and runs each
' statement on SQLite. A new database file gets the schema first.
' Usage: SqlServer DATABASE-FILE SCHEMA-FILE
Module Program
    Private Database As String

    Sub Main(args As String())
        Database = "Data Source=" & args(0)
        If Not File.Exists(args(0)) Then
            Using db As New SqliteConnection(Database)
                db.Open()
                Dim schema = db.CreateCommand()
                schema.CommandText = File.ReadAllText(args(1))
                schema.ExecuteNonQuery()
            End Using
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, 1433)
        listener.Start()
        Console.WriteLine("Listening on 127.0.0.1:1433")
        Do
            Dim client = listener.AcceptTcpClient()
            Call New Thread(Sub() Serve(client)) With {.IsBackground = True}.Start()
        Loop
    End Sub

    ' Answers one client's requests, on a SQLite connection of its own, until it goes.
    Private Sub Serve(client As TcpClient)
        Using client
            Using db As New SqliteConnection(Database)
                db.Open()
                Dim stream = client.GetStream()
                Try
                    Do
                        Dim type As Byte
                        Dim request = Receive(stream, type)
                        Dim reply As New BinaryWriter(New MemoryStream(), Encoding.Unicode)
                        Select Case type
                            Case &H12 ' PRELOGIN: version, then encryption not supported
                                reply.Write(New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 15, 0, 7, &HD0, 0, 0, 2})
                            Case &H10 ' LOGIN7: any login is taken
                                Token(reply, &HE3, Sub(t) t.Write(New Byte() {7, 5, 9, 4, &HD0, 0, &H34, 0}))
                                Token(reply, &HAD, Sub(t)
                                                       t.Write(New Byte() {1, &H74, 0, 0, 4})
                                                       Text(t, "SqlServer")
                                                       t.Write(New Byte() {15, 0, 0, 0})
                                                   End Sub)
                                Done(reply, 0, 0)
                            Case 3 ' RPC
                                Execute(db, request, reply)
                        End Select
                        Send(stream, CType(reply.BaseStream, MemoryStream).ToArray())
                    Loop
                Catch e As IOException
                End Try
            End Using
        End Using
    End Sub

    ' Reads one request, of one or more packets, and gives its body; type gets its packet type.
    Private Function Receive(stream As Stream, ByRef type As Byte) As Byte()
        Dim body As New MemoryStream()
        Dim header(7) As Byte
        Do
            stream.ReadExactly(header)
            Dim data(header(2) * 256 + header(3) - 9) As Byte
            stream.ReadExactly(data)
            body.Write(data)
            type = header(0)
        Loop Until (header(1) And 1) = 1
        Return body.ToArray()
    End Function

    ' Sends a reply in packets of at most 4096 bytes, the last one marked.
    Private Sub Send(stream As Stream, data As Byte())
        For start = 0 To data.Length - 1 Step 4088
            Dim size = Math.Min(4088, data.Length - start)
            Dim last = If(start + size = data.Length, 1, 0)
            stream.Write(New Byte() {4, last, (size + 8) \ 256, (size + 8) Mod 256, 0, 0, (start \ 4088 + 1) Mod 256, 0})
            stream.Write(data, start, size)
        Next
    End Sub

    ' Runs an sp_executesql call: parameter 1 is the SQL, 2 its declarations, the rest its values.
    Private Sub Execute(db As SqliteConnection, request As Byte(), w As BinaryWriter)
        Dim r As New BinaryReader(New MemoryStream(request), Encoding.Unicode)
        r.ReadBytes(r.ReadInt32() - 4) ' the rest of ALL_HEADERS
        r.ReadBytes(6) ' FF FF, the procedure's number, option flags
        Dim cmd = db.CreateCommand()
        Dim n = 0
        Do While r.BaseStream.Position < request.Length
            Dim name = New String(r.ReadChars(r.ReadByte()))
            r.ReadBytes(2) ' status, NVARCHAR
            Dim max = r.ReadUInt16()
            r.ReadBytes(5) ' collation
            Dim value As Object = DBNull.Value
            If max = &HFFFF Then ' sent in chunks, after the total length
                Dim data As New MemoryStream()
                Dim size As Integer
                If r.ReadInt64() <> -1 Then
                    Do
                        size = r.ReadInt32()
                        data.Write(r.ReadBytes(size))
                    Loop While size > 0
                    value = Encoding.Unicode.GetString(data.ToArray())
                End If
            Else
                Dim size = r.ReadUInt16()
                If size <> &HFFFF Then value = Encoding.Unicode.GetString(r.ReadBytes(size))
            End If
            n += 1
            If n = 1 Then cmd.CommandText = value
            If n > 2 Then cmd.Parameters.AddWithValue(name, value)
        Loop
        Try
            Using rows = cmd.ExecuteReader()
                If rows.FieldCount > 0 Then
                    w.Write(CByte(&H81))
                    w.Write(CUShort(rows.FieldCount))
                    For i = 0 To rows.FieldCount - 1
                        ' user type, nullable, NVARCHAR(4000), collation
                        w.Write(New Byte() {0, 0, 0, 0, 1, 0, &HE7, &H40, &H1F, 9, 4, &HD0, 0, &H34})
                        Text(w, rows.GetName(i))
                    Next
                End If
                Dim count = 0
                Do While rows.Read()
                    w.Write(CByte(&HD1))
                    For i = 0 To rows.FieldCount - 1
                        If rows.IsDBNull(i) Then
                            w.Write(UShort.MaxValue)
                        Else
                            Dim value = rows.GetString(i)
                            w.Write(CUShort(value.Length * 2))
                            w.Write(value.ToCharArray())
                        End If
                    Next
                    count += 1
                Loop
                Done(w, &H10, If(rows.FieldCount > 0, count, rows.RecordsAffected))
            End Using
        Catch e As SqliteException
            Token(w, &HAA, Sub(t)
                               t.Write(e.SqliteErrorCode)
                               t.Write(New Byte() {1, 16})
                               t.Write(CUShort(e.Message.Length))
                               t.Write(e.Message.ToCharArray())
                               Text(t, "SqlServer")
                               Text(t, "")
                               t.Write(0)
                           End Sub)
            Done(w, 2, 0)
        End Try
    End Sub

    ' Writes a token whose body follows its two-byte length.
    Private Sub Token(w As BinaryWriter, type As Byte, body As Action(Of BinaryWriter))
        Dim t As New BinaryWriter(New MemoryStream(), Encoding.Unicode)
        body(t)
        Dim data = CType(t.BaseStream, MemoryStream).ToArray()
        w.Write(type)
        w.Write(CUShort(data.Length))
        w.Write(data)
    End Sub

    ' Writes text as UTF-16 after its length in characters as one byte.
    Private Sub Text(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length))
        w.Write(s.ToCharArray())
    End Sub

    ' Writes a DONE token: its status and the count of rows.
    Private Sub Done(w As BinaryWriter, status As UShort, count As Long)
        w.Write(CByte(&HFD))
        w.Write(status)
        w.Write(CUShort(0))
        w.Write(count)
    End Sub
End Module
