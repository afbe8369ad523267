' Stand-in for Microsoft SQL Server: TDS response tokens, column types and packet output.
Imports System.Globalization
Imports System.IO
Imports System.Text

' One result column as sent in COLMETADATA. Kind: int bigint smallint tinyint bit float money decimal datetime nvarchar varbinary.
Public Class Col
    Public Name As String, Kind As String = "nvarchar", Size As Integer = 4000, Prec As Integer = 18, Scale As Integer
    Public Nullable As Boolean = True, Identity As Boolean, IsKey As Boolean
    Public Table As String, BaseName As String    ' Nothing for expressions

    ' Sets Kind/Size/Prec/Scale from a declared SQL Server type such as "decimal(18,3)"; False when unknown.
    Function SetType(decl As String) As Boolean
        decl = If(decl, "").Trim().ToLowerInvariant()
        Dim p = decl.IndexOf("("c), args = New Integer() {}
        Dim base = If(p < 0, decl, decl.Substring(0, p)).Trim()
        If p >= 0 Then args = decl.Substring(p + 1).TrimEnd(")"c, " "c).Split(","c).Select(Function(x) If(Integer.TryParse(x.Trim(), Nothing), Integer.Parse(x.Trim()), -1)).ToArray()
        Select Case base
            Case "int", "integer" : Kind = "int"
            Case "bigint", "smallint", "tinyint", "bit", "money" : Kind = base
            Case "smallmoney" : Kind = "money"
            Case "float", "real", "double" : Kind = "float"
            Case "decimal", "numeric"
                Kind = "decimal" : Prec = If(args.Length > 0 AndAlso args(0) > 0, args(0), 18) : Scale = If(args.Length > 1 AndAlso args(1) >= 0, args(1), 0)
            ' date, smalldatetime and datetime2 all become the datetime kind in this stub, so
            ' clients see them as datetime columns, whereas SQL Server reports each of them with
            ' its own TDS type.
            Case "datetime", "date", "smalldatetime", "datetime2" : Kind = "datetime"
            ' uniqueidentifier is sent as nvarchar text here, whereas SQL Server sends it with its
            ' own GUID type and 16-byte values.
            Case "nvarchar", "varchar", "nchar", "char", "sysname", "uniqueidentifier"
                Kind = "nvarchar" : Size = If(args.Length > 0 AndAlso args(0) > 0, args(0), 4000)
                If Size > 4000 Then Size = -1
            Case "ntext", "text", "xml" : Kind = "nvarchar" : Size = -1
            Case "image", "varbinary", "binary"
                Kind = "varbinary" : Size = If(args.Length > 0 AndAlso args(0) > 0 AndAlso args(0) <= 8000 AndAlso base <> "image", args(0), -1)
            Case Else : Return False
        End Select
        Return True
    End Function

    ' Type of an expression column, from its values.
    Sub Infer(vals As IEnumerable(Of Object))
        Dim kinds = vals.Where(Function(v) Not TypeOf v Is DBNull).Select(Function(v) v.GetType()).Distinct().ToList()
        Kind = "nvarchar" : Size = 4000
        If kinds.Count = 0 Then Size = 1 : Return
        If kinds.All(Function(t) t Is GetType(Long)) Then
            Kind = If(vals.All(Function(v) TypeOf v Is DBNull OrElse (CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue)), "int", "bigint")
        ElseIf kinds.All(Function(t) t Is GetType(Long) OrElse t Is GetType(Double)) Then
            Kind = "float"
        ElseIf kinds.All(Function(t) t Is GetType(String)) AndAlso vals.All(Function(v) TypeOf v Is DBNull OrElse
                     Text.RegularExpressions.Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")) Then
            Kind = "datetime"    ' GETDATE(), DATEADD on a datetime
        ElseIf kinds.All(Function(t) t Is GetType(Byte())) Then
            Kind = "varbinary" : Size = -1
        End If
    End Sub
End Class

Public Class TdsOut
    Public ReadOnly Buf As New MemoryStream()
    Private lastDone As Long = -1

    Sub U8(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub
    Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Sub Bytes(b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    Sub BVarchar(s As String)
        U8(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub UsVarchar(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub Collation()
        Bytes(New Byte() {9, 4, &HD0, 0, &H34})
    End Sub

    ' DONE (FD), DONEPROC (FE), DONEINPROC (FF).
    Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        lastDone = Buf.Position
        U8(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    ' Ends a SQL batch response: the last DONE loses its MORE bit, or a final DONE is added.
    Sub FinishBatch()
        Dim b = Buf.GetBuffer()
        If lastDone >= 0 AndAlso lastDone + 13 = Buf.Length AndAlso b(CInt(lastDone)) = &HFD Then
            b(CInt(lastDone) + 1) = CByte(b(CInt(lastDone) + 1) And &HFE)
        Else
            Done(&HFD, 0, 0, 0)
        End If
    End Sub

    Sub Message(isError As Boolean, number As Integer, cls As Integer, text As String, proc As String)
        Dim m As New TdsOut
        ' The server name is always "SqlServer", and the state and line number are always 1 in
        ' this stub, whereas SQL Server sends its own server name, the error's state and the line
        ' of the batch that raised it.
        m.I32(number) : m.U8(1) : m.U8(cls) : m.UsVarchar(text) : m.BVarchar("SqlServer") : m.BVarchar(If(proc, "")) : m.I32(1)
        U8(If(isError, &HAA, &HAB)) : U16(CInt(m.Buf.Length)) : Bytes(m.Buf.ToArray())
    End Sub

    Sub EnvString(type As Integer, newV As String, oldV As String)
        Dim m As New TdsOut
        m.U8(type) : m.BVarchar(newV) : m.BVarchar(oldV)
        U8(&HE3) : U16(CInt(m.Buf.Length)) : Bytes(m.Buf.ToArray())
    End Sub

    Sub EnvBinary(type As Integer, newV As Byte(), oldV As Byte())
        Dim m As New TdsOut
        m.U8(type) : m.U8(newV.Length) : m.Bytes(newV) : m.U8(oldV.Length) : m.Bytes(oldV)
        U8(&HE3) : U16(CInt(m.Buf.Length)) : Bytes(m.Buf.ToArray())
    End Sub

    ' Writes the buffer as type-4 packets of at most packetSize bytes.
    Sub Send(s As Stream, packetSize As Integer)
        Dim data = Buf.ToArray(), per = packetSize - 8, pos = 0, id = 1
        Do
            Dim n = Math.Min(per, data.Length - pos)
            Dim pk(n + 7) As Byte
            pk(0) = 4 : pk(1) = CByte(If(pos + n >= data.Length, 1, 0)) : pk(2) = CByte((n + 8) >> 8) : pk(3) = CByte((n + 8) And &HFF)
            pk(5) = &H33 : pk(6) = CByte(id And &HFF)
            Array.Copy(data, pos, pk, 8, n)
            s.Write(pk, 0, pk.Length)
            pos += n : id += 1
        Loop While pos < data.Length
        s.Flush()
    End Sub

    ' ---- result sets ----

    Sub ColMetadata(cols As List(Of Col))
        U8(&H81) : U16(cols.Count)
        For Each c In cols
            I32(0)
            U16(If(c.Table Is Nothing, 0, If(c.Identity, &H10, &H8)) Or If(c.Nullable, 1, 0))
            Dim n = c.Nullable
            Select Case c.Kind
                Case "int" : If n Then U8(&H26) : U8(4) Else U8(&H38)
                Case "bigint" : If n Then U8(&H26) : U8(8) Else U8(&H7F)
                Case "smallint" : If n Then U8(&H26) : U8(2) Else U8(&H34)
                Case "tinyint" : If n Then U8(&H26) : U8(1) Else U8(&H30)
                Case "bit" : If n Then U8(&H68) : U8(1) Else U8(&H32)
                Case "float" : If n Then U8(&H6D) : U8(8) Else U8(&H3E)
                Case "money" : If n Then U8(&H6E) : U8(8) Else U8(&H3C)
                Case "datetime" : If n Then U8(&H6F) : U8(8) Else U8(&H3D)
                ' Decimal columns always declare 17 bytes here, and Value always writes 17-byte
                ' values, whereas SQL Server sizes both by precision (5, 9, 13 or 17 bytes).
                Case "decimal" : U8(&H6A) : U8(17) : U8(c.Prec) : U8(c.Scale)
                Case "nvarchar" : U8(&HE7) : U16(If(c.Size < 0, &HFFFF, c.Size * 2)) : Collation()
                Case Else : U8(&HA5) : U16(If(c.Size < 0, &HFFFF, c.Size))
            End Select
            BVarchar(c.Name)
        Next
    End Sub

    ' TABNAME + COLINFO (browse mode): base tables, key columns, expressions.
    Sub BrowseInfo(cols As List(Of Col))
        Dim tabs = cols.Where(Function(c) c.Table IsNot Nothing).Select(Function(c) c.Table).Distinct(StringComparer.OrdinalIgnoreCase).ToList()
        Dim m As New TdsOut
        For Each t In tabs
            m.U8(1) : m.UsVarchar(t)
        Next
        U8(&HA4) : U16(CInt(m.Buf.Length)) : Bytes(m.Buf.ToArray())
        m = New TdsOut
        For i = 0 To cols.Count - 1
            Dim c = cols(i)
            Dim ti = If(c.Table Is Nothing, 0, tabs.FindIndex(Function(x) String.Equals(x, c.Table, StringComparison.OrdinalIgnoreCase)) + 1)
            Dim renamed = c.Table IsNot Nothing AndAlso Not String.Equals(c.BaseName, c.Name, StringComparison.OrdinalIgnoreCase)
            m.U8(i + 1) : m.U8(ti) : m.U8(If(c.IsKey, 8, 0) Or If(c.Table Is Nothing, 4, 0) Or If(renamed, &H20, 0))
            If renamed Then m.BVarchar(c.BaseName)
        Next
        U8(&HA5) : U16(CInt(m.Buf.Length)) : Bytes(m.Buf.ToArray())
    End Sub

    Sub Row(cols As List(Of Col), vals As Object())
        U8(&HD1)
        For i = 0 To cols.Count - 1
            Value(cols(i), vals(i))
        Next
    End Sub

    Private Sub Value(c As Col, v As Object)
        Dim n = c.Nullable
        If TypeOf v Is DBNull OrElse v Is Nothing Then
            If c.Kind = "nvarchar" OrElse c.Kind = "varbinary" Then
                If c.Size < 0 Then I64(-1) Else U16(&HFFFF)
            Else
                U8(0)
            End If
            Return
        End If
        Select Case c.Kind
            Case "int" : If n Then U8(4)
                I32(CInt(ToLong(v)))
            Case "bigint" : If n Then U8(8)
                I64(ToLong(v))
            Case "smallint" : If n Then U8(2)
                Bytes(BitConverter.GetBytes(CShort(ToLong(v))))
            Case "tinyint" : If n Then U8(1)
                U8(CInt(ToLong(v)))
            Case "bit" : If n Then U8(1)
                U8(If(ToLong(v) <> 0, 1, 0))
            Case "float" : If n Then U8(8)
                Bytes(BitConverter.GetBytes(ToDouble(v)))
            Case "money" : If n Then U8(8)
                Dim b = BitConverter.GetBytes(CLng(Math.Round(ToDec(v) * 10000D)))
                Buf.Write(b, 4, 4) : Buf.Write(b, 0, 4)
            Case "datetime" : If n Then U8(8)
                Dim d = ToDate(v)
                Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays), ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks = 0
                I32(days) : I32(CInt(ticks))
            Case "decimal"
                Dim d = Math.Round(ToDec(v), c.Scale, MidpointRounding.AwayFromZero)
                Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, c.Scale))))
                U8(17) : U8(If(d < 0, 0, 1)) : I32(bits(0)) : I32(bits(1)) : I32(bits(2)) : I32(0)
            Case "nvarchar"
                Dim b = Encoding.Unicode.GetBytes(ToStr(v))
                If c.Size < 0 Then Plp(b) Else U16(b.Length) : Bytes(b)
            Case Else
                Dim b = If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(ToStr(v)))
                If c.Size < 0 Then Plp(b) Else U16(b.Length) : Bytes(b)
        End Select
    End Sub

    Private Sub Plp(b As Byte())
        I64(b.Length)
        If b.Length > 0 Then I32(b.Length) : Bytes(b)
        I32(0)
    End Sub

    ' ---- value conversions (SQLite values -> declared types) ----

    Shared Function ToDouble(v As Object) As Double
        If TypeOf v Is String Then
            Dim d As Double
            If Double.TryParse(CStr(v).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
            If CStr(v).Trim() = "" Then Return 0
            Throw New SqlError(8114, "Error converting data type nvarchar to numeric: '" & CStr(v) & "'.")
        End If
        Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
    End Function
    Shared Function ToLong(v As Object) As Long
        If TypeOf v Is Long Then Return CLng(v)
        If TypeOf v Is String AndAlso (CStr(v).Equals("true", StringComparison.OrdinalIgnoreCase) OrElse CStr(v).Equals("false", StringComparison.OrdinalIgnoreCase)) Then Return If(CStr(v).Length = 4, 1, 0)
        Return CLng(Math.Truncate(ToDouble(v)))
    End Function
    Shared Function ToDec(v As Object) As Decimal
        If TypeOf v Is Long Then Return CLng(v)
        If TypeOf v Is String Then
            Dim d As Decimal
            If Decimal.TryParse(CStr(v).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
        End If
        Return CDec(ToDouble(v))
    End Function
    Shared Function ToStr(v As Object) As String
        If TypeOf v Is Double Then Return CDbl(v).ToString(CultureInfo.InvariantCulture)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(DirectCast(v, Byte()))
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function
    Shared ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy/MM/dd HH:mm:ss.FFFFFFF",
        "yyyy/MM/dd HH:mm:ss", "yyyy/MM/dd HH:mm", "yyyy/MM/dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyyMMdd", "yyyy/M/d", "yyyy-M-d"}
    Shared Function ToDate(v As Object) As DateTime
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim(), d As DateTime
            If DateTime.TryParseExact(s, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            If DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
        End If
        If TypeOf v Is Double OrElse TypeOf v Is Long Then Return New DateTime(1900, 1, 1).AddDays(ToDouble(v))
        Return Convert.ToDateTime(v)
    End Function
    Shared Function DateText(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function
End Class
