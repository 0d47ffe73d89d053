' Runs DATEV's command-line tools for one client, advisor and fiscal year and moves data between
' them and the Converter's DataBase. GetData has KrExport.exe write creditors and then impersonal
' accounts to CSV files in the settings' ExportPath, and reads each file into its table by header
' name through a column mapping; the first failing step ends the chain with False. SetData writes
' tabBookings as one semicolon-separated stack file named after the ExportID, lets KrStapV.exe
' import it and turns the exit code into a ValidateAutoExportResult. Paths, ranges, timeouts and
' options all come from the Converter's SettingsRow, and tool exit codes and missing files are
' logged to the Converter's Protocol.
Imports System.Globalization
Imports System.IO

''' <summary>
''' Exchanges data with DATEV through its command-line tools in the settings' DatevProgFolder:
''' KrExport.exe exports creditors and impersonal accounts (GET), KrStapV.exe imports a booking
''' stack (SET).
''' </summary>
Friend Class DatevCommunicator
    ''' <summary>
    ''' Both files lie in ExportPath; Export deletes an old one before each export, so ReadCSV never
    ''' reads a file left from an earlier run.
    ''' </summary>
    Private Const CREDITORSFILENAME As String = "Kreditoren.csv"
    Private Const ACCOUNTSFILENAME As String = "Sachkonten.csv"

    Private _Converter As Converter = Nothing
    ''' <summary>
    ''' These identify advisor, client and year on every tool call; of _FiscalDate only the Year is
    ''' passed.
    ''' </summary>
    Private _MandantenNr As Integer = 0
    Private _DatevBeraterNr As Integer = 0
    Private _FiscalDate As Date = Date.MinValue

    ''' <summary>
    ''' SetData returns AllStacksImported, StacksExistInDatev, FilesMissing or TotalFailure; None is
    ''' never returned by this class.
    ''' </summary>
    Friend Enum ValidateAutoExportResult
        None
        AllStacksImported
        StacksExistInDatev
        FilesMissing
        TotalFailure
    End Enum

    Friend Sub New(ByVal Converter As Converter, ByVal MandantenNr As Integer, ByVal DatevBeraterNr As Integer, ByVal FiscalDate As Date)
        _Converter = Converter
        _MandantenNr = MandantenNr
        _DatevBeraterNr = DatevBeraterNr
        _FiscalDate = FiscalDate
    End Sub

    ''' <summary>
    ''' Looked up through the Converter on every use rather than kept in a field.
    ''' </summary>
    Private ReadOnly Property Settings As DataBase.tabSettingsRow
        Get
            Return _Converter.SettingsRow
        End Get
    End Property

    ''' <summary>
    ''' Exports creditors and impersonal accounts from DATEV into tabCreditors and
    ''' tabImpersonalAccounts. Any failure is logged and gives False.
    ''' </summary>
    Friend Function GetData() As Boolean
        ' Each item pairs a CSV header name with a column of tabCreditors; the order doesn't
        ' matter, since ReadCSV finds each column by its header.
        Dim CreditorsMapping As New List(Of CSVMappingItem) From {
            New CSVMappingItem("Konto", "CreditorNr"), New CSVMappingItem("Name", "Name"),
            New CSVMappingItem("Kurzbezeichnung", "Shortname"), New CSVMappingItem("PLZ", "PostalCode"),
            New CSVMappingItem("Ort", "City"), New CSVMappingItem("Land", "Country"),
            New CSVMappingItem("UStIdNr", "UStIDNr"), New CSVMappingItem("Zahlungsbedingung", "PaymentCondition")}
        Dim AccountsMapping As New List(Of CSVMappingItem) From {
            New CSVMappingItem("Konto", "KontoNr"), New CSVMappingItem("Beschriftung", "Beschreibung")}

        ' Creditors are exported and read in full before the accounts, so when the accounts fail,
        ' tabCreditors already holds the new rows; rows are added to what the tables hold and
        ' nothing here clears them.
        If Not Export(Settings.DataCategoryCreditors, Settings.FormatVersionCreditors, Settings.CreditorsFrom, Settings.CreditorsTo, CREDITORSFILENAME) Then Return False
        If Not ReadCSV(CREDITORSFILENAME, CreditorsMapping, _Converter.DataBase.tabCreditors) Then Return False

        If Not Export(Settings.DataCategoryImpersonalAccounts, Settings.FormatVersionImpersonalAccounts, Settings.ImpersonalAccountsFrom, Settings.ImpersonalAccountsTo, ACCOUNTSFILENAME) Then Return False
        If Not ReadCSV(ACCOUNTSFILENAME, AccountsMapping, _Converter.DataBase.tabImpersonalAccounts) Then Return False
        ' Flags every row of the table, including rows that were there before this call.
        For Each Account As DataBase.tabImpersonalAccountsRow In _Converter.DataBase.tabImpersonalAccounts
            Account.TransferToDatev = True
        Next
        Return True
    End Function

    ''' <summary>
    ''' Writes the bookings of tabBookings as one stack named by the ExportID and has KrStapV.exe
    ''' import it.
    ''' </summary>
    Friend Function SetData(ByVal ExportID As String) As ValidateAutoExportResult
        ' For ExportID "A17" the stack is ExportPath\A17.csv; WriteAllLines below overwrites a
        ' file of that name.
        Dim StackFile As String = Path.Combine(Settings.ExportPath.Trim, ExportID & ".csv")
        ' The header fixes the field order; each booking line below must keep it.
        Dim Lines As New List(Of String) From {"Umsatz;WKZ;Kurs;Konto;Gegenkonto;BU-Schluessel;Belegdatum;Belegfeld1;Buchungstext;UStIdNr;Kostenstelle;Leistungsdatum;Beleglink"}
        For Each Booking As DataBase.tabBookingsRow In _Converter.DataBase.tabBookings
            Dim Amount As Decimal = Booking.Umsatz
            Dim CurrencyCode As String = ""
            Dim Rate As String = ""
            ' A foreign-currency booking carries its EUR amount plus code and rate: code " usd"
            ' becomes "USD", a rate of 1.0834 is written with a point. EUR bookings leave WKZ and
            ' Kurs empty.
            If Booking.ForeignCurrencyCode <> "" Then
                Amount = Booking.ExchangedEURAmount
                CurrencyCode = Booking.ForeignCurrencyCode.ToUpper.Trim
                Rate = Booking.CurrencyExchangeRate.ToString(CultureInfo.InvariantCulture)
            End If
            Dim DocumentLink As String = ""
            ' The Trim drops the leading space when DMSAppShortCut is empty, leaving just the
            ' quoted link; Quote later doubles those quotes, so link X ends up in the file as
            ' """X""".
            If Booking.BelegLink <> "" Then DocumentLink = (Settings.DMSAppShortCut.Trim & " """ & Booking.BelegLink & """").Trim
            ' Amounts get two decimals and a point whatever the culture (1234.5 gives 1234.50); a
            ' Leistungsdatum of Date.MinValue is left empty.
            Lines.Add(String.Join(";", Amount.ToString("0.00", CultureInfo.InvariantCulture), CurrencyCode, Rate,
                                  Booking.KreditorNR, Booking.Aufwandskonto, Booking.BUSchluessel, Booking.Belegdatum.ToString("yyyyMMdd"),
                                  Quote(Booking.Belegfeld1), Quote(Booking.Buchungstext), Quote(Booking.UStIDNr), Quote(Booking.Kostenstelle),
                                  If(Booking.Leistungsdatum = Date.MinValue, "", Booking.Leistungsdatum.ToString("yyyyMMdd")), Quote(DocumentLink)))
        Next
        ' Written as UTF-8 without a byte order mark, the default of File.WriteAllLines.
        File.WriteAllLines(StackFile, Lines)

        If Not File.Exists(StackFile) Then
            _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Stapeldatei " & StackFile & " ist nicht vorhanden.")
            Return ValidateAutoExportResult.FilesMissing
        End If

        ' The timeout comes from DatevKrStapVTimeout; the -1 that RunDatevTool gives on a timeout
        ' or a failed start falls into Case Else and yields TotalFailure.
        Dim ExitCode As Integer = RunDatevTool("KrStapV.exe", "-Berater:" & _DatevBeraterNr & " -Mandant:" & _MandantenNr & " -Jahr:" & _FiscalDate.Year &
                                               " -Sachkontenlaenge:" & Settings.ImpersonalAccountsLength & " -Datei:""" & StackFile & """", Settings.DatevKrStapVTimeout)
        Select Case ExitCode
            Case 0
                ' The archive file is moved only after a successful import. An archive file of the
                ' same name is deleted first because File.Move doesn't overwrite. With no
                ' ArchiveFolder the stack stays in ExportPath.
                If Settings.ArchiveFolder.Trim <> "" Then
                    Dim ArchiveFile As String = Path.Combine(Settings.ArchiveFolder.Trim, Path.GetFileName(StackFile))
                    If File.Exists(ArchiveFile) Then File.Delete(ArchiveFile)
                    File.Move(StackFile, ArchiveFile)
                End If
                _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusOk, "Der Buchungsstapel zur ExportID " & ExportID & " wurde in Datev importiert.")
                Return ValidateAutoExportResult.AllStacksImported
            ' Here, as on every other non-zero code, the stack file is left in ExportPath.
            Case 1
                _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusWarning, "Der Buchungsstapel zur ExportID " & ExportID & " ist in Datev bereits vorhanden.")
                Return ValidateAutoExportResult.StacksExistInDatev
            Case 2
                _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "KrStapV.exe hat die Stapeldatei " & StackFile & " nicht gefunden.")
                Return ValidateAutoExportResult.FilesMissing
            Case Else
                _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Der Import des Buchungsstapels zur ExportID " & ExportID & " in Datev ist fehlgeschlagen (Rückgabewert " & ExitCode & ").")
                Return ValidateAutoExportResult.TotalFailure
        End Select
    End Function

    ''' <summary>
    ''' Passes a timeout of 0, so RunDatevTool waits for KrExport.exe without limit.
    ''' </summary>
    Private Function Export(ByVal DataCategory As Integer, ByVal FormatVersion As Integer, ByVal FromNo As Integer, ByVal ToNo As Integer, ByVal FileName As String) As Boolean
        Dim OutputFile As String = Path.Combine(Settings.ExportPath.Trim, FileName)
        If File.Exists(OutputFile) Then File.Delete(OutputFile)
        Dim ExitCode As Integer = RunDatevTool("KrExport.exe", "-Berater:" & _DatevBeraterNr & " -Mandant:" & _MandantenNr & " -Jahr:" & _FiscalDate.Year &
                                               " -Kategorie:" & DataCategory & " -Format:" & FormatVersion & " -Von:" & FromNo & " -Bis:" & ToNo &
                                               " -Sortierung:" & Settings.SortMode & " -Datei:""" & OutputFile & """", 0)
        ' Only the exit code is checked; whether the file was written is left to ReadCSV's
        ' existence check.
        If ExitCode <> 0 Then
            _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Der Export der Datenkategorie " & DataCategory & " aus Datev ist fehlgeschlagen (Rückgabewert " & ExitCode & ").")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads a semicolon-separated file with a header line into Table through the mapping; the
    ''' column numbers come from the header.
    ''' </summary>
    Private Function ReadCSV(ByVal FileName As String, ByVal Mapping As List(Of CSVMappingItem), ByVal Table As DataTable) As Boolean
        Dim CSVFile As String = Path.Combine(Settings.ExportPath.Trim, FileName)
        If Not File.Exists(CSVFile) Then
            _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Exportdatei " & CSVFile & " ist nicht vorhanden.")
            Return False
        End If
        Dim Lines As String() = File.ReadAllLines(CSVFile)
        ' A file with no lines gives an empty header, so the first mapping item is missing and the
        ' read fails.
        Dim Header As List(Of String) = If(Lines.Length > 0, SplitLine(Lines(0)), New List(Of String))
        For Each Item As CSVMappingItem In Mapping
            ' IndexOf needs an exact, case-sensitive match on the unquoted header name: with
            ' header Konto;Name;Ort, Konto gets 0 and Ort 2.
            Item.ColumnNo = Header.IndexOf(Item.CSVColumnName)
            If Item.ColumnNo < 0 Then
                _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Der Exportdatei " & CSVFile & " fehlt die Spalte " & Item.CSVColumnName & ".")
                Return False
            End If
        Next
        Try
            ' Blank lines are skipped rather than turned into empty rows.
            For Each Line As String In Lines.Skip(1).Where(Function(Text) Text.Trim <> "")
                Dim Fields As List(Of String) = SplitLine(Line)
                Dim Row As DataRow = Table.NewRow
                For Each Item As CSVMappingItem In Mapping
                    ' A line shorter than the header gives "" for the missing fields: with 3
                    ' fields, ColumnNo 5 gets "". A text the column type can't take throws and
                    ' ends the read with False, keeping the rows added before it.
                    Row(Item.DataColumnName) = If(Item.ColumnNo < Fields.Count, Fields(Item.ColumnNo), "")
                Next
                Table.Rows.Add(Row)
            Next
        Catch ex As Exception
            _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Exportdatei " & CSVFile & " konnte nicht gelesen werden. Details: " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs a DATEV tool and returns its exit code; -1 when it can't be started or was ended after
    ''' TimeoutSeconds (0: no limit).
    ''' </summary>
    Private Function RunDatevTool(ByVal ToolName As String, ByVal Arguments As String, ByVal TimeoutSeconds As Integer) As Integer
        Dim ToolFile As String = Path.Combine(Settings.DatevProgFolder.Trim, ToolName)
        If Settings.LogDatevCalls Then _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusOk, "Datev-Aufruf: " & ToolFile & " " & Arguments)
        Try
            ' UseShellExecute False runs the exe directly, and CreateNoWindow takes effect only
            ' with it.
            Using Tool As Process = Process.Start(New ProcessStartInfo(ToolFile, Arguments) With {.UseShellExecute = False, .CreateNoWindow = True})
                If TimeoutSeconds > 0 Then
                    ' WaitForExit with milliseconds returns False when the time runs out: 30
                    ' seconds wait 30000 ms, then the tool is killed.
                    If Not Tool.WaitForExit(TimeoutSeconds * 1000) Then
                        Tool.Kill()
                        _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, ToolName & " wurde nach " & TimeoutSeconds & " Sekunden abgebrochen.")
                        Return -1
                    End If
                End If
                ' For TimeoutSeconds 0 this is the only wait; ExitCode can only be read after the
                ' process has exited.
                Tool.WaitForExit()
                Return Tool.ExitCode
            End Using
        Catch ex As Exception
            _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, ToolName & " konnte nicht gestartet werden. Details: " & ex.Message)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Wraps the text in quotes and doubles inner quotes: Ab"c becomes "Ab""c".
    ''' </summary>
    Private Shared Function Quote(ByVal Text As String) As String
        Return """" & Text.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' TextFieldParser keeps a quoted field with semicolons whole and strips its quotes: 1;"A;B"
    ''' gives 1 and A;B.
    ''' </summary>
    Private Shared Function SplitLine(ByVal Line As String) As List(Of String)
        Using Parser As New FileIO.TextFieldParser(New StringReader(Line))
            Parser.SetDelimiters(";")
            Parser.HasFieldsEnclosedInQuotes = True
            Return Parser.ReadFields().ToList
        End Using
    End Function
End Class
