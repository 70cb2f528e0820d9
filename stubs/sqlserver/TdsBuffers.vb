' Stand-in for SQL Server LocalDB: readers and writers for TDS bytes and tokens (little-endian).
Imports System.IO
Imports System.Text

''' <summary>
''' Reads and writes little-endian TDS values over byte arrays. TdsReader advances Pos before each
''' read, so a read past the end throws but still moves Pos. TdsWriter appends through a
''' BinaryWriter and builds length-prefixed tokens by filling a separate TdsWriter first.
''' FinishBatch rewrites the status of the last DONE that Done recorded, so it must follow every
''' token of a reply and come before ToArray.
''' </summary>
Public Class TdsReader
    Public Data As Byte()
    Public Pos As Integer

    Sub New(d As Byte(), Optional start As Integer = 0)
        Data = d
        Pos = start
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= Data.Length
        End Get
    End Property

    Public Function U8() As Byte
        Pos += 1
        Return Data(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(Data, Pos - 2)
    End Function

    Public Function I16() As Short
        Pos += 2
        Return BitConverter.ToInt16(Data, Pos - 2)
    End Function

    Public Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(Data, Pos - 4)
    End Function

    Public Function U32() As UInteger
        Pos += 4
        Return BitConverter.ToUInt32(Data, Pos - 4)
    End Function

    Public Function I64() As Long
        Pos += 8
        Return BitConverter.ToInt64(Data, Pos - 8)
    End Function

    Public Function U64() As ULong
        Pos += 8
        Return BitConverter.ToUInt64(Data, Pos - 8)
    End Function

    Public Function F32() As Single
        Pos += 4
        Return BitConverter.ToSingle(Data, Pos - 4)
    End Function

    Public Function F64() As Double
        Pos += 8
        Return BitConverter.ToDouble(Data, Pos - 8)
    End Function

    Public Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(Data, Pos, b, 0, n)
        Pos += n
        Return b
    End Function

    ''' <summary>UTF-16 text of n characters.</summary>
    Public Function UStr(chars As Integer) As String
        Pos += chars * 2
        Return Encoding.Unicode.GetString(Data, Pos - chars * 2, chars * 2)
    End Function

    Public Function BVarChar() As String
        Return UStr(U8())
    End Function

    ''' <summary>Little-endian unsigned number of n bytes (n up to 8).</summary>
    Public Function UN(n As Integer) As Long
        Dim v As Long = 0
        For i As Integer = n - 1 To 0 Step -1
            v = (v << 8) Or Data(Pos + i)
        Next
        Pos += n
        Return v
    End Function

    ''' <summary>Partially length-prefixed bytes (varchar(max) and the like); Nothing for NULL.</summary>
    Public Function Plp() As Byte()
        Dim total = U64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = CInt(U32())
            If n = 0 Then Exit Do
            ms.Write(Data, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function
End Class

Public Class TdsWriter
    Private ms As New MemoryStream
    Private bw As New BinaryWriter(ms)
    Private lastDonePos As Integer = -1

    Public Const DONE_MORE As Integer = &H1
    Public Const DONE_ERROR As Integer = &H2
    Public Const DONE_COUNT As Integer = &H10

    Public ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub U8(v As Integer)
        bw.Write(CByte(v And &HFF))
    End Sub

    Public Sub U16(v As Integer)
        bw.Write(CUShort(v And &HFFFF))
    End Sub

    Public Sub I32(v As Integer)
        bw.Write(v)
    End Sub

    Public Sub U32(v As UInteger)
        bw.Write(v)
    End Sub

    Public Sub I64(v As Long)
        bw.Write(v)
    End Sub

    Public Sub U64(v As ULong)
        bw.Write(v)
    End Sub

    Public Sub F64(v As Double)
        bw.Write(v)
    End Sub

    Public Sub Bytes(b As Byte())
        bw.Write(b)
    End Sub

    Public Sub BVarChar(s As String)
        s = If(s, "")
        If s.Length > 255 Then s = s.Substring(0, 255)
        U8(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub UsVarChar(s As String)
        s = If(s, "")
        If s.Length > 32000 Then s = s.Substring(0, 32000)
        U16(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public ReadOnly Property Length As Integer
        Get
            bw.Flush()
            Return CInt(ms.Length)
        End Get
    End Property

    Public Function ToArray() As Byte()
        bw.Flush()
        Return ms.ToArray()
    End Function

    ''' <summary>A token whose body starts with a UInt16 length: the body is built by fill.</summary>
    Public Sub LengthToken(token As Integer, fill As Action(Of TdsWriter))
        Dim body As New TdsWriter
        fill(body)
        Dim b = body.ToArray()
        U8(token)
        U16(b.Length)
        Bytes(b)
    End Sub

    ''' <summary>DONE (0xFD), DONEPROC (0xFE) or DONEINPROC (0xFF).</summary>
    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        U8(token)
        lastDonePos = Length
        U16(status)
        U16(curCmd)
        I64(count)
    End Sub

    ''' <summary>Ends a batch reply: the last DONE loses DONE_MORE, or an empty DONE is added.</summary>
    Public Sub FinishBatch()
        If lastDonePos < 0 Then
            Done(&HFD, 0, 0, 0)
            Return
        End If
        bw.Flush()
        Dim here = ms.Position
        ms.Position = lastDonePos
        Dim lo = ms.ReadByte()
        ms.Position = lastDonePos
        ms.WriteByte(CByte(lo And Not DONE_MORE))
        ms.Position = here
    End Sub

    Public Sub ErrorToken(number As Integer, severity As Integer, message As String)
        ' Each error gets state 1, an empty procedure name and line number 1, whereas SQL Server
        ' sends the error's own state and the line in the batch where it arose.
        LengthToken(&HAA, Sub(t)
                              t.I32(number)
                              t.U8(1)
                              t.U8(severity)
                              t.UsVarChar(message)
                              t.BVarChar("GALRELIN")
                              t.BVarChar("")
                              t.I32(1)
                          End Sub)
    End Sub

    Public Sub EnvString(type As Integer, newValue As String, oldValue As String)
        LengthToken(&HE3, Sub(t)
                              t.U8(type)
                              t.BVarChar(newValue)
                              t.BVarChar(oldValue)
                          End Sub)
    End Sub

    Public Sub EnvCollation()
        LengthToken(&HE3, Sub(t)
                              t.U8(7)
                              t.U8(Collation.Length)
                              t.Bytes(Collation)
                              t.U8(0)
                          End Sub)
    End Sub

    ''' <summary>Transaction ENVCHANGE: 8 begin (new descriptor), 9 commit / 10 rollback (old descriptor).</summary>
    Public Sub EnvTransaction(type As Integer, descriptor As Long)
        LengthToken(&HE3, Sub(t)
                              t.U8(type)
                              If type = 8 Then
                                  t.U8(8)
                                  t.I64(descriptor)
                                  t.U8(0)
                              Else
                                  t.U8(0)
                                  t.U8(8)
                                  t.I64(descriptor)
                              End If
                          End Sub)
    End Sub

    Public Sub LoginAck()
        LengthToken(&HAD, Sub(t)
                              t.U8(1)
                              t.Bytes({&H74, &H0, &H0, &H4})
                              t.BVarChar("Microsoft SQL Server")
                              t.Bytes({&HF, &H0, &H7, &HD0})
                          End Sub)
    End Sub

    Public Sub ReturnStatus(v As Integer)
        U8(&H79)
        I32(v)
    End Sub
End Class
