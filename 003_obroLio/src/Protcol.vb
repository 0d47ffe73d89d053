' Collects log entries in the parent DataBase's in-memory tabProtocol table, then prints them to
' the console or copies them into a SQL Server tabProtocol table. Each entry is stamped with the
' time this instance was created, so all entries of one run share one TransferTimestamp.
' WriteErrorLogToSqlServer inserts every collected row and then a closing "Bearbeitung beendet"
' row, whose status is error if any collected row is an error. It then records that closing status
' in the in-memory table as well.
Option Strict On
Option Explicit On
Imports System.Data.SqlClient
Friend Class Protcol
    Private _Converter As Converter = Nothing
    ''' <summary>
    ''' Captured once in the constructor and formatted as "yyyyMMdd HH:mm:ss" both for in-memory
    ''' rows and for the closing SQL row.
    ''' </summary>
    Private _TransferTimestamp As DateTime = Nothing

    Friend Sub New(ByVal Converter As Converter)
        _Converter = Converter
        _TransferTimestamp = Now
    End Sub

    Friend ReadOnly Property Parent() As Converter
        Get
            Return _Converter
        End Get
    End Property

    Friend Sub Clear()
        Dim Tab As DataBase.tabProtocolDataTable = _Converter.DataBase.tabProtocol
        Tab.Clear()
        Tab.AcceptChanges()
    End Sub

    Friend Sub AddLogEntry(ByVal SQLTabBookingsID As Integer, ByVal ELO_GUID As String, ByVal Status As ProtocolStatus, ByVal Text As String)
        ' AcceptChanges runs straight away, so the table works as a plain list of entries rather
        ' than a set of pending changes.
        _Converter.DataBase.tabProtocol.AddtabProtocolRow(CInt(Status), Text, SQLTabBookingsID, ELO_GUID, Format(_TransferTimestamp, "yyyyMMdd HH:mm:ss")).AcceptChanges()
    End Sub

    ''' <summary>
    ''' For entries not tied to a booking: uses booking ID 0 and a GUID made of a single space.
    ''' </summary>
    Friend Sub AddLogEntry(ByVal Level As ProtocolStatus, ByVal Message As String)
        AddLogEntry(0, " ", Level, Message)
    End Sub

    ''' <summary>
    ''' Prints every row, OK and error alike, each with its own header, and puts a separator line
    ''' between rows. Returns the number of rows printed.
    ''' </summary>
    Friend Function WriteErrorLogToConsole() As Integer
        Dim PrintedEntries As Integer = 0
        For Each ProtocollRow As DataBase.tabProtocolRow In _Converter.DataBase.tabProtocol
            If PrintedEntries > 0 Then
                Console.WriteLine()
                Console.WriteLine("------------------------------------------------------------------------------------------")
            End If
            Console.WriteLine("Typ     ELO_GUID            TabBookingID  ")
            Dim LevelText As String = ""
            Select Case CType(ProtocollRow.Status, ProtocolStatus)
                Case ProtocolStatus.StatusOk
                    LevelText = "OK "
                Case ProtocolStatus.StatusError
                    LevelText = "Fehler "
            End Select
            ' A status other than OK or error gets a blank level, which is still padded to eight
            ' characters so the columns line up.
            LevelText = StringFillup(LevelText, 8)

            Dim ELO_GUID As String = StringFillup(ProtocollRow.ELO_GUID, 20)

            Console.WriteLine(LevelText & ELO_GUID & ProtocollRow.SQLTabBookingsID.ToString)

            Console.WriteLine(ProtocollRow.Text)
            PrintedEntries += 1
        Next
        Return PrintedEntries
    End Function

    ''' <summary>
    ''' With an empty table nothing is written and StatusOk is returned.
    ''' </summary>
    Friend Function WriteErrorLogToSqlServer(ByVal ExportID As String) As ProtocolStatus
        Dim RetVal As ProtocolStatus = ProtocolStatus.StatusOk

        If Parent.DataBase.tabProtocol.Count > 0 Then
            Dim FehlerListe As List(Of DataBase.tabProtocolRow) = (From CurrentProtocol As DataBase.tabProtocolRow In Parent.DataBase.tabProtocol
                            Where CurrentProtocol.Status = ProtocolStatus.StatusError).ToList

            If Not FehlerListe Is Nothing AndAlso FehlerListe.Count > 0 Then RetVal = ProtocolStatus.StatusError
            Dim Connection As SqlConnection = Parent.SQLCommunicator.SQLConnection
            ' The connection is opened outside the Try, so if opening fails, Close is never
            ' reached.
            Connection.Open()

            Try
                Dim Command As New SqlCommand
                Command.Connection = Connection
                ' One command is reused for every row; clearing the parameters before each row
                ' keeps names from being added twice.
                For Each SingleProtocol As DataBase.tabProtocolRow In Parent.DataBase.tabProtocol.Rows
                    Command.CommandText = "INSERT INTO tabProtocol( Status, BookingID, ELO_GUID, Text,ID, TransferTimestamp) " & _
                                            "VALUES(@Status, @BookingID, @ELO_GUID, @Text, @ID, @TransferTimestamp)"
                    Command.Parameters.Clear()
                    Command.Parameters.AddWithValue("@Status", SingleProtocol.Status)
                    Command.Parameters.AddWithValue("@BookingID", SingleProtocol.SQLTabBookingsID)
                    Command.Parameters.AddWithValue("@ELO_GUID", SingleProtocol.ELO_GUID)
                    Command.Parameters.AddWithValue("@Text", SingleProtocol.Text)
                    Command.Parameters.AddWithValue("@ID", SingleProtocol.ID)
                    Command.Parameters.AddWithValue("@TransferTimestamp", SingleProtocol.TransferTimestamp)
                    Command.ExecuteNonQuery()
                Next

                ' A non-empty ExportID is stored in the ELO_GUID column of the closing row;
                ' otherwise that column is left out. Status and timestamp are built into the SQL
                ' text, with the timestamp as a 'yyyyMMdd HH:mm:ss' string.
                If ExportID <> "" Then
                    Command.CommandText = "INSERT INTO tabProtocol( ID, Status, ELO_GUID, Text, TransferTimestamp) " & _
                    "VALUES( 0 ," & CInt(RetVal).ToString & ", @ExportID,  'Bearbeitung beendet','" & Format(_TransferTimestamp, "yyyyMMdd HH:mm:ss") & "')"
                    Command.Parameters.Clear()
                    Command.Parameters.AddWithValue("@ExportID", ExportID)
                    Command.ExecuteNonQuery()
                Else
                    Command.CommandText = "INSERT INTO tabProtocol(ID, Status,  Text, TransferTimestamp) " & _
                        "VALUES( 0, " & CInt(RetVal).ToString & ",  'Bearbeitung beendet','" & Format(_TransferTimestamp, "yyyyMMdd HH:mm:ss") & "')"
                    Command.Parameters.Clear()
                    Command.ExecuteNonQuery()
                End If
            Finally
                Connection.Close()
            End Try
            ' Added only after the SQL writes, so this closing entry is not among the rows
            ' inserted in this call.
            Me.AddLogEntry(RetVal, "Bearbeitung beendet. ExportID (soweit vorhanden): " & ExportID)
        End If
        Return RetVal
    End Function

    ''' <summary>
    ''' Trims, then right-pads with spaces; longer text is not cut. Example: "Fehler " trims to six
    ''' characters, and padding to 8 adds two spaces.
    ''' </summary>
    Private Function StringFillup(ByVal Text As String, ByVal Length As Integer) As String
        Dim TempText As String = Text.Trim
        If TempText.Length < Length Then TempText &= Space(Length - TempText.Length)
        Return TempText
    End Function

    ''' <summary>
    ''' Does the same as Clear but reaches the table through Parent.
    ''' </summary>
    Friend Sub ClearLog()
        With Parent.DataBase
            .tabProtocol.Clear()
            .tabProtocol.AcceptChanges()
        End With
    End Sub
End Class
