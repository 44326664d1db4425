' A stand-in for Microsoft SQL Server, not SQL Server itself. It speaks the part of TDS 7.4 that DordaFen's
' SqlClient calls use (PRELOGIN with no encryption, LOGIN7, SQL batches and sp_executesql requests) and
' hands the SQL to SQLite through Microsoft.Data.Sqlite; the database of a login is <data folder>/<name>.db.
' Usage: SqlServer <port> <data folder> <user> <password>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Microsoft.Data.Sqlite

Module Program
    Private Const PacketSize = 4096
    Private Const DoneMore = &H1, DoneError = &H2, DoneCount = &H10
    Private Const SelectCommand = &HC1
    Private ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private dataFolder, user, password As String

    Sub Main(args As String())
        dataFolder = args(1)
        user = args(2)
        password = args(3)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("Listening on " & listener.LocalEndpoint.ToString())
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            session.Start()
        Loop
    End Sub

    ''' <summary>
    ''' Messages of any type other than the four handled here get no answer at all, so a transaction
    ''' request, which SQL Server acknowledges, leaves the client waiting.
    ''' </summary>
    Private Sub Serve(client As TcpClient)
        Dim database As SqliteConnection = Nothing
        Try
            Using client
                Dim stream = client.GetStream()
                Do
                    Dim type As Byte
                    Dim message = ReadMessage(stream, type)
                    Select Case type
                        Case &H12
                            ' PRELOGIN: VERSION 12.0, ENCRYPTION not supported, so the session stays plain.
                            Send(stream, {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 12, 0, 0, 0, 0, 0, 2})
                        Case &H10
                            database = Login(stream, message)
                            If database Is Nothing Then Exit Do
                        Case &H1
                            Dim headers = BitConverter.ToInt32(message, 0)
                            Send(stream, Execute(database, Encoding.Unicode.GetString(message, headers, message.Length - headers), {}, False))
                        Case &H3
                            Dim values = ReadRpcParameters(message)
                            Send(stream, Execute(database, values(0).Value, values.Skip(2), True))
                    End Select
                Loop
            End Using
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        Finally
            database?.Dispose()
        End Try
    End Sub

    ' Reads the packets of one message up to the one marked end of message; returns their bodies joined.
    Private Function ReadMessage(stream As Stream, ByRef type As Byte) As Byte()
        Dim message As New MemoryStream
        Dim header(7) As Byte
        Do
            stream.ReadExactly(header)
            type = header(0)
            Dim body(header(2) * 256 + header(3) - 9) As Byte
            stream.ReadExactly(body)
            message.Write(body)
        Loop Until (header(1) And 1) = 1
        Return message.ToArray()
    End Function

    ' Sends a tabular response in packets of at most PacketSize bytes.
    Private Sub Send(stream As Stream, payload As Byte())
        Dim offset = 0
        Do
            Dim size = Math.Min(PacketSize - 8, payload.Length - offset)
            Dim length = size + 8
            stream.Write(New Byte() {4, If(offset + size = payload.Length, 1, 0), length >> 8, length And 255, 0, 0, 1, 0})
            stream.Write(payload, offset, size)
            offset += size
        Loop Until offset = payload.Length
    End Sub

    ' LOGIN7: checks the user and password and opens the login's database, or refuses them as SQL Server does.
    Private Function Login(stream As Stream, message As Byte()) As SqliteConnection
        Dim field = Function(position As Integer) New ArraySegment(Of Byte)(message, BitConverter.ToUInt16(message, position), 2 * BitConverter.ToUInt16(message, position + 2)).ToArray()
        ' The password's bytes are sent with their halves swapped and then XORed with A5.
        Dim passwordBytes = field(44).Select(Function(b) CByte((((b Xor &HA5) << 4) Or ((b Xor &HA5) >> 4)) And 255)).ToArray()
        Dim userName = Encoding.Unicode.GetString(field(40))
        Dim name = Encoding.Unicode.GetString(field(68))
        Dim path = IO.Path.Combine(dataFolder, name & ".db")
        Dim response = Tokens()
        If userName <> user OrElse Encoding.Unicode.GetString(passwordBytes) <> password Then
            WriteError(response, 18456, 14, "Login failed for user '" & userName & "'.")
        ElseIf Not File.Exists(path) Then
            WriteError(response, 4060, 11, "Cannot open database """ & name & """ requested by the login. The login failed.")
        Else
            WriteToken(response, &HE3, Sub(w)
                                           w.Write(CByte(1))
                                           WriteBVarChar(w, name)
                                           WriteBVarChar(w, "")
                                       End Sub)
            WriteToken(response, &HE3, Sub(w)
                                           w.Write(CByte(7))
                                           w.Write(CByte(Collation.Length))
                                           w.Write(Collation)
                                           w.Write(CByte(0))
                                       End Sub)
            WriteToken(response, &HAD, Sub(w)
                                           w.Write(New Byte() {1, &H74, 0, 0, 4})
                                           WriteBVarChar(w, "DordaFen SQL Server stand-in")
                                           w.Write(New Byte() {12, 0, 0, 0})
                                       End Sub)
            WriteToken(response, &HE3, Sub(w)
                                           w.Write(CByte(4))
                                           ' The packet size is always reported as 4096, whatever
                                           ' size the client asks for in LOGIN7, whereas SQL
                                           ' Server uses the size the client requests, within its
                                           ' limits.
                                           WriteBVarChar(w, PacketSize.ToString())
                                           WriteBVarChar(w, PacketSize.ToString())
                                       End Sub)
            WriteDone(response, &HFD, 0, 0, 0)
            Send(stream, ToBytes(response))
            Dim database As New SqliteConnection("Data Source=" & path)
            database.Open()
            Return database
        End If
        WriteDone(response, &HFD, DoneError, 0, 0)
        Send(stream, ToBytes(response))
        Return Nothing
    End Function

    ' An sp_executesql request: the statement, the parameter declarations, then the parameters, nvarchar or int.
    Private Function ReadRpcParameters(message As Byte()) As List(Of SqliteParameter)
        Dim position = BitConverter.ToInt32(message, 0)
        Dim nameLength = BitConverter.ToUInt16(message, position)
        position += If(nameLength = &HFFFF, 6, 4 + 2 * nameLength)
        Dim values As New List(Of SqliteParameter)
        Do While position < message.Length
            Dim name = Encoding.Unicode.GetString(message, position + 1, 2 * message(position))
            position += 2 + 2 * message(position)
            Dim value As Object = DBNull.Value
            Select Case message(position)
                Case &H26
                    Dim length = message(position + 2)
                    If length > 0 Then value = BitConverter.ToInt32(message, position + 3)
                    position += 3 + length
                Case &HE7
                    Dim length = BitConverter.ToUInt16(message, position + 8)
                    position += 10
                    If length <> &HFFFF Then
                        value = Encoding.Unicode.GetString(message, position, length)
                        position += length
                    End If
                Case Else
                    ' Any parameter type other than int and nvarchar raises an error that ends the
                    ' session, whereas SQL Server accepts all of its parameter types.
                    Throw New NotSupportedException("Parameter type " & message(position) & " is not served.")
            End Select
            values.Add(New SqliteParameter(name, value))
        Loop
        Return values
    End Function

    ' Runs the SQL on SQLite and answers with its result sets and the number of rows it changed, or its error.
    Private Function Execute(database As SqliteConnection, sql As String, parameters As IEnumerable(Of SqliteParameter), inProcedure As Boolean) As Byte()
        Dim response = Tokens()
        Dim done As Byte = If(inProcedure, &HFF, &HFD)
        Try
            Using command = database.CreateCommand()
                command.CommandText = sql
                command.Parameters.AddRange(parameters)
                Using reader = command.ExecuteReader()
                    Do
                        If reader.FieldCount > 0 Then
                            Dim count = 0
                            ' A column counts as int only if SQLite's declared type name contains
                            ' INT. Every other column, dates and decimals included, goes out as
                            ' nvarchar, unlike SQL Server, which returns each column in its own
                            ' type.
                            Dim isInteger = Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader.GetDataTypeName(i).ToUpperInvariant().Contains("INT")).ToArray()
                            WriteColumns(response, reader, isInteger)
                            While reader.Read()
                                WriteRow(response, reader, isInteger)
                                count += 1
                            End While
                            WriteDone(response, done, DoneCount Or DoneMore, SelectCommand, count)
                        End If
                    Loop While reader.NextResult()
                    ' The rows changed by all statements of the batch are reported once, as a
                    ' single count at the end, whereas SQL Server reports each statement's count
                    ' separately.
                    If reader.RecordsAffected >= 0 Then WriteDone(response, done, DoneCount Or DoneMore, 0, reader.RecordsAffected)
                End Using
            End Using
        Catch ex As SqliteException
            ' Every SQLite failure comes back as error 50000 at severity 16 with SQLite's own
            ' message, while SQL Server gives each kind of error its own number.
            WriteError(response, 50000, 16, ex.Message)
            WriteDone(response, done, DoneError Or DoneMore, 0, 0)
        End Try
        If inProcedure Then
            response.Write(CByte(&H79))
            response.Write(0)
            WriteDone(response, &HFE, 0, &HE0, 0)
        Else
            WriteDone(response, &HFD, 0, 0, 0)
        End If
        Return ToBytes(response)
    End Function

    Private Sub WriteColumns(w As BinaryWriter, reader As SqliteDataReader, isInteger As Boolean())
        w.Write(CByte(&H81))
        w.Write(CUShort(reader.FieldCount))
        For i = 0 To reader.FieldCount - 1
            w.Write(0)
            w.Write(CUShort(1))
            If isInteger(i) Then
                w.Write(New Byte() {&H26, 4})
            Else
                w.Write(CByte(&HE7))
                w.Write(CUShort(8000))
                w.Write(Collation)
            End If
            WriteBVarChar(w, reader.GetName(i))
        Next
    End Sub

    Private Sub WriteRow(w As BinaryWriter, reader As SqliteDataReader, isInteger As Boolean())
        w.Write(CByte(&HD1))
        For i = 0 To reader.FieldCount - 1
            If isInteger(i) Then
                If reader.IsDBNull(i) Then
                    w.Write(CByte(0))
                Else
                    w.Write(CByte(4))
                    w.Write(reader.GetInt32(i))
                End If
            ElseIf reader.IsDBNull(i) Then
                w.Write(UShort.MaxValue)
            Else
                Dim text = Encoding.Unicode.GetBytes(reader.GetString(i))
                w.Write(CUShort(text.Length))
                w.Write(text)
            End If
        Next
    End Sub

    Private Sub WriteError(w As BinaryWriter, number As Integer, severity As Byte, message As String)
        WriteToken(w, &HAA, Sub(e)
                                e.Write(number)
                                e.Write(New Byte() {1, severity})
                                e.Write(CUShort(message.Length))
                                e.Write(Encoding.Unicode.GetBytes(message))
                                WriteBVarChar(e, "")
                                WriteBVarChar(e, "")
                                e.Write(1)
                            End Sub)
    End Sub

    Private Sub WriteDone(w As BinaryWriter, token As Byte, status As Integer, command As Integer, count As Long)
        w.Write(token)
        w.Write(CUShort(status))
        w.Write(CUShort(command))
        w.Write(count)
    End Sub

    ' Writes a token whose body is preceded by its length.
    Private Sub WriteToken(w As BinaryWriter, token As Byte, body As Action(Of BinaryWriter))
        Dim content = Tokens()
        body(content)
        Dim bytes = ToBytes(content)
        w.Write(token)
        w.Write(CUShort(bytes.Length))
        w.Write(bytes)
    End Sub

    Private Sub WriteBVarChar(w As BinaryWriter, text As String)
        w.Write(CByte(text.Length))
        w.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    Private Function Tokens() As BinaryWriter
        Return New BinaryWriter(New MemoryStream)
    End Function

    Private Function ToBytes(w As BinaryWriter) As Byte()
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function
End Module
