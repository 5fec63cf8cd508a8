' Stand-in for SQL Server: the TDS side of one client connection (PRELOGIN, LOGIN7, SQL batch,
' sp_executesql RPC), answered with the results of Engine.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Public Class TdsSession

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private engine As Engine
    Private packetSize As Integer = 4096
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly Epoch As New DateTime(1900, 1, 1)

    Public Sub New(client As TcpClient)
        Me.client = client
        client.NoDelay = True
        stream = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim reset As Boolean
                Dim message = ReadMessage(type, reset)
                If message Is Nothing Then Exit Do
                If reset AndAlso engine IsNot Nothing Then engine.Reset()
                ' Any message type not listed here gets no reply at all, whereas SQL Server
                ' answers every request type it accepts.
                Select Case type
                    Case &H12
                        Send(PreLoginReply())
                    Case &H10
                        ' The LOGIN7 body is never read, so no user name, password or database is
                        ' checked; SQL Server rejects a failed login with an error instead.
                        engine = New Engine()
                        Send(LoginReply())
                        ' The 8000-byte packet size applies whatever size the client asked for in
                        ' LOGIN7, whereas SQL Server takes the size from the client's request.
                        packetSize = 8000
                    Case &H1
                        Dim headers As Integer = BitConverter.ToInt32(message, 0)
                        SendResults(engine.Execute(Encoding.Unicode.GetString(message, headers, message.Length - headers), Nothing), False)
                    Case &H3
                        Dim sql As String = Nothing
                        Dim parameters = ReadRpc(message, sql)
                        SendResults(engine.Execute(sql, parameters), True)
                    Case &H6
                        Dim w As New TokenWriter()
                        w.Done(&HFD, &H20, 0)
                        Send(w.ToArray())
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
        Finally
            If engine IsNot Nothing Then engine.Close()
            client.Close()
        End Try
    End Sub

    ' ---------------------------------------------------------------- packets

    Private Function ReadExactly(count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim read As Integer = 0
        While read < count
            Dim n = stream.Read(buffer, read, count - read)
            If n = 0 Then Return Nothing
            read += n
        End While
        Return buffer
    End Function

    ''' <summary>One whole message, its packets joined; Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte, ByRef reset As Boolean) As Byte()
        Dim body As New MemoryStream()
        Dim first As Boolean = True
        Do
            Dim header = ReadExactly(8)
            If header Is Nothing Then Return Nothing
            If first Then
                type = header(0)
                reset = (header(1) And &H8) <> 0
                first = False
            End If
            Dim length As Integer = (CInt(header(2)) << 8) Or header(3)
            Dim data = ReadExactly(length - 8)
            If data Is Nothing Then Return Nothing
            body.Write(data, 0, data.Length)
            If (header(1) And &H1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Private Sub Send(data As Byte())
        Dim offset As Integer = 0
        Dim packetId As Byte = 1
        Do
            Dim size As Integer = Math.Min(packetSize - 8, data.Length - offset)
            Dim last As Boolean = offset + size >= data.Length
            Dim header As Byte() = {&H4, If(last, CByte(1), CByte(0)), CByte((size + 8) >> 8), CByte((size + 8) And &HFF), 0, 0, packetId, 0}
            stream.Write(header, 0, 8)
            stream.Write(data, offset, size)
            offset += size
            packetId = CByte((packetId + 1) And &HFF)
            If last Then Exit Do
        Loop
        stream.Flush()
    End Sub

    ' ---------------------------------------------------------------- login

    Private Shared Function PreLoginReply() As Byte()
        ' VERSION, ENCRYPTION (2: not supported), THREADID (empty), MARS (off), terminator.
        Dim w As New TokenWriter()
        Dim options As Byte()() = {New Byte() {0, 15, 0, &H7, &HD0, 0, 0}, New Byte() {1, 2}, New Byte() {3}, New Byte() {4, 0}}
        Dim offset As Integer = options.Length * 5 + 1
        For Each o In options
            w.Bytes({o(0), CByte(offset >> 8), CByte(offset And &HFF), 0, CByte(o.Length - 1)})
            offset += o.Length - 1
        Next
        w.Byte(&HFF)
        For Each o In options
            w.Bytes(o.Skip(1).ToArray())
        Next
        Return w.ToArray()
    End Function

    Private Shared Function LoginReply() As Byte()
        Dim w As New TokenWriter()
        ' The database is reported as changed to Admin, whatever database the login named; SQL
        ' Server switches to the database the login asks for.
        w.EnvChange(1, TokenWriter.BVarChar("Admin"), TokenWriter.BVarChar("master"))
        w.EnvChange(7, New Byte() {5}.Concat(Collation).ToArray(), New Byte() {0})
        w.EnvChange(4, TokenWriter.BVarChar("8000"), TokenWriter.BVarChar("4096"))
        Dim ack As New TokenWriter()
        ack.Byte(1)
        ack.Bytes({&H74, 0, 0, &H4})
        ack.Bytes(TokenWriter.BVarChar("SQL Server stand-in"))
        ack.Bytes({15, 0, &H7, &HD0})
        w.Token(&HAD, ack.ToArray())
        w.Done(&HFD, 0, 0)
        Return w.ToArray()
    End Function

    ' ---------------------------------------------------------------- requests

    ''' <summary>The statement of an sp_executesql call and its named parameters.</summary>
    Private Shared Function ReadRpc(message As Byte(), ByRef sql As String) As Dictionary(Of String, Object)
        ' The procedure name or id is skipped, so every RPC runs as sp_executesql: the first
        ' parameter is the statement, the second (the declarations) is dropped, and the rest are
        ' bound by name. SQL Server runs whichever procedure is named.
        Dim r As New BinaryReader(New MemoryStream(message), Encoding.Unicode)
        r.ReadBytes(r.ReadInt32() - 4)
        Dim nameLength As UShort = r.ReadUInt16()
        If nameLength = &HFFFF Then r.ReadUInt16() Else r.ReadBytes(nameLength * 2)
        r.ReadUInt16()
        Dim parameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Dim index As Integer = 0
        While r.BaseStream.Position < r.BaseStream.Length
            Dim name As String = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            ' The parameter status flags are dropped, so output parameters never get values back,
            ' whereas SQL Server returns them as RETURNVALUE tokens.
            r.ReadByte()
            Dim value As Object = ReadValue(r)
            If index = 0 Then
                sql = CStr(value)
            ElseIf index > 1 Then
                parameters(name) = value
            End If
            index += 1
        End While
        Return parameters
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
        Dim data As New MemoryStream()
        Do
            Dim chunk As Integer = r.ReadInt32()
            If chunk = 0 Then Return data.ToArray()
            data.Write(r.ReadBytes(chunk), 0, chunk)
        Loop
    End Function

    ''' <summary>A parameter's value as SQLite takes it: Long, Double, String or Byte().</summary>
    Private Shared Function ReadValue(r As BinaryReader) As Object
        Dim type As Byte = r.ReadByte()
        Select Case type
            Case &H26, &H68, &H6D, &H6F
                r.ReadByte()
                Dim length As Byte = r.ReadByte()
                If length = 0 Then Return Nothing
                Dim data = r.ReadBytes(length)
                Select Case type
                    Case &H26
                        Select Case length
                            Case 1 : Return CLng(data(0))
                            Case 2 : Return CLng(BitConverter.ToInt16(data, 0))
                            Case 4 : Return CLng(BitConverter.ToInt32(data, 0))
                            Case Else : Return BitConverter.ToInt64(data, 0)
                        End Select
                    Case &H68
                        Return If(data(0) <> 0, 1L, 0L)
                    Case &H6D
                        Return If(length = 4, CDbl(BitConverter.ToSingle(data, 0)), BitConverter.ToDouble(data, 0))
                    Case Else
                        Dim moment As DateTime
                        If length = 4 Then
                            moment = Epoch.AddDays(BitConverter.ToUInt16(data, 0)).AddMinutes(BitConverter.ToUInt16(data, 2))
                        Else
                            moment = Epoch.AddDays(BitConverter.ToInt32(data, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(data, 4) / 0.3))
                        End If
                        ' A datetime parameter reaches the engine as text in this fixed format,
                        ' not as a date value.
                        Return moment.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
                End Select
            Case &H6A, &H6C
                r.ReadByte()
                r.ReadByte()
                Dim scale As Byte = r.ReadByte()
                Dim length As Byte = r.ReadByte()
                If length = 0 Then Return Nothing
                Dim positive As Boolean = r.ReadByte() = 1
                Dim digits = r.ReadBytes(length - 1).Concat(New Byte(15) {}).ToArray()
                Dim value As New Decimal(BitConverter.ToInt32(digits, 0), BitConverter.ToInt32(digits, 4), BitConverter.ToInt32(digits, 8), Not positive, scale)
                ' Decimal and numeric parameters become Double, so digits beyond Double's
                ' precision are lost, whereas SQL Server keeps them exact.
                Return CDbl(value)
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD
                Dim maxLength As UShort = r.ReadUInt16()
                If type <> &HA5 AndAlso type <> &HAD Then r.ReadBytes(5)
                Dim data As Byte()
                If maxLength = &HFFFF Then
                    data = ReadPlp(r)
                Else
                    Dim length As UShort = r.ReadUInt16()
                    data = If(length = &HFFFF, Nothing, r.ReadBytes(length))
                End If
                If data Is Nothing Then Return Nothing
                If type = &HE7 OrElse type = &HEF Then Return Encoding.Unicode.GetString(data)
                If type = &HA7 OrElse type = &HAF Then Return Encoding.Latin1.GetString(data)
                Return data
            Case &H30 : Return CLng(r.ReadByte())
            Case &H34 : Return CLng(r.ReadInt16())
            Case &H38 : Return CLng(r.ReadInt32())
            Case &H7F : Return r.ReadInt64()
            Case &H32 : Return If(r.ReadByte() <> 0, 1L, 0L)
            Case &H3E : Return r.ReadDouble()
        End Select
        ' Other parameter types, such as uniqueidentifier, datetime2 or time, throw here, and Run
        ' then logs the exception and closes the connection; SQL Server accepts these types.
        Throw New NotSupportedException("The SQL Server stand-in takes no parameter of TDS type " & type)
    End Function

    ' ---------------------------------------------------------------- results

    Private Sub SendResults(results As List(Of StatementResult), rpc As Boolean)
        Dim w As New TokenWriter()
        Dim failed As Boolean = False
        For i As Integer = 0 To results.Count - 1
            Dim result = results(i)
            Dim doneToken As Byte = If(rpc, CByte(&HFF), CByte(&HFD))
            Dim more As Integer = If(rpc OrElse i < results.Count - 1, 1, 0)
            If result.ErrorMessage Is Nothing AndAlso result.Columns IsNot Nothing Then
                Dim rows As New TokenWriter()
                Try
                    WriteResultSet(rows, result)
                    w.Bytes(rows.ToArray())
                Catch ex As Exception
                    result.ErrorMessage = ex.Message
                End Try
            End If
            If result.ErrorMessage IsNot Nothing Then
                failed = True
                Dim e As New TokenWriter()
                e.Int32(result.ErrorNumber)
                e.Byte(1)
                e.Byte(16)
                e.UInt16(CUShort(result.ErrorMessage.Length))
                e.Bytes(Encoding.Unicode.GetBytes(result.ErrorMessage))
                e.Bytes(TokenWriter.BVarChar("standin"))
                e.Bytes(TokenWriter.BVarChar(""))
                e.Int32(1)
                w.Token(&HAA, e.ToArray())
                w.Done(doneToken, &H2 Or more, 0)
            Else
                ' curcmd SELECT (0xC1) keeps a result set's rows out of RecordsAffected.
                w.Done(doneToken, If(result.Count >= 0, &H10, 0) Or more, Math.Max(result.Count, 0), If(result.Columns Is Nothing, 0, &HC1))
            End If
        Next
        If results.Count = 0 AndAlso Not rpc Then w.Done(&HFD, 0, 0)
        If rpc Then
            w.Byte(&H79)
            w.Int32(0)
            ' The procedure's return status is always 0.
            w.Done(&HFE, If(failed, &H2, 0), 0)
        End If
        Send(w.ToArray())
    End Sub

    Private Enum Wire
        Int1
        Int2
        Int4
        Int8
        Bit
        Float
        DateTime
        NVarChar
        NVarCharMax
    End Enum

    ''' <summary>The TDS type of a result column: from its declared type, else from its values.</summary>
    Private Shared Function WireType(declared As String, values As IEnumerable(Of Object)) As Wire
        Dim present = values.Where(Function(v) v IsNot Nothing AndAlso Not TypeOf v Is DBNull).ToList()
        Select Case declared.Split("("c)(0).Trim()
            Case "tinyint" : Return Wire.Int1
            Case "smallint" : Return Wire.Int2
            Case "int", "integer" : Return Wire.Int4
            Case "bigint" : Return Wire.Int8
            Case "bit" : Return Wire.Bit
            ' Decimal, numeric and money columns go out as 8-byte float, so SqlClient reads them
            ' as Double, where SQL Server would send them as decimal or money.
            Case "float", "real", "decimal", "numeric", "money" : Return Wire.Float
            ' A date column goes out as datetime, so the client gets a DateTime carrying a time
            ' part instead of a date.
            Case "datetime", "smalldatetime", "date" : Return Wire.DateTime
            Case ""
                If present.Count > 0 AndAlso present.All(Function(v) TypeOf v Is Long) Then
                    Return If(present.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), Wire.Int4, Wire.Int8)
                End If
                If present.Count > 0 AndAlso present.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then Return Wire.Float
        End Select
        Return If(present.Any(Function(v) v.ToString().Length > 4000), Wire.NVarCharMax, Wire.NVarChar)
    End Function

    Private Shared Sub WriteResultSet(w As TokenWriter, result As StatementResult)
        Dim types As New List(Of Wire)
        w.Byte(&H81)
        w.UInt16(CUShort(result.Columns.Count))
        For c As Integer = 0 To result.Columns.Count - 1
            Dim index = c
            Dim type = WireType(result.DeclaredTypes(c), result.Rows.Select(Function(row) row(index)))
            types.Add(type)
            w.Int32(0)
            w.UInt16(&H9)
            Select Case type
                Case Wire.Int1, Wire.Int2, Wire.Int4, Wire.Int8
                    w.Bytes({&H26, New Byte() {1, 2, 4, 8}(type)})
                Case Wire.Bit : w.Bytes({&H68, 1})
                Case Wire.Float : w.Bytes({&H6D, 8})
                Case Wire.DateTime : w.Bytes({&H6F, 8})
                Case Else
                    w.Byte(&HE7)
                    w.UInt16(If(type = Wire.NVarChar, CUShort(8000), CUShort(&HFFFF)))
                    w.Bytes(Collation)
            End Select
            w.Bytes(TokenWriter.BVarChar(result.Columns(c)))
        Next
        For Each row In result.Rows
            w.Byte(&HD1)
            For c As Integer = 0 To row.Length - 1
                Dim v = row(c)
                Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
                Select Case types(c)
                    Case Wire.Int1, Wire.Int2, Wire.Int4, Wire.Int8
                        Dim size = New Byte() {1, 2, 4, 8}(types(c))
                        If isNull Then
                            w.Byte(0)
                        Else
                            w.Byte(size)
                            w.Bytes(BitConverter.GetBytes(Convert.ToInt64(v, CultureInfo.InvariantCulture)).Take(size).ToArray())
                        End If
                    Case Wire.Bit
                        If isNull Then
                            w.Byte(0)
                        Else
                            Dim flag As Boolean
                            If Not (TypeOf v Is String AndAlso Boolean.TryParse(CStr(v), flag)) Then flag = Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
                            w.Bytes({1, If(flag, CByte(1), CByte(0))})
                        End If
                    Case Wire.Float
                        If isNull Then
                            w.Byte(0)
                        Else
                            w.Byte(8)
                            w.Bytes(BitConverter.GetBytes(Convert.ToDouble(v, CultureInfo.InvariantCulture)))
                        End If
                    Case Wire.DateTime
                        If isNull Then
                            w.Byte(0)
                        Else
                            Dim moment = DateTime.Parse(v.ToString(), CultureInfo.InvariantCulture)
                            w.Byte(8)
                            w.Int32((moment.Date - Epoch).Days)
                            w.Int32(CInt(Math.Round(moment.TimeOfDay.TotalMilliseconds * 0.3)))
                        End If
                    Case Wire.NVarChar
                        If isNull Then
                            w.UInt16(&HFFFF)
                        Else
                            Dim data = Encoding.Unicode.GetBytes(v.ToString())
                            w.UInt16(CUShort(data.Length))
                            w.Bytes(data)
                        End If
                    Case Wire.NVarCharMax
                        If isNull Then
                            w.Bytes(BitConverter.GetBytes(ULong.MaxValue))
                        Else
                            Dim data = Encoding.Unicode.GetBytes(v.ToString())
                            w.Bytes(BitConverter.GetBytes(CULng(data.Length)))
                            If data.Length > 0 Then
                                w.Int32(data.Length)
                                w.Bytes(data)
                            End If
                            w.Int32(0)
                        End If
                End Select
            Next
        Next
    End Sub

End Class

''' <summary>Little-endian token stream of a TDS reply.</summary>
Public Class TokenWriter
    Private ReadOnly buffer As New MemoryStream()

    Public Sub [Byte](value As Byte)
        buffer.WriteByte(value)
    End Sub

    Public Sub Bytes(values As Byte())
        buffer.Write(values, 0, values.Length)
    End Sub

    Public Sub UInt16(value As UShort)
        Bytes(BitConverter.GetBytes(value))
    End Sub

    Public Sub Int32(value As Integer)
        Bytes(BitConverter.GetBytes(value))
    End Sub

    Public Sub Token(type As Byte, body As Byte())
        [Byte](type)
        UInt16(CUShort(body.Length))
        Bytes(body)
    End Sub

    Public Sub EnvChange(type As Byte, newValue As Byte(), oldValue As Byte())
        Token(&HE3, {type}.Concat(newValue).Concat(oldValue).ToArray())
    End Sub

    Public Sub Done(token As Byte, status As Integer, count As Long, Optional command As Integer = 0)
        [Byte](token)
        UInt16(CUShort(status))
        UInt16(CUShort(command))
        Bytes(BitConverter.GetBytes(count))
    End Sub

    Public Shared Function BVarChar(text As String) As Byte()
        Return {CByte(text.Length)}.Concat(Encoding.Unicode.GetBytes(text)).ToArray()
    End Function

    Public Function ToArray() As Byte()
        Return buffer.ToArray()
    End Function
End Class
