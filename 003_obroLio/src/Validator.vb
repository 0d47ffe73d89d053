' Checks the converter's settings row and its loaded booking rows before a transfer, writing each
' problem as an error entry to the converter's protocol. Validator keeps only the Converter passed
' to its constructor and reaches settings, tables, currencies and the SQL communicator through it.
' The three settings checks return True when everything passed, while ValidateBookings returns
' True when at least one faulty booking was found, so callers must read the two results in
' opposite senses. ValidateBookings also writes converted EUR amounts and exchange rates back into
' foreign-currency booking rows.
Option Explicit On
Option Strict On
Imports System.IO
Imports ixnoviaUniversal
Imports System.Text.RegularExpressions

Friend Class Validator
#Region "Eigenschaften, Konstrukor, Destruktor"

    ''' <summary>
    ''' Owning converter through which every check reads its data and writes its log entries; it
    ''' must be set before any Validate call.
    ''' </summary>
    Private _Converter As Converter = Nothing

    Friend Sub New(ByVal Converter As Converter)
        MyBase.new()
        _Converter = Converter
    End Sub

    Friend ReadOnly Property Parent As Converter
        Get
            Return _Converter
        End Get
    End Property

#End Region

#Region "Methoden"

    ''' <summary>
    ''' Every check runs regardless of earlier failures, so one call logs all missing values at
    ''' once; a category or format version of zero counts as not set.
    ''' </summary>
    Friend Function ValidateKrExportSettings() As Boolean
        Dim Result As Boolean = True

        If Parent.SettingsRow.DataCategoryCreditors = 0 Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Datenkategorie zum Einlesen der Kreditoren fehlt. Bitte setzen Sie sich mit der ixnovia-Kundenbetreuung in Verbindung.")
        End If

        If Parent.SettingsRow.FormatVersionCreditors = 0 Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Formatversion zum Einlesen der Kreditoren fehlt. Bitte setzen Sie sich mit der ixnovia-Kundenbetreuung in Verbindung.")
        End If

        If Parent.SettingsRow.DataCategoryImpersonalAccounts = 0 Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Datenkategorie zum Einlesen der Sachkonten fehlt. Bitte setzen Sie sich mit der ixnovia-Kundenbetreuung in Verbindung.")
        End If

        If Parent.SettingsRow.FormatVersionImpersonalAccounts = 0 Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Formatversion zum Einlesen der Sachkonten fehlt. Bitte setzen Sie sich mit der ixnovia-Kundenbetreuung in Verbindung.")
        End If

        ' The folder is trimmed both for the emptiness test and when building the file path, so
        ' surrounding spaces in the setting do not break the existence check. The file is only
        ' looked for when a folder is given, which avoids a second message for the same cause.
        If Parent.SettingsRow.DatevProgFolder.Trim = "" Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Das Datev-Verzeichnis muss angegeben sein. Öffnen Sie hierfür das Programm DK 11402-2.")
        Else
            If Not File.Exists(Parent.SettingsRow.DatevProgFolder.Trim & "\KrExport.exe") Then
                Result = False
                Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Das Datev-Verzeichnis enthält nicht das geforderte Programm KrExport.exe. Öffnen Sie hierfür das Programm DK 11402-2.")
            End If
        End If


        Return Result

    End Function

    ''' <summary>
    ''' Follows the same pattern as ValidateKrExportSettings, here for the account length and the
    ''' other required executable.
    ''' </summary>
    Friend Function ValidateKrStapVSettings() As Boolean
        Dim Result As Boolean = True

        If Parent.SettingsRow.ImpersonalAccountsLength = 0 Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Sachkontenlänge muss angegeben sein. Setzen Sie sich dazu mit der ixnovia-Kundenbetreuung in Verbindung")
        End If

        If Parent.SettingsRow.DatevProgFolder.Trim = "" Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Das Datev-Verzeichnis muss angegeben sein. Öffnen Sie hierfür das Programm DK 11402-2.")
        Else
            If Not File.Exists(Parent.SettingsRow.DatevProgFolder.Trim & "\KrStapV.exe") Then
                Result = False
                Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Das Datev-Verzeichnis enthält nicht das geforderte Programm KrStapV.exe. Öffnen Sie hierfür das Programm DK 11402-2.")
            End If
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Returns True only if both identifying numbers are set, the SQL connection opens, a working
    ''' directory is given and the proxy port is in range; each failing check adds its own log
    ''' entry.
    ''' </summary>
    Friend Function ValidateSettings(ByVal CommandTransferYear As Integer) As Boolean
        Dim Result As Boolean = True

        If Parent.SettingsRow.DatevBeraterNr = 0 Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Datev-Beraternummer muss angegeben werden. Öffnen Sie hierfür das Programm DK 11402-2.")

        End If

        If Parent.SettingsRow.MandantenNr = 0 Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Datev-Mandantennummer muss angegeben werden. Öffnen Sie hierfür das Programm DK 11402-2.")
        End If

        'SQL-Credentials wurden alle eingetragen.
        Dim SQLCredentialsComplete As Boolean = True
        ' These four checks only clear SQLCredentialsComplete and log; the overall result is set
        ' below.
        If Parent.SettingsRow.SQLServerName.Trim = "" Then
            SQLCredentialsComplete = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Der SQL Server-Name muss angegeben werden. Öffnen Sie hierfür das Programm DK 11402-2.")
        End If
        If Parent.SettingsRow.SQLServerLogin.Trim = "" Then
            SQLCredentialsComplete = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Der SQL Anmelde-Name muss angegeben werden. Öffnen Sie hierfür das Programm DK 11402-2.")
        End If
        If Parent.SettingsRow.SQLServerPassword.Trim = "" Then
            SQLCredentialsComplete = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Das SQL Kennwort muss angegeben werden. Öffnen Sie hierfür das Programm DK 11402-2.")
        End If
        If Parent.SettingsRow.SQLServerDataBaseName.Trim = "" Then
            SQLCredentialsComplete = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Der SQL Datenbank-Name muss angegeben werden. Öffnen Sie hierfür das Programm DK 11402-2.")
        End If


        'nur wenn alle SQL-Credentials eingetragen sind, wird versucht die Verbindung aufzubauen.
        'Andernfalls wird als Fehlermeldung nur ausgegeben, dass die Einstellungen unvollständig sind.
        If SQLCredentialsComplete Then
            Try
                ' Any exception from the connection attempt becomes one generic log entry, so the
                ' exception's own details are not recorded.
                Parent.SQLCommunicator.ConnectSQL()
            Catch ex As Exception
                Result = False
                Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Verbindung zum SQL-Server hat nicht funktioniert. Bitte prüfen Sie die Richtigkeit Ihrer SQL-Angaben.")
            End Try
        Else
            ' Incomplete credentials fail the result here, without a further message, because each
            ' missing field was already logged above.
            Result = False
        End If

        If Parent.SettingsRow.ExportPath.Trim = "" Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Das Arbeitsverzeichnis muss angegeben sein. Öffnen Sie hierfür das Programm DK 11402-2.")
        End If

        ' Accepts 0 through 9999 inclusive; for example 8080 passes and 10000 fails.
        If Parent.SettingsRow.ProxyPort < 0 OrElse Parent.SettingsRow.ProxyPort > 9999 Then
            Result = False
            Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Der Proxy-Port muss zwischen 0 und 9999 liegen. Öffnen Sie das Programm DK 11402-2 und korrigieren Sie den Wert entsprechend.")
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Walks every row of tabBookings, gathers that row's rule violations into one message and logs
    ''' it with the row's ID and export ID. The return value is True when any row failed.
    ''' </summary>
    Friend Function ValidateBookings() As Boolean
        'bei regelwidrigen Buchungen Fehlermeldung ausgeben
        Dim BookingsYear As Integer = 0
        ' Exchange rates are downloaded lazily on the first valid foreign-currency row and reused
        ' for the rest of the loop.
        Dim ExchangeRates As Dictionary(Of String, ExchangeRates) = Nothing
        Dim FaultyBookingFound As Boolean = False

        Dim ImpersonalAccountsLength = Parent.SettingsRow.ImpersonalAccountsLength
        Dim MaxImpersonalAccountsNumber As Integer = CInt(Math.Pow(10, ImpersonalAccountsLength + 1) - 1)


        'Rechnungen auf regelwidrige Buchungen prüfen, entsprechende Fehlermeldung ausgeben
        For Each BookingRow As DataBase.tabBookingsRow In Parent.DataBase.tabBookings.Rows
            Dim ErrorMessage As String = "Die Buchungs-Position mit der ID: " & BookingRow.ID.ToString & " EID: " & BookingRow.ExportID & " weist folgende Fehler auf :"

            'Fehlercheck
            Dim FoundError As Boolean = False

            'Regel: Betrag muss != 0,00 sein
            If BookingRow.Umsatz = 0D Then
                ErrorMessage &= vbCrLf & ("Der Betrag ist 0,00. 0-Beträge können nicht verbucht werden.")
                FoundError = True
            End If

            'Regel: Alle Buchungen eines Exports müssen aus demselben Wirtschaftsjahr stammen.
            Dim ThisBookingYear As Integer = BookingRow.Belegdatum.Year

            ' Once the first row has fixed the year, a row from another year logs a table-level
            ' message without its ID and is skipped with Continue For. Anything already collected
            ' for that row, such as the zero-amount message, is dropped, and its remaining rules
            ' are not checked.
            If ThisBookingYear <> BookingsYear Then
                If BookingsYear = 0 Then
                    BookingsYear = ThisBookingYear
                Else
                    FaultyBookingFound = True
                    Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Tabelle tabBookings enthält Buchungen aus verschiedenen Wirtschaftsjahren")
                    Continue For
                End If
            End If

            'Regel: Feld Belegfeld1 auf mehr als 12 Zeichen prüfen. Falls ja, dann Buchungssatz als regelwidrig markieren
            Dim CleanedBelegfeld1 As String = Regex.Replace(BookingRow.Belegfeld1, "[^0-9a-zA-Z$%&*+\-/]", "")
            If CleanedBelegfeld1.Length > 12 Then
                Dim ThisText As String = "Feld Belegfeld1 ist zu lang (max. 12 Zeichen). Feldinhalt : "
                ErrorMessage &= vbCrLf & (ThisText & CleanedBelegfeld1)
                FoundError = True
            End If

            'Regel: Feld BuchungsText auf mehr als 60 Zeichen prüfen. Falls ja, dann Buchungssatz als regelwidrig markieren
            If BookingRow.Buchungstext.Length > 60 Then
                Dim ThisText As String = "Feld BuchungsText ist zu lang (max. 60 Zeichen). Feldinhalt : "
                ErrorMessage &= vbCrLf & (ThisText & BookingRow.Buchungstext)
                FoundError = True
            End If

            'Regel: Die Kostenstelle darf max. 8 Zeichen lang sein.
            If BookingRow.Kostenstelle <> "" AndAlso BookingRow.Kostenstelle.Length > 8 Then
                FoundError = True
                ErrorMessage &= vbCrLf & "Die angegebene Kostenstelle " & BookingRow.Kostenstelle & " ist zu lang. Sie darf max. 8 Zeichen lang sein."
            End If

            'Regel: Alle Fremdwährungstransaktionen sind wechselkursrelevant.
            If BookingRow.WKZ.ToUpper.Trim <> "EUR" Then

                'Regel: Sollte in einer Buchung eine ungültige Fremdwährung hinterlegt sein, soll die Buchung nicht verbucht werden.
                Dim ValidCurrency As Boolean = True
                ' The code is compared upper-cased and trimmed, so " usd" matches a needed code
                ' "USD".
                If Not Parent.Currencies.NeededCurrencyCodes.Contains(BookingRow.WKZ.ToUpper.Trim) Then
                    ValidCurrency = False
                    FoundError = True
                    ErrorMessage &= vbCrLf & "Der Buchungssatz enthält eine unbekannte Währung: " & BookingRow.WKZ
                End If

                'Fremdwährungsbuchungen dürfen nicht vom aktuellen Tag stammen, da hierfür keine Wechselkurse abgerufen werden können.
                If ValidCurrency Then
                    ' Only the date parts are compared, so any booking dated today or later is
                    ' rejected.
                    If BookingRow.Belegdatum.Date >= Now.Date Then
                        ValidCurrency = False
                        FoundError = True
                        ErrorMessage &= vbCrLf & "Eine Rechnung mit Fremdwährung darf nicht vom aktuellen Tag stammen, da hierfür keine Wechselkurse abgerufen werden können."
                    End If
                End If

                'währungsspezifische Tests (Test auf Wechselkurs)
                If ValidCurrency Then
                    Try
                        If ExchangeRates Is Nothing Then
                            ExchangeRates = _Converter.Currencies.DownloadCurrencyExChangeRates(_Converter.Currencies.NeededCurrencyCodes, _Converter.DataPath, _Converter.Proxy)
                        End If
                        ' A download that yields Nothing is forced into the catch; because the
                        ' variable stays Nothing, the next foreign-currency row tries the download
                        ' again.
                        If ExchangeRates Is Nothing Then Throw New ApplicationException()

                        ' A code that is needed but missing from the downloaded dictionary raises
                        ' here and is handled by the same catch.
                        Dim CurrentExchangeRate As ExchangeRates.GetCurrencyExChangeRateResult = ExchangeRates(BookingRow.WKZ.ToUpper.Trim).GetCurrencyExChangeRate(BookingRow.Belegdatum.Date)
                        ' The amount is divided by rate times dimension; for example Umsatz 220
                        ' with ExRate 1.1 and Dimension 2 gives 220 / 2.2 = 100.
                        Dim ExchangedAmount As Decimal = BookingRow.Umsatz / (CurrentExchangeRate.ExRate * CurrentExchangeRate.Dimension)
                        BookingRow.ExchangedEURAmount = ExchangedAmount
                        BookingRow.ForeignCurrencyCode = BookingRow.WKZ
                        BookingRow.CurrencyExchangeRate = CurrentExchangeRate.ExRate
                        ' Commits the written values so the row no longer reports them as pending
                        ' changes.
                        BookingRow.AcceptChanges()

                    Catch ex As Exception
                        ' A rate failure is logged on its own entry and marks the run as faulty
                        ' directly, without setting FoundError, so the row's other messages are
                        ' still logged separately if present.
                        FaultyBookingFound = True
                        Parent.Protocol.AddLogEntry(BookingRow.ID, BookingRow.ExportID, ProtocolStatus.StatusError, "Der Wechselkurs konnte nicht abgerufen werden." & vbCrLf & ex.Message & vbCrLf & ex.StackTrace)
                    End Try


                End If
            End If

            'Buchungsschlüssel auf den erlaubten Buchungsbereich prüfen
            If CInt(BookingRow.BUSchluessel) < 0 OrElse CInt(BookingRow.BUSchluessel) > 999 Then
                FoundError = True
                ErrorMessage &= vbCrLf & "Der angegebene Buchungsschlüssel ist ungültig: " & BookingRow.BUSchluessel.ToString & vbCrLf & "Er muss zwischen 0 und 999 liegen."
            End If

            'Sollkonto prüfen
            If BookingRow.KreditorNR <= 0 OrElse BookingRow.KreditorNR.ToString.Length <> ImpersonalAccountsLength + 1 Then
                FoundError = True
                ErrorMessage &= vbCrLf & "Das eingegebene Konto: " & BookingRow.KreditorNR.ToString & " ist kein gültiges Personenkonto."
            End If


            'Verrechnungskonto auf das Vorhandensein eines Personenkontos prüfen
            If BookingRow.Aufwandskonto.ToString.Length = ImpersonalAccountsLength + 1 Then
                If CInt(BookingRow.BUSchluessel) <> 0 Then
                    FoundError = True
                    ErrorMessage &= vbCrLf & "Im Gegenkonto wurde ein Personenkonto eingetragen und gleichzeitig wurde ein Buchungsschlüssel angegeben. Das ist unzulässig."
                End If
            End If

            'Regel: Das Feld ELO-GUID muss in jedem Buchungssatz eine GUID enthalten. Fehlt die GUID, dann wird der Buchungssatz protokolliert und nicht verbucht.
            'Die GUID soll zur Kontrolle einer stornierten Buchung verwendet werden.
            If BookingRow.ExportID = "" Then
                FoundError = True
                ErrorMessage &= vbCrLf & "Die ELO-GUID zur eindeutigen Identifizierung einer Rechnung ist nicht vorhanden."
            End If

            ' Logs once per row with every collected violation, so a row breaking several rules
            ' produces a single combined entry.
            If FoundError = True Then
                FaultyBookingFound = True
                Parent.Protocol.AddLogEntry(BookingRow.ID, BookingRow.ExportID, ProtocolStatus.StatusError, ErrorMessage)
            End If

        Next

        Return FaultyBookingFound

    End Function

#End Region

End Class
