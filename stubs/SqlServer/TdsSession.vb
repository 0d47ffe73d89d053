' Stand-in for SQL Server: one client connection in TDS 7.4 (PRELOGIN, LOGIN7, SQL batches, RPC
' sp_executesql, attention), each statement run on SQLite.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports Mono.Data.Sqlite

Friend Class TdsSession
    Private Const PACKETSIZE As Integer = 4096

    Private ReadOnly _Client As TcpClient
    Private ReadOnly _Stream As NetworkStream
    Private ReadOnly _DataBaseFile As String
    Private ReadOnly _Login As String
    Private ReadOnly _Password As String
    Private _Connection As SqliteConnection = Nothing

    Friend Sub New(ByVal Client As TcpClient, ByVal DataBaseFile As String, ByVal Login As String, ByVal Password As String)
        _Client = Client
        _Stream = Client.GetStream()
        _DataBaseFile = DataBaseFile
        _Login = Login
        _Password = Password
    End Sub

    Friend Sub Run()
        Try
            Dim Message As Tuple(Of Byte, Byte()) = ReadMessage()
            While Message IsNot Nothing
                ' Packet types other than these five are dropped without a reply, such as the
                ' transaction manager request SqlClient sends for BeginTransaction, whereas SQL
                ' Server answers them.
                Select Case Message.Item1
                    Case &H12 : SendPreLogin()
                    Case &H10 : If Not Login(Message.Item2) Then Exit While
                    Case &H1 : Execute(Encoding.Unicode.GetString(Message.Item2.Skip(SkipHeaders(Message.Item2)).ToArray()), New List(Of SqliteParameter))
                    Case &H3 : ExecuteRpc(Message.Item2)
                    Case &H6 : Send(New TdsWriter().Done(&H20, 0, 0))
                End Select
                Message = ReadMessage()
            End While
        Catch ex As IOException
        Finally
            If _Connection IsNot Nothing Then _Connection.Dispose()
            _Client.Close()
        End Try
    End Sub

    ''' <summary>
    ''' One message of one or more packets; Nothing when the client has gone.
    ''' </summary>
    Private Function ReadMessage() As Tuple(Of Byte, Byte())
        Dim Data As New MemoryStream
        Dim Header(7) As Byte
        Do
            If Not ReadExactly(Header) Then Return Nothing
            Dim Payload(Header(2) * 256 + Header(3) - 9) As Byte
            If Not ReadExactly(Payload) Then Return Nothing
            Data.Write(Payload, 0, Payload.Length)
        Loop Until (Header(1) And 1) = 1
        Return Tuple.Create(Header(0), Data.ToArray())
    End Function

    Private Function ReadExactly(ByVal Buffer As Byte()) As Boolean
        Dim Done As Integer = 0
        While Done < Buffer.Length
            Dim Count As Integer = _Stream.Read(Buffer, Done, Buffer.Length - Done)
            If Count = 0 Then Return False
            Done += Count
        End While
        Return True
    End Function

    Private Sub Send(ByVal Writer As TdsWriter)
        Dim Data As Byte() = Writer.ToArray()
        Dim Offset As Integer = 0
        Dim PacketNo As Byte = 1
        Do
            Dim Size As Integer = Math.Min(PACKETSIZE - 8, Data.Length - Offset)
            Dim Length As Integer = Size + 8
            Dim Header As Byte() = {&H4, CByte(If(Offset + Size >= Data.Length, 1, 0)), CByte(Length \ 256), CByte(Length Mod 256), 0, 0, PacketNo, 0}
            _Stream.Write(Header, 0, 8)
            _Stream.Write(Data, Offset, Size)
            Offset += Size
            PacketNo = CByte((PacketNo + 1) Mod 256)
        Loop While Offset < Data.Length
    End Sub

    ''' <summary>
    ''' Version, encryption not supported, no instance, MARS off.
    ''' </summary>
    Private Sub SendPreLogin()
        Dim Writer As New TdsWriter
        Dim Options As Byte()() = {New Byte() {&HF, &H0, &H7, &HD0, &H0, &H0}, New Byte() {&H2}, New Byte() {&H0}, New Byte() {&H0}}
        Dim Tokens As Byte() = {0, 1, 2, 4}
        Dim Offset As Integer = Options.Length * 5 + 1
        For Index As Integer = 0 To Options.Length - 1
            Writer.Bytes(Tokens(Index), CByte(Offset \ 256), CByte(Offset Mod 256), 0, CByte(Options(Index).Length))
            Offset += Options(Index).Length
        Next
        Writer.Bytes(&HFF)
        For Each OptionData As Byte() In Options
            Writer.Bytes(OptionData)
        Next
        Send(Writer)
    End Sub

    Private Function Login(ByVal Data As Byte()) As Boolean
        Dim Field = Function(Position As Integer) Encoding.Unicode.GetString(Data, BitConverter.ToUInt16(Data, Position), BitConverter.ToUInt16(Data, Position + 2) * 2)
        Dim Password As Byte() = Data.Skip(BitConverter.ToUInt16(Data, 44)).Take(BitConverter.ToUInt16(Data, 46) * 2).
            Select(Function(Value) CByte((((Value Xor &HA5) >> 4) Or ((Value Xor &HA5) << 4)) And &HFF)).ToArray()
        Dim User As String = Field(40)
        Dim DataBaseName As String = Field(68)
        Dim Writer As New TdsWriter
        If User <> _Login OrElse Encoding.Unicode.GetString(Password) <> _Password Then
            Send(Writer.Error(18456, 14, "Login failed for user '" & User & "'.").Done(&H2, 0, 0))
            Return False
        End If
        If DataBaseName <> "" AndAlso Not DataBaseName.Equals(Path.GetFileNameWithoutExtension(_DataBaseFile), StringComparison.OrdinalIgnoreCase) Then
            Send(Writer.Error(4060, 11, "Cannot open database """ & DataBaseName & """ requested by the login. The login failed.").Done(&H2, 0, 0))
            Return False
        End If
        _Connection = New SqliteConnection("Data Source=" & _DataBaseFile)
        _Connection.Open()
        ' If the login names no database, this change reports an empty database name, whereas SQL
        ' Server reports the login's default database.
        Writer.EnvChange(1, DataBaseName, "").EnvChange(4, PACKETSIZE.ToString, PACKETSIZE.ToString)
        Writer.Bytes(&HE3, 8, 0, 7, 5).Bytes(TdsWriter.Collation).Bytes(0)
        Dim Name As String = "Microsoft SQL Server"
        Writer.Bytes(&HAD).Word(1 + 4 + 1 + Name.Length * 2 + 4).Bytes(1, &H74, 0, 0, &H4).BVarChar(Name).Bytes(15, 0, 7, &HD0)
        Send(Writer.Done(0, 0, 0))
        Return True
    End Function

    ''' <summary>
    ''' The length of ALL_HEADERS at the start of a batch or RPC request.
    ''' </summary>
    Private Shared Function SkipHeaders(ByVal Data As Byte()) As Integer
        Return CInt(BitConverter.ToUInt32(Data, 0))
    End Function

    ''' <summary>
    ''' sp_executesql: the statement, its declarations, then the named values.
    ''' </summary>
    Private Sub ExecuteRpc(ByVal Data As Byte())
        Dim Reader As New TdsReader(Data, SkipHeaders(Data))
        ' The procedure name or number is skipped, so every RPC runs as sp_executesql, whereas SQL
        ' Server runs the procedure that is named.
        If Reader.Word() = &HFFFF Then
            Reader.Word()
        Else
            Reader.Position -= 2
            Reader.UsVarChar()
        End If
        Reader.Word()
        Dim Statement As String = CStr(Reader.Parameter().Value)
        Dim Parameters As New List(Of SqliteParameter)
        If Not Reader.AtEnd Then Reader.Parameter()
        While Not Reader.AtEnd
            Parameters.Add(Reader.Parameter())
        End While
        Execute(Statement, Parameters)
    End Sub

    Private Sub Execute(ByVal Statement As String, ByVal Parameters As List(Of SqliteParameter))
        Dim Writer As New TdsWriter
        Try
            ' SQLite gets the text unchanged, so T-SQL that SQLite lacks, such as SELECT TOP,
            ' fails here though SQL Server accepts it.
            Using Command As New SqliteCommand(Statement, _Connection)
                Command.Parameters.AddRange(Parameters.ToArray())
                Using Result As SqliteDataReader = Command.ExecuteReader()
                    Dim Rows As Long = -1
                    Do
                        If Result.FieldCount > 0 Then
                            If Rows >= 0 Then Writer.Done(&H11, &HC1, Rows)
                            Rows = Writer.ResultSet(Result)
                        End If
                    Loop While Result.NextResult()
                    If Rows >= 0 Then Writer.Done(&H10, &HC1, Rows) Else Writer.Done(&H10, 0, Math.Max(Result.RecordsAffected, 0))
                End Using
            End Using
        Catch ex As Exception
            ' Every failure becomes error 50000 with the SQLite text, whereas SQL Server gives
            ' each error its own number, such as 208 for an unknown object.
            Writer = New TdsWriter().Error(50000, 16, ex.Message).Done(&H2, 0, 0)
        End Try
        Send(Writer)
    End Sub
End Class
