' Stand-in for SQL Server: writes the tokens of a TDS 7.4 response.
Imports System.IO
Imports System.Numerics
Imports System.Text
Imports Mono.Data.Sqlite

Friend Class TdsWriter
    Private Const DECIMALSCALE As Integer = 10
    Friend Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private ReadOnly _Data As New MemoryStream

    Friend Function ToArray() As Byte()
        Return _Data.ToArray()
    End Function

    Friend Function Bytes(ByVal ParamArray Values As Byte()) As TdsWriter
        _Data.Write(Values, 0, Values.Length)
        Return Me
    End Function

    Friend Function Word(ByVal Value As Integer) As TdsWriter
        Return Bytes(BitConverter.GetBytes(CUShort(Value)))
    End Function

    ''' <summary>
    ''' A text with its length in characters in one byte.
    ''' </summary>
    Friend Function BVarChar(ByVal Text As String) As TdsWriter
        Return Bytes(CByte(Text.Length)).Bytes(Encoding.Unicode.GetBytes(Text))
    End Function

    Friend Function EnvChange(ByVal Type As Byte, ByVal NewValue As String, ByVal OldValue As String) As TdsWriter
        Return Bytes(&HE3).Word(3 + (NewValue.Length + OldValue.Length) * 2).Bytes(Type).BVarChar(NewValue).BVarChar(OldValue)
    End Function

    Friend Function [Error](ByVal Number As Integer, ByVal Severity As Byte, ByVal Text As String) As TdsWriter
        ' Every error names the server SqlServer, whereas SQL Server puts its own server name
        ' there.
        Dim Server As String = "SqlServer"
        Bytes(&HAA).Word(4 + 1 + 1 + 2 + Text.Length * 2 + 1 + Server.Length * 2 + 1 + 4)
        Bytes(BitConverter.GetBytes(Number)).Bytes(1, Severity).Word(Text.Length).Bytes(Encoding.Unicode.GetBytes(Text))
        Return BVarChar(Server).BVarChar("").Bytes(BitConverter.GetBytes(1))
    End Function

    Friend Function Done(ByVal Status As Integer, ByVal Command As Integer, ByVal Rows As Long) As TdsWriter
        Return Bytes(&HFD).Word(Status).Word(Command).Bytes(BitConverter.GetBytes(Rows))
    End Function

    ''' <summary>
    ''' Column metadata and all rows of the current result; returns the number of rows. A column
    ''' takes the type of its first value (integers, bits, floats, decimals; everything else as
    ''' nvarchar(max)).
    ''' </summary>
    Friend Function ResultSet(ByVal Result As SqliteDataReader) As Long
        Dim Rows As New List(Of Object())
        While Result.Read()
            Dim Values(Result.FieldCount - 1) As Object
            Result.GetValues(Values)
            Rows.Add(Values)
        End While
        Dim Types(Result.FieldCount - 1) As Type
        Bytes(&H81).Word(Result.FieldCount)
        For Column As Integer = 0 To Result.FieldCount - 1
            Dim Index As Integer = Column
            Dim First As Object = Rows.Select(Function(Row) Row(Index)).FirstOrDefault(Function(Value) Not IsDBNull(Value))
            Types(Column) = If(First IsNot Nothing, First.GetType(), Result.GetFieldType(Column))
            Bytes(0, 0, 0, 0).Word(1)
            Select Case Type.GetTypeCode(Types(Column))
                Case TypeCode.Boolean : Bytes(&H68, 1)
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32 : Bytes(&H26, 4)
                Case TypeCode.Int64 : Bytes(&H26, 8)
                Case TypeCode.Single, TypeCode.Double : Bytes(&H6D, 8)
                ' Every decimal column goes out as precision 38, scale 10, with values rounded to
                ' 10 places, whereas SQL Server sends each column's declared precision and scale.
                Case TypeCode.Decimal : Bytes(&H6A, 17, 38, DECIMALSCALE)
                Case Else : Bytes(&HE7).Word(&HFFFF).Bytes(Collation)
            End Select
            BVarChar(Result.GetName(Column))
        Next
        For Each Row As Object() In Rows
            Bytes(&HD1)
            For Column As Integer = 0 To Row.Length - 1
                Value(Types(Column), Row(Column))
            Next
        Next
        Return Rows.Count
    End Function

    Private Sub Value(ByVal ColumnType As Type, ByVal Item As Object)
        Dim IsNull As Boolean = IsDBNull(Item) OrElse Item Is Nothing
        Select Case Type.GetTypeCode(ColumnType)
            Case TypeCode.Boolean : If IsNull Then Bytes(0) Else Bytes(1, CByte(If(CBool(Item), 1, 0)))
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32 : If IsNull Then Bytes(0) Else Bytes(4).Bytes(BitConverter.GetBytes(CInt(Item)))
            Case TypeCode.Int64 : If IsNull Then Bytes(0) Else Bytes(8).Bytes(BitConverter.GetBytes(CLng(Item)))
            Case TypeCode.Single, TypeCode.Double : If IsNull Then Bytes(0) Else Bytes(8).Bytes(BitConverter.GetBytes(CDbl(Item)))
            Case TypeCode.Decimal
                If IsNull Then
                    Bytes(0)
                Else
                    Dim Number As Decimal = Decimal.Round(CDec(Item), DECIMALSCALE)
                    Dim Parts As Integer() = Decimal.GetBits(Number)
                    Dim Mantissa As New BigInteger(New Byte() {}.Concat(BitConverter.GetBytes(Parts(0))).Concat(BitConverter.GetBytes(Parts(1))).Concat(BitConverter.GetBytes(Parts(2))).Concat({CByte(0)}).ToArray())
                    Dim Magnitude As Byte() = (Mantissa * BigInteger.Pow(10, DECIMALSCALE - ((Parts(3) >> 16) And &HFF))).ToByteArray()
                    Bytes(17, CByte(If(Number < 0, 0, 1))).Bytes(Magnitude.Concat(New Byte(15) {}).Take(16).ToArray())
                End If
            Case Else
                If IsNull Then
                    Bytes(BitConverter.GetBytes(ULong.MaxValue))
                Else
                    Dim Text As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(Item, Globalization.CultureInfo.InvariantCulture))
                    Bytes(BitConverter.GetBytes(CLng(Text.Length)))
                    If Text.Length > 0 Then Bytes(BitConverter.GetBytes(Text.Length)).Bytes(Text)
                    Bytes(0, 0, 0, 0)
                End If
        End Select
    End Sub
End Class
