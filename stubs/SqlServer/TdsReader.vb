' Stand-in for SQL Server: reads the parameters of an RPC request.
Imports System.Text
Imports Mono.Data.Sqlite

Friend Class TdsReader
    Private ReadOnly _Data As Byte()
    Friend Position As Integer

    Friend Sub New(ByVal Data As Byte(), ByVal Position As Integer)
        _Data = Data
        Me.Position = Position
    End Sub

    Friend ReadOnly Property AtEnd As Boolean
        Get
            Return Position >= _Data.Length
        End Get
    End Property

    Private Function Take(ByVal Count As Integer) As Byte()
        Dim Result As Byte() = _Data.Skip(Position).Take(Count).ToArray()
        Position += Count
        Return Result
    End Function

    Friend Function [Byte]() As Byte
        Return Take(1)(0)
    End Function

    Friend Function Word() As Integer
        Return BitConverter.ToUInt16(Take(2), 0)
    End Function

    Friend Function UsVarChar() As String
        Return Encoding.Unicode.GetString(Take(Word() * 2))
    End Function

    ''' <summary>
    ''' Name, status, type and value of one parameter (int, bit, float, decimal, (n)varchar).
    ''' </summary>
    Friend Function Parameter() As SqliteParameter
        Dim Name As String = Encoding.Unicode.GetString(Take([Byte]() * 2))
        [Byte]()
        Dim Type As Byte = [Byte]()
        Dim Value As Object = DBNull.Value
        Select Case Type
            Case &H26, &H68, &H6D
                [Byte]()
                Dim Length As Integer = [Byte]()
                Dim Data As Byte() = Take(Length)
                If Length > 0 Then
                    Select Case Type
                        Case &H68 : Value = Data(0) <> 0
                        Case &H6D : Value = If(Length = 4, CDbl(BitConverter.ToSingle(Data, 0)), BitConverter.ToDouble(Data, 0))
                        Case Else : Value = BitConverter.ToInt64(Data.Concat(Enumerable.Repeat(CByte(If((Data(Length - 1) And &H80) <> 0, &HFF, 0)), 8 - Length)).ToArray(), 0)
                    End Select
                End If
            Case &H6A, &H6C
                [Byte]()
                [Byte]()
                Dim Scale As Byte = [Byte]()
                Dim Length As Integer = [Byte]()
                If Length > 0 Then
                    Dim Sign As Byte = [Byte]()
                    Dim Data As Byte() = Take(Length - 1).Concat(New Byte(11) {}).Take(12).ToArray()
                    Value = New Decimal(BitConverter.ToInt32(Data, 0), BitConverter.ToInt32(Data, 4), BitConverter.ToInt32(Data, 8), Sign = 0, Scale)
                End If
            Case &HE7, &HA7
                Dim MaxLength As Integer = Word()
                Take(5)
                Dim Text As Byte()
                If MaxLength = &HFFFF Then
                    Text = Plp()
                Else
                    Dim Length As Integer = Word()
                    Text = If(Length = &HFFFF, Nothing, Take(Length))
                End If
                If Text IsNot Nothing Then Value = If(Type = &HE7, Encoding.Unicode, Encoding.Default).GetString(Text)
            ' Date, time, binary and uniqueidentifier parameters end up here and throw, whereas
            ' SQL Server accepts them.
            Case Else
                Throw New NotSupportedException("Der Parametertyp 0x" & Type.ToString("X2") & " wird nicht unterstützt.")
        End Select
        Return New SqliteParameter(Name, Value)
    End Function

    ''' <summary>
    ''' A partially length-prefixed value: its chunks up to the empty one; Nothing for NULL.
    ''' </summary>
    Private Function Plp() As Byte()
        If BitConverter.ToUInt64(Take(8), 0) = ULong.MaxValue Then Return Nothing
        Dim Result As New List(Of Byte)
        Dim Chunk As Integer = BitConverter.ToInt32(Take(4), 0)
        While Chunk > 0
            Result.AddRange(Take(Chunk))
            Chunk = BitConverter.ToInt32(Take(4), 0)
        End While
        Return Result.ToArray()
    End Function
End Class
