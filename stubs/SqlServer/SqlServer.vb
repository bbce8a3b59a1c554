' Stand-in for SQL Server, for running and testing the program on this machine: it is not SQL
' Server. It speaks the part of SQL Server's protocol (TDS 7.4) that Mono's SqlClient uses, on
' localhost, and hands every statement to SQLite, which does the real work on a data file
' attached as "dbo", with foreign keys on.
'
' mono SqlServer.exe <data file> <schema script, run once on a new data file> [port, 1433]
Module SqlServer
    Private ReadOnly database As New SqliteConnection("Data Source=:memory:")

    Sub Main(ByVal args As String())
        Dim isNew As Boolean = Not File.Exists(args(0))
        database.Open()
        Using command As New SqliteCommand("ATTACH DATABASE @file AS dbo; PRAGMA foreign_keys = ON", database)
            command.Parameters.AddWithValue("@file", args(0))
            command.ExecuteNonQuery()
        End Using
        If isNew Then
            Using command As New SqliteCommand(File.ReadAllText(args(1)), database)
                command.ExecuteNonQuery()
            End Using
        End If

        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 2, CInt(args(2)), 1433))
        listener.Start()
        Console.WriteLine("Listening on {0}", listener.LocalEndpoint)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim thread As New Threading.Thread(Sub() Serve(client))
            thread.IsBackground = True
            thread.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim type As Byte
            Dim message As Byte() = Nothing
            Try
                Do While ReadMessage(stream, type, message)
                    Select Case type
                        Case &H12       ' PRELOGIN: VERSION at offset 11, ENCRYPTION at 17 (2 = not supported)
                            Send(stream, New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 15, 0, 0, 0, 0, 0, 2})
                        Case &H10       ' LOGIN7: any login is taken
                            Send(stream, LoginReply())
                        Case &H1, &H3   ' SQL batch, RPC
                            Send(stream, Answer(type, message))
                    End Select
                Loop
            Catch ex As IOException
                ' the client went away
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Reads one message, gathered from its packets until the end-of-message bit.
    ''' </summary>
    Private Function ReadMessage(ByVal stream As Stream, ByRef type As Byte, ByRef message As Byte()) As Boolean
        Dim body As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadFully(stream, header) Then Return False
            type = header(0)
            Dim data(header(2) * 256 + header(3) - 9) As Byte
            If Not ReadFully(stream, data) Then Return False
            body.Write(data, 0, data.Length)
        Loop Until (header(1) And 1) = 1
        message = body.ToArray()
        Return True
    End Function

    Private Function ReadFully(ByVal stream As Stream, ByVal buffer As Byte()) As Boolean
        Dim offset As Integer = 0
        Do While offset < buffer.Length
            Dim count As Integer = stream.Read(buffer, offset, buffer.Length - offset)
            If count = 0 Then Return False
            offset += count
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Sends a reply (type 4) in packets of at most 4096 bytes.
    ''' </summary>
    Private Sub Send(ByVal stream As Stream, ByVal reply As Byte())
        Dim offset As Integer = 0
        Dim packet As Integer = 1
        Dim last As Boolean
        Do
            Dim size As Integer = Math.Min(reply.Length - offset, 4088)
            last = offset + size = reply.Length
            Dim header As Byte() = {4, If(last, 1, 0), (size + 8) >> 8, (size + 8) And 255, 0, 0, packet And 255, 0}
            stream.Write(header, 0, header.Length)
            stream.Write(reply, offset, size)
            offset += size
            packet += 1
        Loop Until last
    End Sub

    Private Function LoginReply() As Byte()
        Dim reply As New MemoryStream()
        Dim writer As New BinaryWriter(reply)
        ' ENVCHANGE: the collation, which the client needs for nvarchar parameters
        writer.Write(New Byte() {&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, &H34, 0})
        ' LOGINACK: interface, TDS 7.4, program name, program version
        Dim name As Byte() = Encoding.Unicode.GetBytes("SqlServer stand-in")
        writer.Write(CByte(&HAD))
        writer.Write(CShort(10 + name.Length))
        writer.Write(New Byte() {1, &H74, 0, 0, 4, name.Length \ 2})
        writer.Write(name)
        writer.Write(New Byte() {15, 0, 0, 0})
        WriteDone(writer, 0, 0, 0)
        Return reply.ToArray()
    End Function

    ''' <summary>
    ''' Runs a SQL batch, or an RPC of sp_executesql with its parameters; an error of SQLite
    ''' or of the request comes back as an ERROR token.
    ''' </summary>
    Private Function Answer(ByVal type As Byte, ByVal message As Byte()) As Byte()
        Dim headersLength As Integer = BitConverter.ToInt32(message, 0)
        Try
            If type = &H1 Then
                Return Execute(Encoding.Unicode.GetString(message, headersLength, message.Length - headersLength), New Dictionary(Of String, Object))
            End If
            Dim reader As New BinaryReader(New MemoryStream(message))
            reader.ReadBytes(headersLength + 6)     ' ALL_HEADERS, &HFFFF, ProcID 10, option flags
            ' first the statement, then its declarations, then one value per parameter
            Dim name As String = Nothing
            Dim statement As String = CStr(ReadParameter(reader, name))
            ReadParameter(reader, name)
            Dim parameters As New Dictionary(Of String, Object)
            Do While reader.BaseStream.Position < message.Length
                Dim value As Object = ReadParameter(reader, name)
                parameters.Add(name, value)
            Loop
            Return Execute(statement, parameters)
        Catch ex As Exception
            Return ErrorReply(ex)
        End Try
    End Function

    Private Function ReadParameter(ByVal reader As BinaryReader, ByRef name As String) As Object
        name = Encoding.Unicode.GetString(reader.ReadBytes(reader.ReadByte() * 2))
        reader.ReadByte()       ' status
        Dim type As Byte = reader.ReadByte()
        Select Case type
            Case &HE7           ' nvarchar: max length, collation, value
                Dim maxLength As Integer = reader.ReadUInt16()
                reader.ReadBytes(5)
                If maxLength = &HFFFF Then Return ReadChunks(reader)
                Dim length As Integer = reader.ReadUInt16()
                If length = &HFFFF Then Return DBNull.Value
                Return Encoding.Unicode.GetString(reader.ReadBytes(length))
            Case &H26, &H6D     ' int, float: max length, value length (0 = NULL), value
                reader.ReadByte()
                Select Case reader.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 4 : Return If(type = &H26, reader.ReadInt32(), CObj(reader.ReadSingle()))
                    Case Else : Return If(type = &H26, reader.ReadInt64(), CObj(reader.ReadDouble()))
                End Select
            Case Else
                Throw New NotSupportedException("The stand-in takes no parameters of TDS type &H" & Hex(type) & ".")
        End Select
    End Function

    ''' <summary>
    ''' Reads an nvarchar(max) value: its total length, then chunks until an empty one.
    ''' </summary>
    Private Function ReadChunks(ByVal reader As BinaryReader) As Object
        If reader.ReadUInt64() = ULong.MaxValue Then Return DBNull.Value
        Dim text As New MemoryStream()
        Dim length As Integer = reader.ReadInt32()
        Do While length > 0
            text.Write(reader.ReadBytes(length), 0, length)
            length = reader.ReadInt32()
        Loop
        Return Encoding.Unicode.GetString(text.ToArray())
    End Function

    Private Function Execute(ByVal sql As String, ByVal parameters As Dictionary(Of String, Object)) As Byte()
        Dim reply As New MemoryStream()
        Dim writer As New BinaryWriter(reply)
        SyncLock database
            Using command As New SqliteCommand(sql, database)
                For Each parameter As KeyValuePair(Of String, Object) In parameters
                    command.Parameters.AddWithValue(parameter.Key, parameter.Value)
                Next
                Using reader As SqliteDataReader = command.ExecuteReader()
                    ' An INSERT, UPDATE or DELETE that starts the batch is reported with its row
                    ' count, 0 included, before any result: the adapters' concurrency checks read it.
                    If Regex.IsMatch(sql, "^\s*(INSERT|UPDATE|DELETE)\s", RegexOptions.IgnoreCase) Then
                        WriteDone(writer, &H11, &HC3, reader.RecordsAffected)
                    End If
                    Do While reader.FieldCount > 0
                        WriteResult(writer, reader)
                        If Not reader.NextResult() Then Exit Do
                    Loop
                End Using
            End Using
        End SyncLock
        WriteDone(writer, 0, 0, 0)
        Return reply.ToArray()
    End Function

    ''' <summary>
    ''' Writes a result set: each column with the type that SQLite declares for it (int, float or
    ''' nvarchar), then its rows, then a DONE of the SELECT with the row count.
    ''' </summary>
    Private Sub WriteResult(ByVal writer As BinaryWriter, ByVal reader As SqliteDataReader)
        Dim types(reader.FieldCount - 1) As Byte
        writer.Write(CByte(&H81))
        writer.Write(CShort(reader.FieldCount))
        For column As Integer = 0 To types.Length - 1
            Dim declared As String = reader.GetDataTypeName(column)
            If declared = "" Then declared = reader.GetFieldType(column).Name      ' an expression
            declared = declared.ToUpperInvariant()
            If declared.Contains("INT") Then
                types(column) = &H26
            ElseIf declared.Contains("FLOA") OrElse declared.Contains("REAL") OrElse declared.Contains("DOUB") Then
                types(column) = &H6D
            Else
                types(column) = &HE7
            End If
            writer.Write(0)             ' user type
            writer.Write(CShort(1))     ' flags: nullable
            If types(column) = &HE7 Then
                writer.Write(New Byte() {&HE7, &H40, &H1F, 9, 4, &HD0, 0, &H34})    ' nvarchar(4000)
            Else
                writer.Write(New Byte() {types(column), 8})
            End If
            Dim name As Byte() = Encoding.Unicode.GetBytes(reader.GetName(column))
            writer.Write(CByte(name.Length \ 2))
            writer.Write(name)
        Next
        Dim rows As Long = 0
        Do While reader.Read()
            writer.Write(CByte(&HD1))
            For column As Integer = 0 To types.Length - 1
                Dim value As Object = reader.GetValue(column)
                If types(column) = &HE7 Then
                    If IsDBNull(value) Then
                        writer.Write(UShort.MaxValue)
                    Else
                        Dim text As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
                        writer.Write(CUShort(text.Length))
                        writer.Write(text)
                    End If
                ElseIf IsDBNull(value) Then
                    writer.Write(CByte(0))
                Else
                    writer.Write(CByte(8))
                    If types(column) = &H26 Then writer.Write(Convert.ToInt64(value)) Else writer.Write(Convert.ToDouble(value))
                End If
            Next
            rows += 1
        Loop
        WriteDone(writer, &H11, &HC1, rows)
    End Sub

    ''' <summary>
    ''' Writes a DONE token. Status: &H01 more follows, &H02 error, &H10 the count is valid.
    ''' </summary>
    Private Sub WriteDone(ByVal writer As BinaryWriter, ByVal status As Short, ByVal command As Short, ByVal count As Long)
        writer.Write(CByte(&HFD))
        writer.Write(status)
        writer.Write(command)
        writer.Write(count)
    End Sub

    Private Function ErrorReply(ByVal ex As Exception) As Byte()
        Dim reply As New MemoryStream()
        Dim writer As New BinaryWriter(reply)
        Dim message As Byte() = Encoding.Unicode.GetBytes(ex.Message)
        Dim sqliteError As SqliteException = TryCast(ex, SqliteException)
        writer.Write(CByte(&HAA))
        writer.Write(CShort(14 + message.Length))
        writer.Write(If(sqliteError Is Nothing, 50000, CInt(sqliteError.ErrorCode)))     ' number
        writer.Write(New Byte() {1, 16})        ' state, class
        writer.Write(CShort(message.Length \ 2))
        writer.Write(message)
        writer.Write(New Byte() {0, 0, 0, 0, 0, 0})     ' no server name, no procedure name, line 0
        WriteDone(writer, 2, 0, 0)
        Return reply.ToArray()
    End Function
End Module
