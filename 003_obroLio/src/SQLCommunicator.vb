' Moves booking data between a SQL Server database and the owning Converter's in-memory DataSet.
' It reads the untransferred bookings for one export ID into the local tabBookings table, later
' flags those bookings as transferred on the server, and replaces the server's creditor,
' expense-account and currency tables with the local lists. Connection details are read from the
' Converter's settings row each time ConnectSQL runs, and one SqlConnection object is kept and
' reused. Each method opens that object on entry and closes it before returning, so the methods
' must run one after another and never while the connection is open. The usual order is
' GetAllBookings for an export ID, then SetTransferredToDatev with that ID, which flags exactly
' the rows then held locally.
Imports System.Data
Imports ixnoviaUniversal
Imports renbeZo

Class SQLCommunicator

    ''' <summary>
    ''' Owning converter. It supplies the settings row, the protocol log, the local DataSet and the
    ''' CSSLayer value passed to DecryptString.
    ''' </summary>
    Private _Converter As Converter = Nothing
    Private _SQLServer As String = ""
    Private _SQLServerDB As String = ""

    Private _SQLUser As String = ""
    Private _SQLPW As String = ""

    ''' <summary>
    ''' The one connection object shared by all methods. It stays closed between calls and is
    ''' created only while it is still Nothing.
    ''' </summary>
    Private _Connection As SqlClient.SqlConnection = Nothing
    Private _ConnectionString As String = ""
    ''' <summary>
    ''' Set by the constructor from the first connection test. ConnectSQL can set it to True but has
    ''' no path that sets it back to False.
    ''' </summary>
    Private _IsSqlAvailable As Boolean = False

    ''' <summary>
    ''' The constructor tests the connection at once, so the Converter's settings row and protocol
    ''' must already be usable when this object is built.
    ''' </summary>
    Friend Sub New(ByVal Converter As Converter)
        _Converter = Converter
        _IsSqlAvailable = ConnectSQL()

    End Sub

    Friend ReadOnly Property Parent As Converter
        Get
            Return _Converter
        End Get

    End Property

    ''' <summary>
    ''' Creates the connection on first use by calling ConnectSQL, which leaves it closed. If
    ''' constructing the SqlConnection itself threw, the field is still Nothing and Nothing is
    ''' returned.
    ''' </summary>
    Friend ReadOnly Property SQLConnection As SqlClient.SqlConnection
        Get
            If _Connection Is Nothing Then
                ConnectSQL()
            End If
            Return _Connection
        End Get

    End Property

    Friend ReadOnly Property IsSQLAvailable As Boolean
        Get
            Return _IsSqlAvailable
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the connection string from the current settings on every call, then tries one open
    ''' and close. It returns True only when the open succeeds. On failure it logs the error text
    ''' and the connection string with the password masked.
    ''' </summary>
    Friend Function ConnectSQL() As Boolean

        Dim cSuccess As Boolean = False
        _SQLServer = Parent.SettingsRow.SQLServerName
        _SQLServerDB = Parent.SettingsRow.SQLServerDataBaseName

        _SQLUser = Parent.SettingsRow.SQLServerLogin
        _SQLPW = ixnoviaUniversal.Strings.DecryptString(Parent.CSSLayer, Parent.SettingsRow.SQLServerPassword.Trim)
        ' The stored placeholder "leer" stands for an empty password, as in the settings window.
        If _SQLPW = "leer" Then _SQLPW = ""

        ' Uses SQL Server authentication and allows several open result sets on one connection.
        ' Example: server "srv", database "db", user "u" and an empty password give "Data
        ' Source=srv;Database=db;Integrated Security=false;User
        ' ID=u;Password=;MultipleActiveResultSets=true".
        _ConnectionString = "Data Source=" & _SQLServer & ";Database=" & _SQLServerDB & ";Integrated Security=false;User ID=" & _SQLUser & ";Password=" & _SQLPW & ";MultipleActiveResultSets=true"

        Try
            ' Only the first call creates the connection object. Later calls reopen that same
            ' object with the connection string built from the current settings.
            If _Connection Is Nothing Then
                _Connection = New SqlClient.SqlConnection(_ConnectionString)
            Else
                _Connection.ConnectionString = _ConnectionString
            End If
            ' Opening and closing at once only checks that the server is reachable and the login
            ' works. The object is left closed, and each other method opens it when it needs it.
            _Connection.Open()
            _IsSqlAvailable = True
            _Connection.Close()
            cSuccess = True


        Catch ex As Exception
            ' The field can still be Nothing here when the SqlConnection constructor rejected the
            ' string format.
            If _Connection Is Nothing Then
            Else
                _Connection.Close()
            End If
            ' Apostrophes are stripped from the exception message before it is logged. Every catch
            ' block below does the same.
            Dim MessageText As String = ex.Message.Replace("'", "")
            ' Masks the password in the logged text. With password "abc", the part "Password=abc;"
            ' becomes "Password=*****;", and an empty password turns "Password=;" into the same
            ' mask.
            Dim LoggedConnectionString As String = _ConnectionString.Replace("Password=" & _SQLPW & ";", "Password=*****;")
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Fehler beim Verbindungsaufbau zum SQL-Server: " + vbCrLf + MessageText + vbCrLf + vbCrLf + "Verwendeter Connections-String:" + vbCrLf + LoggedConnectionString)
        End Try
        Return cSuccess
    End Function

    ''' <summary>
    ''' Sets BookingTransferredToDatev to 1 for each given ID, one UPDATE per ID. A failed update is
    ''' logged with VorlaufDescription and the loop goes on to the next ID. No result is returned,
    ''' so callers learn of failures only from the protocol.
    ''' </summary>
    Friend Sub SetTransferredToDatev(ByVal WrittenBookingSetIDs As List(Of Integer), VorlaufDescription As String)

        Dim DBConnection As SqlClient.SqlConnection = SQLConnection
        DBConnection.Open()

        Dim DBCommand As New SqlClient.SqlCommand
        DBCommand.Connection = DBConnection
        Parent.Protocol.AddLogEntry(ProtocolStatus.StatusOk, "Die SQL-Vebindung zum Übertragen des Kennzeichens TransferredToData wurde aufgebaut")

        ' With an empty list the method only opens the connection, writes the log entry and closes
        ' again.
        For Each ID As Integer In WrittenBookingSetIDs
            Try
                ' The same command object is reused and only its text changes. An ID with no
                ' matching row updates nothing and raises no error.
                DBCommand.CommandText = " UPDATE  tabBookings SET BookingTransferredToDatev = 1 WHERE ( ID = " + ID.ToString + " );"
                DBCommand.ExecuteNonQuery()

            Catch ex As Exception
                Dim MessageText As String = ex.Message.Replace("'", "")
                Dim cExeption As String = "Achtung: Der Vorlauf-Stapel : " + VorlaufDescription + " steht in Datev bereit. " + vbCrLf +
                                           " Der UPDATE der SQL-Tabelle tabBookings ist aus jedoch aus folgendem Grund fehlgeschlagen: "
                Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, cExeption + MessageText)
            End Try
        Next
        DBConnection.Close()
    End Sub

    ''' <summary>
    ''' Loads the server's unsent bookings for one export ID into the local tabBookings table. It
    ''' returns False when no row is found or when any row has an unreadable Belegdatum or
    ''' Leistungsdatum. Rows with bad dates are still added, carrying the default date.
    ''' </summary>
    Friend Function GetAllBookings(ByVal ExportID As String) As Boolean

        Dim Success As Boolean = True
        Dim cDataTable As DataTable = Nothing
        Dim cIsValidRow As Boolean = True

        Dim DBConnection As SqlClient.SqlConnection = SQLConnection
        DBConnection.Open()

        Try
            Dim DBCommand As New SqlClient.SqlCommand
            DBCommand.Connection = DBConnection
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusOk, "Die SQL-Vebindung zum Abholen der Buchungen wurde aufgebaut")

            ' Empties the local table first so rows from an earlier export are not mixed in.
            ' AcceptChanges then drops the pending deletions.
            With Parent.DataBase.tabBookings
                .Clear()
                .AcceptChanges()
            End With

            Dim SQLCommand As String = " SELECT * FROM tabBookings WHERE ( BookingTransferredToDatev = 0 AND ExportID = @ExportID);"

            ' Fill leaves the connection opened above open.
            Dim fillCommand As New SqlClient.SqlCommand(SQLCommand, DBConnection)
            ' A Nothing ExportID is sent as an empty string, so it matches only rows whose
            ' ExportID is empty.
            fillCommand.Parameters.AddWithValue("@ExportID", If(ExportID, ""))
            Dim BookingsAdapter As New SqlClient.SqlDataAdapter(fillCommand)

            cDataTable = New DataTable
            BookingsAdapter.Fill(cDataTable)
            ' No matching rows is treated as failure. The loop below is skipped and False is
            ' returned.
            If cDataTable.Rows.Count = 0 Then
                Success = False
                cIsValidRow = False
                Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Es wurden keine Buchungen zur ExportID: " + ExportID + " aus der SQL-Tabelle abgerufen.")
            End If

            If Success Then
                For Each Row As DataRow In cDataTable.Rows
                    Dim NewBookingSetRow As DataBase.tabBookingsRow = Parent.DataBase.tabBookings.NewtabBookingsRow
                    ' The ID goes through its string form and an implicit conversion to Integer. A
                    ' non-numeric value throws, and the exception leaves the method after Finally
                    ' closes the connection.
                    Dim BookingSetID As Integer = Row("ID").ToString.Trim

                    Dim Belegfeld1 As String = ""
                    If Not IsDBNull(Row("Belegfeld1")) Then
                        Belegfeld1 = Row("Belegfeld1").ToString.Trim
                    End If

                    Dim Belegdatum As String = ""
                    If Not IsDBNull(Row("Belegdatum")) Then
                        Belegdatum = Row("Belegdatum").ToString.Trim
                    End If

                    ' Belegdatum is expected as eight digits, year then month then day. For
                    ' example "20170301" gives year 2017, month 3, day 1.
                    Dim Belegdatum_Date As Date = Nothing
                    Try
                        ' A string shorter than eight characters makes Substring throw, and an
                        ' impossible day such as "20170231" makes the Date constructor throw. Both
                        ' are caught here, the row is flagged, and Belegdatum_Date keeps its
                        ' default value.
                        Dim Year As Integer = CType(Belegdatum.Substring(0, 4), Integer)
                        Dim Month As Integer = CType(Belegdatum.Substring(4, 2), Integer)
                        Dim Day As Integer = CType(Belegdatum.Substring(6, 2), Integer)
                        Belegdatum_Date = New Date(Year, Month, Day)

                    Catch ex As Exception
                        cIsValidRow = False
                        Parent.Protocol.AddLogEntry(BookingSetID, ExportID, ProtocolStatus.StatusError, "Der entsprechende Buchungsdatensatz enthält kein gültiges Rechnungsdatum. Angegeben: " + Belegdatum)
                    End Try

                    ' If Umsatz, KreditorNr, Aufwandskonto or BUSchluessel is NULL, the value stays 0.
                    ' These conversions are not caught here; the connection is closed below.
                    Dim Umsatz As Decimal = Nothing
                    If Not IsDBNull(Row("Umsatz")) Then
                        Umsatz = CType(Row("Umsatz").ToString.Trim, Decimal)
                    End If

                    Dim KreditorNr As Integer = Nothing
                    If Not IsDBNull(Row("KreditorNr")) Then
                        KreditorNr = CType(Row("KreditorNr").ToString.Trim, Integer)

                    End If

                    Dim Aufwandskonto As Integer = Nothing
                    If Not IsDBNull(Row("Aufwandskonto")) Then
                        Aufwandskonto = CType(Row("Aufwandskonto").ToString.Trim, Integer)
                    End If

                    Dim cBUSchluessel As Integer = Nothing
                    If Not IsDBNull(Row("BUSchluessel")) Then
                        cBUSchluessel = CType(Row("BUSchluessel").ToString.Trim, Integer)

                    End If
                    ' A NULL currency code defaults to "EUR". A non-NULL value is taken as stored,
                    ' after trimming.
                    Dim WKZ As String = "EUR"
                    If Not IsDBNull(Row("WKZ")) Then
                        WKZ = Row("WKZ").ToString.Trim
                    End If

                    Dim Buchungstext As String = ""
                    If Not IsDBNull(Row("Buchungstext")) Then
                        Buchungstext = Row("Buchungstext").ToString.Trim
                    End If

                    Dim cExportID As String = ""
                    If Not IsDBNull(Row("ExportID")) Then
                        cExportID = Row("ExportID").ToString.Trim
                    End If

                    'DepartmentID
                    Dim cDepartmentID As String = ""
                    ' The server column Kostenstelle is read into cDepartmentID and written back
                    ' to the local Kostenstelle field.
                    If Not IsDBNull(Row("Kostenstelle")) Then 'Einlesen als Kostenstelle
                        cDepartmentID = Row("Kostenstelle").ToString.Trim
                    End If

                    Dim cUStIDNr As String = ""
                    If Not IsDBNull(Row("UStIDNr")) Then
                        cUStIDNr = Row("UStIDNr").ToString.Trim
                    End If

                    Dim cbKennzeichen As Integer = 0
                    If Not IsDBNull(Row("bKennzeichen")) Then
                        ' bKennzeichen has no Try around its conversion, so a non-numeric value
                        ' ends the whole load, as the conversions above do.
                        cbKennzeichen = CType(Row("bKennzeichen").ToString.Trim, Integer)
                    End If

                    Dim cLeistungsdatum As String = ""
                    Dim cLeistungsdatum_Date As Date = Nothing
                    If Not IsDBNull(Row("Leistungsdatum")) Then
                        cLeistungsdatum = Row("Leistungsdatum").ToString.Trim
                    End If
                    Try
                        ' An empty or NULL Leistungsdatum is allowed and does not flag the row.
                        ' The date simply keeps its default value.
                        If Not cLeistungsdatum = "" Then
                            Dim Year As Integer = CType(cLeistungsdatum.Substring(0, 4), Integer)
                            Dim Month As Integer = CType(cLeistungsdatum.Substring(4, 2), Integer)
                            Dim Day As Integer = CType(cLeistungsdatum.Substring(6, 2), Integer)
                            cLeistungsdatum_Date = New Date(Year, Month, Day)
                        End If
                    Catch ex As Exception
                        cIsValidRow = False
                        Parent.Protocol.AddLogEntry(BookingSetID, ExportID, ProtocolStatus.StatusError, "Der entsprechende Buchungsdatensatz enthält kein gültiges Leistungsdatum. Angegeben: " + cLeistungsdatum)
                    End Try

                    Dim cBelegLink As String = ""
                    If Not IsDBNull(Row("BelegLink")) Then
                        cBelegLink = Row("BelegLink").ToString.Trim
                    End If

                    ' The exchange-rate fields are always reset to zero or empty, and the
                    ' transferred flag to False, whatever the server row holds.
                    NewBookingSetRow.ID = BookingSetID
                    NewBookingSetRow.Belegfeld1 = Belegfeld1
                    NewBookingSetRow.Belegdatum = Belegdatum_Date
                    NewBookingSetRow.Umsatz = Umsatz
                    ' BUSchluessel is stored locally as text, so a NULL key on the server becomes
                    ' "0".
                    NewBookingSetRow.BUSchluessel = cBUSchluessel.ToString
                    NewBookingSetRow.KreditorNR = KreditorNr
                    NewBookingSetRow.Aufwandskonto = Aufwandskonto
                    NewBookingSetRow.WKZ = WKZ
                    NewBookingSetRow.Buchungstext = Buchungstext
                    NewBookingSetRow.bKennzeichen = cbKennzeichen
                    NewBookingSetRow.ExchangedEURAmount = 0D
                    NewBookingSetRow.ForeignCurrencyCode = ""
                    NewBookingSetRow.CurrencyExchangeRate = 0D
                    NewBookingSetRow.ExportID = cExportID
                    NewBookingSetRow.Kostenstelle = cDepartmentID
                    NewBookingSetRow.BookingTransferredToDatev = False
                    NewBookingSetRow.UStIDNr = cUStIDNr
                    NewBookingSetRow.Leistungsdatum = cLeistungsdatum_Date
                    NewBookingSetRow.BelegLink = cBelegLink
                    Parent.DataBase.tabBookings.AddtabBookingsRow(NewBookingSetRow)
                    ' AcceptChanges on each row marks it Unchanged, so the local table holds no
                    ' pending additions after loading.
                    NewBookingSetRow.AcceptChanges()
                Next
            End If
        Finally
            DBConnection.Close()
        End Try
        ' The result is the validity flag, not Success. It also ends as False when no rows were
        ' found.
        Return cIsValidRow
    End Function

    ''' <summary>
    ''' Calls ConnectSQL first so the current settings are used. It then empties the three server
    ''' tables and refills currencies, creditors and expense accounts in that order. Only the
    ''' connect, clear and currency steps can stop the later steps.
    ''' </summary>
    Friend Sub WriteSQLTables()
        Dim Success As Boolean = True
        Success = ConnectSQL()
        If Success Then
            Success = ClearAllGETTables()
        End If
        If Success Then
            Success = WriteCurrenciesToSQL()
            ' The number logged is the size of the local currency table, not a count of rows
            ' actually inserted.
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusOk, " Es wurden " + Parent.DataBase.tabCurrencies.Count.ToString + " Währungskennzeichen in die Tabelle tabCurrencies geschrieben")
        End If

        ' The creditor and account writers return counts rather than success. A failure in one of
        ' them is only logged, and the next step still runs.
        Dim Anzahl As Integer = 0
        If Success Then
            Anzahl = WriteCreditorsToSQL()
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusOk, " Es wurden " + Anzahl.ToString + " Kreditoren In die Tabelle tabCreditors geschrieben")

        End If

        If Success Then
            Anzahl = WriteImpersonalAccountsToSQL()
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusOk, " Es wurden " + Anzahl.ToString + " Sachkonten In die Tabelle Aufwandskonten geschrieben")

        End If
    End Sub

    ''' <summary>
    ''' Inserts every local creditor into tabCreditors and returns how many were written. With an
    ''' empty local table no connection is opened and 0 is returned. The counter rises after each
    ''' insert, so on failure it equals the rows already written. For example, if the third insert
    ''' fails, 2 is logged and returned.
    ''' </summary>
    Private Function WriteCreditorsToSQL() As Integer
        Dim NumberOfItems As Integer = 0
        Try
            If Parent.DataBase.tabCreditors.Count > 0 Then
                Dim DBConnection As SqlClient.SqlConnection = SQLConnection
                DBConnection.Open()

                Dim DBCommand As New SqlClient.SqlCommand
                DBCommand.Connection = DBConnection

                For Each Row As DataBase.tabCreditorsRow In Parent.DataBase.tabCreditors

                    ' The command object is reused for every row. Its parameters are cleared and
                    ' added again so that each insert binds only the current row's values.
                    DBCommand.CommandText =
                                       "INSERT INTO tabCreditors( KreditorNr, Name,  PLZ, Ort, Land, UStIdentNr) " +
                                       "VALUES(@KreditorNr, @Name, @PLZ, @Ort, @Land, @UStIdentNr)"
                    DBCommand.Parameters.Clear()
                    DBCommand.Parameters.AddWithValue("@KreditorNr", Row.CreditorNr)
                    DBCommand.Parameters.AddWithValue("@Name", Row.Name)
                    ' The postal code is bound as text whatever type the local column has.
                    DBCommand.Parameters.AddWithValue("@PLZ", Row.PostalCode.ToString)
                    DBCommand.Parameters.AddWithValue("@Ort", Row.City)
                    DBCommand.Parameters.AddWithValue("@Land", Row.Country)
                    DBCommand.Parameters.AddWithValue("@UStIdentNr", Row.UStIDNr)
                    DBCommand.ExecuteNonQuery()
                    NumberOfItems += 1

                Next

                DBConnection.Close()

            End If
        Catch ex As Exception
            ' Closing through the property calls ConnectSQL first when the field is Nothing.
            ' Closing an already closed SqlConnection has no effect.
            If Not SQLConnection Is Nothing Then
                SQLConnection.Close()
            End If

            Dim MessageText As String = ex.Message.Replace("'", "")
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, " Übertragen der Kreditoren in die Datenbank ist beim " + NumberOfItems.ToString + " .-ten Kreditor mit folgendem Fehler gescheitert: " + MessageText)
        End Try

        Return NumberOfItems

    End Function

    ''' <summary>
    ''' Inserts only the local accounts whose TransferToDatev is set. The counter rises before each
    ''' insert, so the logged and returned number includes a failing row. For example, if the third
    ''' transferred account fails, 3 is reported.
    ''' </summary>
    Private Function WriteImpersonalAccountsToSQL() As Integer
        Dim NumberOfItems As Integer = 0
        Try
            If Parent.DataBase.tabImpersonalAccounts.Count > 0 Then
                Dim DBConnection As SqlClient.SqlConnection = SQLConnection
                DBConnection.Open()

                Dim DBCommand As New SqlClient.SqlCommand
                DBCommand.Connection = DBConnection

                For Each Row As DataBase.tabImpersonalAccountsRow In Parent.DataBase.tabImpersonalAccounts
                    If Row.TransferToDatev Then
                        NumberOfItems += 1
                        DBCommand.CommandText = "INSERT INTO Aufwandskonten(KontoNr, Beschreibung) VALUES(@KontoNr, @Beschreibung)"
                        DBCommand.Parameters.Clear()
                        DBCommand.Parameters.AddWithValue("@KontoNr", Row.KontoNr)
                        DBCommand.Parameters.AddWithValue("@Beschreibung", Row.Beschreibung)
                        DBCommand.ExecuteNonQuery()
                    End If

                Next
                DBConnection.Close()

            End If
        Catch ex As Exception
            If Not SQLConnection Is Nothing Then
                SQLConnection.Close()
            End If

            Dim MessageText As String = ex.Message.Replace("'", "")
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, " Übertragen der Sachkonten in die Datenbank ist beim " + NumberOfItems.ToString + " .-ten Sachkonto mit folgendem Fehler gescheitert: " + MessageText)
        End Try

        Return NumberOfItems
    End Function

    ''' <summary>
    ''' Inserts every local currency and returns False on any exception. Rows inserted before the
    ''' failure stay on the server. An empty local table returns True without connecting.
    ''' </summary>
    Private Function WriteCurrenciesToSQL() As Boolean
        Dim Success As Boolean = True
        Dim NumberOfItems As Integer = 0
        Try
            If Parent.DataBase.tabCurrencies.Count > 0 Then
                Dim DBConnection As SqlClient.SqlConnection = SQLConnection
                DBConnection.Open()

                Dim DBCommand As New SqlClient.SqlCommand
                DBCommand.Connection = DBConnection

                For Each Row As DataBase.tabCurrenciesRow In Parent.DataBase.tabCurrencies
                    ' The counter rises before the insert, so the logged position is the failing
                    ' currency's one-based place in the local table.
                    NumberOfItems += 1
                    DBCommand.CommandText = "INSERT INTO tabCurrencies(WKZ, Waehrungsbezeichnung) VALUES( @WKZ, @Waehrungsbezeichnung)"
                    DBCommand.Parameters.Clear()
                    DBCommand.Parameters.AddWithValue("@WKZ", Row.WKZ)
                    DBCommand.Parameters.AddWithValue("@Waehrungsbezeichnung", Row.Waehrungsbezeichnung)
                    DBCommand.ExecuteNonQuery()

                Next

                DBConnection.Close()

            End If
        Catch ex As Exception
            Success = False
            If Not SQLConnection Is Nothing Then
                SQLConnection.Close()
            End If

            Dim MessageText As String = ex.Message.Replace("'", "")

            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, " Übertragen der Währungskennzeichen in die Datenbank ist bei der " + NumberOfItems.ToString + " .-ten Währung mit folgendem Fehler gescheitert: " + MessageText)

        End Try
        Return Success
    End Function
    ''' <summary>
    ''' Flags every booking now in the local tabBookings table, so it must run after GetAllBookings
    ''' has loaded the export. ExportID appears only in the log text. Each ID is tried even after a
    ''' failure, and the result is False if any update failed.
    ''' </summary>
    Friend Function SetTransferredToDatev(ByVal ExportID As String) As Boolean
        Dim Success As Boolean = True
        Dim DBConnection As SqlClient.SqlConnection = SQLConnection
        DBConnection.Open()

        Dim DBCommand As New SqlClient.SqlCommand
        DBCommand.Connection = DBConnection
        Parent.Protocol.AddLogEntry(ProtocolStatus.StatusOk, "Die SQL-Vebindung zum Übertragen des Kennzeichens TransferredToData wurde aufgebaut")

        ' The IDs are taken from the local table with no filter, so rows loaded with an invalid
        ' date are flagged too.
        Dim ListOfIDs As List(Of Integer) = (From CurrentRow As DataBase.tabBookingsRow In Parent.DataBase.tabBookings
                                             Select CurrentRow.ID).ToList

        For Each ID As Integer In ListOfIDs
            Try
                DBCommand.CommandText = " UPDATE  tabBookings SET BookingTransferredToDatev = 1 WHERE ( ID = " + ID.ToString + " );"
                DBCommand.ExecuteNonQuery()

            Catch ex As Exception
                Dim MessageText As String = ex.Message.Replace("'", "")
                Dim cExeption As String = "Achtung: Die Buchungen zu der ExportID:  " + ExportID + " wurden nach Datev importiert" + vbCrLf +
                                           " Der UPDATE der SQL-Tabelle tabBookings ist aus jedoch aus folgendem Grund fehlgeschlagen: " + vbCrLf
                Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, cExeption + MessageText)
                Success = False
            End Try
        Next
        DBConnection.Close()
        Return Success
    End Function

    ''' <summary>
    ''' Deletes all rows from tabCreditors, Aufwandskonten and tabCurrencies, in that order, before
    ''' WriteSQLTables refills them. The deletes are not in one transaction. A failure stops the
    ''' remaining deletes, and the tables already emptied stay empty.
    ''' </summary>
    Friend Function ClearAllGETTables() As Boolean
        Dim Success As Boolean = True
        Dim cSQLCommand As String

        Try
            Dim DBConnection As SqlClient.SqlConnection = SQLConnection
            DBConnection.Open()
            cSQLCommand = "DELETE  from tabCreditors ;"

            ' One command object runs all three deletes, and only its text is swapped between
            ' them.
            Dim DBCommand As New SqlClient.SqlCommand(cSQLCommand, DBConnection)
            DBCommand.ExecuteNonQuery()
            cSQLCommand = "DELETE from Aufwandskonten ;"
            DBCommand.CommandText = cSQLCommand
            DBCommand.ExecuteNonQuery()
            cSQLCommand = "DELETE from tabCurrencies ;"
            DBCommand.CommandText = cSQLCommand
            DBCommand.ExecuteNonQuery()
            DBConnection.Close()
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusOk, " Der Inhalt der SQL-Tabellen tabCreditors,  tabImpersonalAccounts wurde gelöscht.")
        Catch ex As Exception
            Success = False
            If Not SQLConnection Is Nothing Then
                SQLConnection.Close()
            End If
            Dim MessageText As String = ex.Message.Replace("'", "")
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Löschen der SQL-GET-Tabellen fehlgeschlagen. Details: " + MessageText + vbCrLf + ex.StackTrace)

        End Try

        Return Success
    End Function

    ''' <summary>
    ''' Inserts two fixed rows with BookingTransferredToDatev = 0. Returns True only if both inserts
    ''' succeed. Any exception is logged and gives False.
    ''' </summary>
    Friend Function InsertTestBookingsInTabBookings() As Boolean
        ' Starts as False and becomes True only after the second insert, so a failure in either
        ' insert returns False.
        Dim Success As Boolean = False
        Try
            Dim DBConnection As SqlClient.SqlConnection = SQLConnection
            DBConnection.Open()

            Dim SQLCommand As String = "INSERT INTO tabBookings( ExportID, KreditorNR, Umsatz, WKZ, Aufwandskonto, BUSchluessel, Belegdatum, Belegfeld1, " +
            "Buchungstext, UStIDNr, Steuersatz, bKennzeichen, Kostenstelle, Leistungsdatum, BookingTransferredToDatev) " +
            "VALUES ("
            ' The dates use the eight-digit year-month-day form that GetAllBookings parses.
            ' BookingTransferredToDatev is 0, so GetAllBookings picks these rows up when given
            ' their ExportID.
            Dim okvalues As String =
            "  'Hans', 70000 , 12.34 , 'EUR' , 1360 , '0' ,'20170301' , 'Belegfeld1' , 'Buchungstext' , '' , 19.00 , -1 , '1' , '20170301' , 0 )"
            Dim cSQLCommand As String = SQLCommand + okvalues

            Dim DBCommand As New SqlClient.SqlCommand(cSQLCommand, DBConnection)
            DBCommand.ExecuteNonQuery()

            ' The second row differs from the first only in Umsatz, 999.99 instead of 12.34.
            okvalues =
            "  'Hans', 70000 , 999.99 , 'EUR' , 1360 , '0' , '20170301' , 'Belegfeld1' , 'Buchungstext' , '' , 19.00 , -1 , '1' ,'20170301'  , 0 )"
            cSQLCommand = SQLCommand + okvalues

            DBCommand.CommandText = cSQLCommand

            DBCommand.ExecuteNonQuery()
            Success = True
            DBConnection.Close()

        Catch ex As Exception
            ' This closes the connection through the property, as in the other catch blocks, so
            ' the connection is not left open after a failed insert.
            If Not SQLConnection Is Nothing Then
                SQLConnection.Close()
            End If
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Einfügen der Test-Buchungen fehlgeschlagen. Details: " + ex.Message.Replace("'", ""))
        End Try
        Return Success
    End Function

End Class
