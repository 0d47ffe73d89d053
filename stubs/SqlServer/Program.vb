' Stand-in for SQL Server: listens on a loopback port, accepts one login, and hands every statement
' of its clients to SQLite (Mono.Data.Sqlite) on one database file. A new database file gets its
' tables from the schema script named on the command line.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Mono.Data.Sqlite

Module Program
    Function Main(ByVal Args As String()) As Integer
        If Args.Length < 4 Then
            Console.WriteLine("Aufruf: SqlServer.exe <Port> <Datenbankdatei> <Anmeldename> <Kennwort> [<Schema-Skript>]")
            Return 255
        End If
        Dim DataBaseFile As String = Path.GetFullPath(Args(1))
        If Not File.Exists(DataBaseFile) AndAlso Args.Length > 4 Then
            Using Connection As New SqliteConnection("Data Source=" & DataBaseFile)
                Connection.Open()
                Using Command As New SqliteCommand(File.ReadAllText(Args(4)), Connection)
                    Command.ExecuteNonQuery()
                End Using
            End Using
        End If

        Dim Listener As New TcpListener(IPAddress.Loopback, CInt(Args(0)))
        Listener.Start()
        Console.WriteLine("SQL-Server-Stand-in auf 127.0.0.1," & Args(0) & ", Datenbank " & Path.GetFileNameWithoutExtension(DataBaseFile))
        While True
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Dim Session As New TdsSession(Client, DataBaseFile, Args(2), Args(3))
            Dim Worker As New Thread(AddressOf Session.Run) With {.IsBackground = True}
            Worker.Start()
        End While
        Return 0
    End Function
End Module
