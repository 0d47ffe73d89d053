' Starts SqlServer.exe as a separate process on a free loopback port, with a database file in a
' new folder built from the SQLTables.sql script, and waits until the port accepts connections.
' Query and Execute let tests read and change that database through SqlClient, and Configure
' writes the server's coordinates into a Converter's settings. SqlCollection makes xUnit create
' one instance for the whole "SQL" collection and dispose it after the last test, which kills the
' process.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The SQL Server stand-in on a free loopback port with a new database from obroLio's schema
''' script, for every test of the "SQL" collection.
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable

    ''' <summary>
    ''' These values serve the process start, the connection string and Configure alike, so they
    ''' must stay in step.
    ''' </summary>
    Friend Const DATABASENAME As String = "DK11402"
    Friend Const LOGIN As String = "dk11402"
    Friend Const PASSWORD As String = "Kennwort-1"

    Private ReadOnly _Server As Process
    Friend ReadOnly Property ServerName As String

    ''' <summary>
    ''' xUnit needs this parameterless constructor to create the collection fixture.
    ''' </summary>
    Public Sub New()
        Me.New(PASSWORD)
    End Sub

    Friend Sub New(ByVal Password As String)
        ' Port 0 lets the operating system choose a free port; the listener is stopped at once so
        ' the server process can bind that port.
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        ' "host,port" is how SqlClient's Data Source names a TCP port.
        ServerName = "127.0.0.1," & Port
        Dim Bin As String = AppDomain.CurrentDomain.BaseDirectory
        _Server = Process.Start(New ProcessStartInfo(Path.Combine(Bin, "SqlServer.exe"),
            String.Join(" ", Port, Path.Combine(NewFolder(), DATABASENAME & ".db"), LOGIN, """" & Password & """", Path.Combine(Bin, "SQLTables.sql"))) With {.UseShellExecute = False})
        ' The server is polled up to 100 times at 100 ms, about 10 s, and the first successful
        ' connect ends the wait.
        For Attempt As Integer = 1 To 100
            Try
                Using Client As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Friend ReadOnly Property ConnectionString As String
        Get
            Return "Data Source=" & ServerName & ";Database=" & DATABASENAME & ";User ID=" & LOGIN & ";Password=" & PASSWORD
        End Get
    End Property

    Friend Function Query(ByVal Statement As String) As DataTable
        Dim Result As New DataTable
        ' SqlDataAdapter opens and closes the connection itself during Fill.
        Using Adapter As New SqlDataAdapter(Statement, ConnectionString)
            Adapter.Fill(Result)
        End Using
        Return Result
    End Function

    Friend Sub Execute(ByVal Statement As String)
        Using Connection As New SqlConnection(ConnectionString), Command As New SqlCommand(Statement, Connection)
            Connection.Open()
            Command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Points a converter's settings at this server.
    ''' </summary>
    Friend Sub Configure(ByVal Converter As obroLio.Converter, Optional ByVal Password As String = PASSWORD)
        With Converter.SettingsRow
            .SQLServerName = ServerName
            .SQLServerDataBaseName = DATABASENAME
            .SQLServerLogin = LOGIN
            ' The password is stored encrypted with the converter's CSSLayer, which lets tests
            ' pass a wrong one to provoke a failed login.
            .SQLServerPassword = ixnoviaUniversal.Strings.EncryptString(Converter.CSSLayer, Password)
        End With
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is killed rather than shut down; the database file stays in the temp folder.
        _Server.Kill()
        _Server.Dispose()
    End Sub
End Class

''' <summary>
''' Binds the name "SQL" to SqlServerFixture, so every class marked Collection("SQL") receives the
''' same instance.
''' </summary>
<CollectionDefinition("SQL")>
Public Class SqlCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class
