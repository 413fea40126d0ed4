' Part of the SQL Server stand-in for ralteNo's tests and tries (see Program.vb).
' One client connection: reads TDS messages and answers them with token streams.
Public Class TdsSession

    Private Const PRELOGIN As Integer = &H12
    Private Const LOGIN7 As Integer = &H10
    Private Const SQLBATCH As Integer = &H1
    Private Const RPC As Integer = &H3
    Private Const ATTENTION As Integer = &H6
    Private Const REPLY As Byte = &H4

    Private Const DONE_MORE As Integer = &H1
    Private Const DONE_ERROR As Integer = &H2
    Private Const DONE_COUNT As Integer = &H10
    Private Const DONE_ATTN As Integer = &H20

    ' SQL_Latin1_General_CP1_CI_AS: LCID 0x0409 with its flags, then the sort id.
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private PacketSize As Integer = 4096
    Private Catalog As SqliteCatalog

    Public Sub New(client As TcpClient)
        Me.Client = client
        Net = client.GetStream()
    End Sub

    Public Sub Run()
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Try
            Do
                Dim msgType As Integer
                Dim payload As Byte() = ReadMessage(msgType)
                If payload Is Nothing Then Exit Do
                Select Case msgType
                    Case PRELOGIN
                        SendPrelogin()
                    Case LOGIN7
                        If Not Login(payload) Then Exit Do
                    Case SQLBATCH
                        Dim start As Integer = SkipAllHeaders(payload)
                        Dim text As String = Encoding.Unicode.GetString(payload, start, payload.Length - start)
                        Dim w As New TdsWriter()
                        WriteResults(w, Catalog.Execute(text, Nothing), False)
                        Send(w)
                    Case RPC
                        Dim w As New TdsWriter()
                        RunRpc(payload, w)
                        Send(w)
                    Case ATTENTION
                        Dim w As New TdsWriter()
                        ' Answers with an attention DONE only and cancels nothing, since each
                        ' batch has run to its end before the next message is read; SQL Server
                        ' stops the batch that is still running.
                        WriteDone(w, &HFD, DONE_ATTN, 0, 0)
                        Send(w)
                    Case Else
                        Dim w As New TdsWriter()
                        ' Any other message type, such as a transaction manager request, gets
                        ' error 50000 here, where SQL Server would carry it out.
                        WriteError(w, 50000, 16, "Message type " & msgType & " is not supported by the stand-in.")
                        WriteDone(w, &HFD, DONE_ERROR, 0, 0)
                        Send(w)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session error: " & ex.ToString())
        Finally
            Client.Close()
        End Try
    End Sub

    ' ---- packets -----------------------------------------------------------------------

    ' Reads packets up to the one with the EOM bit; Nothing when the client has gone.
    ' The reset-connection bits (0x08, 0x10) of pooled connections need no action here.
    Private Function ReadMessage(ByRef msgType As Integer) As Byte()
        Dim body As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadFully(header, 8) Then Return Nothing
            msgType = header(0)
            Dim status As Integer = header(1)
            Dim length As Integer = (CInt(header(2)) << 8) Or header(3)
            If length > 8 Then
                Dim data(length - 9) As Byte
                If Not ReadFully(data, data.Length) Then Return Nothing
                body.Write(data, 0, data.Length)
            End If
            If (status And 1) <> 0 Then Exit Do
        Loop
        Return body.ToArray()
    End Function

    Private Function ReadFully(buffer As Byte(), count As Integer) As Boolean
        Dim got As Integer = 0
        While got < count
            Dim n As Integer = Net.Read(buffer, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ' Cuts the reply into packets of the negotiated size, EOM on the last one.
    Private Sub Send(w As TdsWriter)
        Dim data As Byte() = w.ToArray()
        Dim max As Integer = PacketSize - 8
        Dim output As New MemoryStream()
        Dim offset As Integer = 0
        Dim packetId As Integer = 1
        Do
            Dim n As Integer = Math.Min(max, data.Length - offset)
            Dim last As Boolean = offset + n >= data.Length
            Dim total As Integer = n + 8
            output.WriteByte(REPLY)
            output.WriteByte(If(last, CByte(1), CByte(0)))
            output.WriteByte(CByte(total >> 8))
            output.WriteByte(CByte(total And &HFF))
            output.WriteByte(0)
            output.WriteByte(0)
            output.WriteByte(CByte(packetId And &HFF))
            output.WriteByte(0)
            output.Write(data, offset, n)
            offset += n
            packetId += 1
            If last Then Exit Do
        Loop
        Dim bytes As Byte() = output.ToArray()
        Net.Write(bytes, 0, bytes.Length)
    End Sub

    ' ---- login -------------------------------------------------------------------------

    Private Sub SendPrelogin()
        ' Options: VERSION, ENCRYPTION (NOT_SUP), INSTOPT, THREADID (empty), MARS (off).
        Dim options As Byte()() = {
            New Byte() {15, 0, &H7, &HD0, 0, 0},
            New Byte() {2},
            New Byte() {0},
            New Byte() {},
            New Byte() {0}}
        ' Encryption is always answered as not supported and MARS as off, whatever the client asks
        ' for.
        Dim w As New TdsWriter()
        Dim offset As Integer = options.Length * 5 + 1
        For i As Integer = 0 To options.Length - 1
            w.U8(i)
            w.U8(offset >> 8) : w.U8(offset And &HFF)
            w.U8(options(i).Length >> 8) : w.U8(options(i).Length And &HFF)
            offset += options(i).Length
        Next
        w.U8(&HFF)
        For Each o As Byte() In options
            w.Raw(o)
        Next
        Send(w)
    End Sub

    Private Function Login(p As Byte()) As Boolean
        ' The user name and password in LOGIN7 are never read, so every login naming a usable
        ' database succeeds; SQL Server checks them and fails the login otherwise.
        Dim requested As Integer = BitConverter.ToInt32(p, 8)
        Dim dbOffset As Integer = BitConverter.ToUInt16(p, 68)
        Dim dbChars As Integer = BitConverter.ToUInt16(p, 70)
        Dim database As String = If(dbChars > 0, Encoding.Unicode.GetString(p, dbOffset, dbChars * 2), "master")
        Dim w As New TdsWriter()
        Try
            Catalog = SqliteCatalog.Open(database)
        Catch ex As Exception
            Console.Error.WriteLine("cannot open catalog " & database & ": " & ex.Message)
            WriteError(w, 4060, 11, "Cannot open database """ & database & """ requested by the login. " & ex.Message)
            WriteDone(w, &HFD, DONE_ERROR, 0, 0)
            Send(w)
            Return False
        End Try

        Dim newSize As Integer = If(requested >= 512 AndAlso requested <= 32767, requested, 4096)
        WriteEnvChange(w, 1, database, "master")
        ' Collation (type 7): new value 5 bytes, no old value.
        w.U8(&HE3) : w.U16(1 + 1 + Collation.Length + 1)
        w.U8(7) : w.U8(Collation.Length) : w.Raw(Collation) : w.U8(0)
        ' LOGINACK: SQL interface, TDS 7.4, program name, server version 15.0.2000.
        Dim progName As String = "Microsoft SQL Server"
        w.U8(&HAD) : w.U16(1 + 4 + 1 + progName.Length * 2 + 4)
        w.U8(1)
        w.Raw(New Byte() {&H74, 0, 0, &H4})
        w.BVarChar(progName)
        w.Raw(New Byte() {15, 0, &H7, &HD0})
        WriteEnvChange(w, 4, newSize.ToString(), PacketSize.ToString())
        WriteDone(w, &HFD, 0, 0, 0)
        Send(w)
        PacketSize = newSize
        Return True
    End Function

    Private Sub WriteEnvChange(w As TdsWriter, type As Integer, newValue As String, oldValue As String)
        w.U8(&HE3)
        w.U16(1 + 1 + newValue.Length * 2 + 1 + oldValue.Length * 2)
        w.U8(type)
        w.BVarChar(newValue)
        w.BVarChar(oldValue)
    End Sub

    ' SQL batch and RPC payloads of TDS 7.2+ start with ALL_HEADERS (total length first).
    Private Shared Function SkipAllHeaders(p As Byte()) As Integer
        If p.Length >= 4 Then
            Dim total As Integer = BitConverter.ToInt32(p, 0)
            If total >= 4 AndAlso total <= p.Length Then Return total
        End If
        Return 0
    End Function

    ' ---- RPC (sp_executesql) -------------------------------------------------------------

    Private Sub RunRpc(p As Byte(), w As TdsWriter)
        Dim r As New TdsReader(p, SkipAllHeaders(p))
        Dim nameLen As Integer = r.U16()
        Dim procName As String
        If nameLen = &HFFFF Then
            Dim procId As Integer = r.U16()
            procName = If(procId = 10, "sp_executesql", "#" & procId)
        Else
            procName = r.Chars(nameLen)
        End If
        r.U16() ' option flags
        Dim values As New List(Of KeyValuePair(Of String, Object))()
        While r.Position < p.Length
            Dim name As String = r.Chars(r.U8())
            r.U8() ' status flags
            values.Add(New KeyValuePair(Of String, Object)(name, r.ParamValue()))
        End While

        ' Only sp_executesql is run; any other procedure, sp_prepexec or sp_execute among them,
        ' gets error 2812, where SQL Server would run it.
        If Not procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse values.Count = 0 Then
            WriteError(w, 2812, 16, "Could not find stored procedure '" & procName & "'.")
            WriteDone(w, &HFE, DONE_ERROR, 0, 0)
            Return
        End If
        Dim sql As String = CStr(values(0).Value)
        Dim params As New List(Of KeyValuePair(Of String, Object))()
        ' Parameters start at the third value; the second, the declaration list, is ignored, so
        ' declared types and OUTPUT are not applied and no output value is sent back, unlike SQL
        ' Server.
        For i As Integer = 2 To values.Count - 1
            params.Add(values(i))
        Next
        Dim results As List(Of StatementResult) = Catalog.Execute(sql, params)
        WriteResults(w, results, True)
        w.U8(&H79) : w.I32(0) ' RETURNSTATUS
        Dim failed As Boolean = results.Exists(Function(x) x.ErrorText IsNot Nothing)
        WriteDone(w, &HFE, If(failed, DONE_ERROR, 0), 0, 0)
    End Sub

    ' ---- result tokens --------------------------------------------------------------------

    ' Each statement: its result set or error, then DONE (batch) or DONEINPROC (RPC).
    Private Sub WriteResults(w As TdsWriter, results As List(Of StatementResult), inProc As Boolean)
        Dim token As Integer = If(inProc, &HFF, &HFD)
        If results.Count = 0 AndAlso Not inProc Then
            WriteDone(w, &HFD, 0, 0, 0)
            Return
        End If
        For i As Integer = 0 To results.Count - 1
            Dim res As StatementResult = results(i)
            Dim more As Integer = If(inProc OrElse i < results.Count - 1, DONE_MORE, 0)
            If res.ErrorText IsNot Nothing Then
                WriteError(w, res.ErrorNumber, res.ErrorClass, res.ErrorText)
                WriteDone(w, token, DONE_ERROR Or more, res.CurCmd, 0)
            ElseIf res.Columns IsNot Nothing Then
                WriteColumns(w, res.Columns)
                For Each row As Object() In res.Rows
                    w.U8(&HD1)
                    For c As Integer = 0 To res.Columns.Count - 1
                        WriteValue(w, res.Columns(c), row(c))
                    Next
                Next
                WriteDone(w, token, DONE_COUNT Or more, &HC1, res.Rows.Count)
            ElseIf res.Count >= 0 Then
                WriteDone(w, token, DONE_COUNT Or more, res.CurCmd, res.Count)
            Else
                WriteDone(w, token, more, res.CurCmd, 0)
            End If
        Next
    End Sub

    Private Shared Sub WriteDone(w As TdsWriter, token As Integer, status As Integer, curCmd As Integer, count As Long)
        w.U8(token) : w.U16(status) : w.U16(curCmd) : w.I64(count)
    End Sub

    Private Shared Sub WriteError(w As TdsWriter, number As Integer, severity As Integer, message As String)
        Dim server As String = "standin"
        w.U8(&HAA)
        w.U16(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4)
        w.I32(number)
        w.U8(1) ' state
        w.U8(severity)
        w.U16(message.Length) : w.Raw(Encoding.Unicode.GetBytes(message))
        w.BVarChar(server)
        w.BVarChar("")
        w.I32(1) ' line number
    End Sub

    Private Shared Sub WriteColumns(w As TdsWriter, columns As List(Of ResultColumn))
        w.U8(&H81)
        w.U16(columns.Count)
        For Each c As ResultColumn In columns
            w.I32(0)      ' user type
            ' Every column is described as nullable, while SQL Server reports each column's real
            ' nullability.
            w.U16(&H9)    ' nullable, updatable unknown
            Select Case c.Kind
                Case "int" : w.U8(&H26) : w.U8(4)
                Case "bigint" : w.U8(&H26) : w.U8(8)
                Case "float" : w.U8(&H6D) : w.U8(8)
                Case "real" : w.U8(&H6D) : w.U8(4)
                Case "money" : w.U8(&H6E) : w.U8(8)
                Case "bit" : w.U8(&H68) : w.U8(1)
                Case "datetime" : w.U8(&H6F) : w.U8(8)
                Case "nvarchar"
                    w.U8(&HE7) : w.U16(c.Size * 2) : w.Raw(Collation)
                Case "ntext"
                    w.U8(&H63) : w.I32(&H7FFFFFFE) : w.Raw(Collation)
                    w.U8(1) : w.UsVarChar("t")
                Case "image"
                    w.U8(&H22) : w.I32(&H7FFFFFFF)
                    w.U8(1) : w.UsVarChar("t")
            End Select
            w.BVarChar(c.Name)
        Next
    End Sub

    Private Shared ReadOnly TextPointer As Byte() = New Byte(15) {}
    Private Shared ReadOnly TextTimestamp As Byte() = New Byte(7) {}

    Private Shared Sub WriteValue(w As TdsWriter, c As ResultColumn, v As Object)
        If v Is Nothing OrElse TypeOf v Is DBNull Then
            Select Case c.Kind
                Case "nvarchar" : w.U16(&HFFFF)
                Case Else : w.U8(0) ' fixed-length nullable types and the text pointer of ntext/image
            End Select
            Return
        End If
        Select Case c.Kind
            Case "int" : w.U8(4) : w.I32(Convert.ToInt32(v))
            Case "bigint" : w.U8(8) : w.I64(Convert.ToInt64(v))
            Case "float" : w.U8(8) : w.F64(Convert.ToDouble(v))
            Case "real" : w.U8(4) : w.F32(Convert.ToSingle(v))
            Case "money"
                Dim scaled As Long = CLng(Math.Round(Convert.ToDecimal(v) * 10000D))
                w.U8(8) : w.I32(CInt(scaled >> 32)) : w.I32(CInt(scaled And &HFFFFFFFFL))
            Case "bit" : w.U8(1) : w.U8(If(Values.ToBit(v), 1, 0))
            Case "datetime"
                Dim d As DateTime = CDate(v)
                Dim days As Integer = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim ticks As Long = CLng(Math.Round(d.TimeOfDay.Ticks / 10000.0 * 0.3, MidpointRounding.AwayFromZero))
                If ticks >= 25920000L Then days += 1 : ticks = 0
                w.U8(8) : w.I32(days) : w.I32(CInt(ticks))
            Case "nvarchar"
                Dim b As Byte() = Encoding.Unicode.GetBytes(Values.ToText(v))
                w.U16(b.Length) : w.Raw(b)
            Case "ntext", "image"
                Dim b As Byte() = If(c.Kind = "image", Values.ToBytes(v), Encoding.Unicode.GetBytes(Values.ToText(v)))
                w.U8(16) : w.Raw(TextPointer) : w.Raw(TextTimestamp)
                w.I32(b.Length) : w.Raw(b)
        End Select
    End Sub

End Class

' Little-endian token writer.
Public Class TdsWriter
    Private ReadOnly Buffer As New MemoryStream()

    Public Sub U8(v As Integer)
        Buffer.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Public Sub I64(v As Long)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Public Sub F64(v As Double)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Public Sub F32(v As Single)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Public Sub Raw(b As Byte())
        Buffer.Write(b, 0, b.Length)
    End Sub
    ' Length in characters as one byte, then UTF-16.
    Public Sub BVarChar(s As String)
        U8(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    ' Length in characters as two bytes, then UTF-16.
    Public Sub UsVarChar(s As String)
        U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Function ToArray() As Byte()
        Return Buffer.ToArray()
    End Function
End Class

' Reads RPC parameters: TYPE_INFO then the value, turned into what SQLite stores.
Public Class TdsReader
    Private ReadOnly Data As Byte()
    Public Position As Integer

    Public Sub New(data As Byte(), start As Integer)
        Me.Data = data
        Position = start
    End Sub

    Public Function U8() As Integer
        Position += 1
        Return Data(Position - 1)
    End Function
    Public Function U16() As Integer
        Position += 2
        Return BitConverter.ToUInt16(Data, Position - 2)
    End Function
    Public Function I32() As Integer
        Position += 4
        Return BitConverter.ToInt32(Data, Position - 4)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(Data, Position, b, 0, n)
        Position += n
        Return b
    End Function
    Public Function Chars(n As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(n * 2))
    End Function

    ' Partially length-prefixed (PLP) value: total length, then chunks up to a zero chunk.
    Private Function Plp() As Byte()
        Dim total As Long = BitConverter.ToInt64(Data, Position)
        Position += 8
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n As Integer = I32()
            If n = 0 Then Exit Do
            ms.Write(Data, Position, n)
            Position += n
        Loop
        Return ms.ToArray()
    End Function

    Public Function ParamValue() As Object
        Dim type As Integer = U8()
        Select Case type
            Case &H26, &H68, &H6D, &H6E, &H6F ' INTN, BITN, FLTN, MONEYN, DATETIMN
                U8() ' max length
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                Dim b As Byte() = Bytes(n)
                Select Case type
                    Case &H26
                        Select Case n
                            Case 1 : Return CLng(b(0))
                            Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                            Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                            Case Else : Return BitConverter.ToInt64(b, 0)
                        End Select
                    Case &H68 : Return If(b(0) <> 0, 1L, 0L)
                    Case &H6D
                        If n = 4 Then Return Values.RealToDouble(BitConverter.ToSingle(b, 0))
                        Return BitConverter.ToDouble(b, 0)
                    Case &H6E
                        If n = 4 Then Return BitConverter.ToInt32(b, 0) / 10000.0
                        Dim scaled As Long = (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)
                        ' A money value becomes a Double, so large amounts can lose their last
                        ' digits, unlike SQL Server's exact money.
                        Return CDbl(CDec(scaled) / 10000D)
                    Case Else
                        Dim days As Integer, ms As Double
                        If n = 4 Then
                            days = BitConverter.ToUInt16(b, 0)
                            ms = BitConverter.ToUInt16(b, 2) * 60000.0
                        Else
                            days = BitConverter.ToInt32(b, 0)
                            ms = Math.Round(BitConverter.ToUInt32(b, 4) * 10.0 / 3.0, MidpointRounding.AwayFromZero)
                        End If
                        Return Values.DateText(New DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(ms))
                End Select
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                U8() : U8()
                Dim scale As Integer = U8()
                Dim n As Integer = U8()
                If n = 0 Then Return DBNull.Value
                Dim positive As Boolean = U8() = 1
                Dim b As Byte() = Bytes(n - 1)
                Dim mag As Byte() = New Byte(15) {}
                Array.Copy(b, mag, Math.Min(b.Length, 16))
                Dim d As New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), Not positive, CByte(scale))
                ' A decimal or numeric parameter becomes a Double and can lose digits beyond about
                ' 15 significant ones; SQL Server keeps the exact value.
                Return CDbl(d)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' NVARCHAR, NCHAR, VARCHAR, CHAR, VARBINARY, BINARY
                Dim max As Integer = U16()
                Dim isText As Boolean = type <> &HA5 AndAlso type <> &HAD
                If isText Then Bytes(5) ' collation
                Dim b As Byte()
                If max = &HFFFF Then
                    b = Plp()
                Else
                    Dim n As Integer = U16()
                    b = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                If b Is Nothing Then Return DBNull.Value
                Return Decode(type, b)
            Case &H63, &H23, &H22 ' NTEXT, TEXT, IMAGE
                I32() ' max length
                If type <> &H22 Then Bytes(5)
                Dim n As Integer = I32()
                If n < 0 Then Return DBNull.Value
                Return Decode(type, Bytes(n))
            Case Else
                ' Other parameter types, among them uniqueidentifier, date, time and datetime2,
                ' throw here; Run then logs the error and closes the connection, while SQL Server
                ' accepts them.
                Throw New NotSupportedException("parameter type 0x" & type.ToString("X2"))
        End Select
    End Function

    Private Shared Function Decode(type As Integer, b As Byte()) As Object
        Select Case type
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(b)
            ' VARCHAR, CHAR and TEXT bytes are always read as code page 1252, ignoring the
            ' collation the client sent, while SQL Server decodes them by that collation.
            Case &HA7, &HAF, &H23 : Return Encoding.GetEncoding(1252).GetString(b)
            Case Else : Return b
        End Select
    End Function
End Class
