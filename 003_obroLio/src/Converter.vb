' Drives one transfer run between the SQL side and the DatevCommunicator, backed by an XML
' database that holds settings and the protocol. Init loads that database through xmlDBManager,
' which is handed CreateDatabase and UpdateDataBase as callbacks. TransferData then validates the
' settings and either imports data through GetData or exports bookings through SetData, turning
' the outcome into an integer exit code. Helper objects such as Protocol, Validator,
' SQLCommunicator and DatevCommunicator are created lazily, each receiving this instance, and stop
' being created once Dispose has run. Save writes the database only after Init or CheckLicence has
' set the initialized flag.
Imports renbeZo
Imports ixnoviaUniversal
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Friend Class Converter
    Implements IDisposable
    Implements IrenbeZo

    Private Const REGISTRYPATH As String = "Software\ixnovia\DK11402-2\Settings"
    Private Const DATABASEFILENAME As String = "DK11402-2-Database.xml"
    Private Const LOCKFILENAME As String = "DK11402-2.xml"
    Private Const REQUIREDDATABASEVERSION As String = "17.3.1"
    ''' <summary>
    ''' The Messenger property looks for this file in the folder of the running executable.
    ''' </summary>
    Private Const MESSAGEFILENAME As String = "DK11402-2Msgs.xml"

    ''' <summary>
    ''' Shared across all instances, so the message file is loaded once per process unless a load
    ''' fails.
    ''' </summary>
    Private Shared _Messenger As Messenger = Nothing
    Private _XMLDBManager As xmlDBManager = Nothing
    Private _DataBase As DataBase = Nothing
    Private _SQLCommunicator As SQLCommunicator = Nothing
    Private _Protocol As Protcol = Nothing
    Private _Validator As Validator = Nothing
    Private _DatevCommunicator As DatevCommunicator = Nothing
    Private _Proxy As WebProxy = Nothing
    Private _Currencies As Currencies = Nothing
    Private _Licencer As Licencer = Nothing
    ''' <summary>
    ''' Used by the lazily built DatevCommunicator; TransferData replaces that communicator with one
    ''' dated January 1 of the requested year.
    ''' </summary>
    Private _FiscalDate As Date = Date.MinValue
    ''' <summary>
    ''' Gates Save; set by a successful Init and by CheckLicence whatever the licence outcome.
    ''' </summary>
    Private _IsInitialized As Boolean = False
    Private _DataBaseCreated As Boolean = False

    Friend Sub New(ByVal FiscalDate As Date)
        MyBase.New()

        _FiscalDate = FiscalDate
    End Sub

    ''' <summary>
    ''' Loads or creates the database at DataBasePath. Errors are logged, not rethrown, so
    ''' afterwards _IsInitialized stays False and Save does nothing until something else sets the
    ''' flag.
    ''' </summary>
    Friend Sub Init(ByVal DataBasePath As String)
        Try
            _DataBase = New DataBase
            _XMLDBManager = New xmlDBManager("", "", DataBasePath, _DataBase, DATABASEFILENAME, REQUIREDDATABASEVERSION,
                                             LOCKFILENAME, AddressOf CreateDatabase, AddressOf UpdateDataBase)
            _XMLDBManager.LoadWhenLocked = False
            _XMLDBManager.EnableProgressForms = False
            _XMLDBManager.Load()

            ' Protocol rows from earlier runs are discarded, and AcceptChanges leaves the table
            ' with no pending changes before logging starts.
            _DataBase.tabProtocol.Clear()
            _DataBase.tabProtocol.AcceptChanges()

            ' Reached only when Load succeeded; every catch below leaves the flag False.
            _IsInitialized = True
        Catch ex As xmlDBManager.DataBaseCanNotLockException
            Dim ErrorMessage As String = "Die Anwendungsdatenbank konnte nicht gesperrt werden. Bitte verständigen Sie die ixnovia-Kundenbetreuung" & vbNewLine &
            "Details: "
            Protocol.AddLogEntry(ProtocolStatus.StatusError, ErrorMessage & ex.Message)
        Catch ex As xmlDBManager.DataBaseCanNotUnlockException
            Dim ErrorMessage As String = "Die Anwendungsdatenbank konnte nicht entsperrt werden. Bitte verständigen Sie die ixnovia-Kundenbetreuung" & vbNewLine &
            "Details: "
            Protocol.AddLogEntry(ProtocolStatus.StatusError, ErrorMessage & ex.Message)
        Catch ex As xmlDBManager.UserAbortedException
            Dim ErrorMessage As String = "Abbruch durch User"
            Protocol.AddLogEntry(ProtocolStatus.StatusError, ErrorMessage)
        Catch ex As xmlDBManager.DataBaseUpdateException
            Dim ErrorMessage As String = "Die Anwendungsdatenbank konnte nicht auf die Version" & REQUIREDDATABASEVERSION & " aktualisiert werden. Bitte verständigen Sie die ixnovia-Kundenbetreuung."
            Protocol.AddLogEntry(ProtocolStatus.StatusError, ErrorMessage)
        Catch ex As xmlDBManager.DataBaseCreateException
            Dim ErrorMessage As String = "Die Anwendungsdatenbank konnte nicht erzeugt werden. Bitte verständigen Sie die ixnovia-Kundenbetreuung."
            Protocol.AddLogEntry(ProtocolStatus.StatusError, ErrorMessage)
        Catch ex As Exception
            Dim ErrorMessage As String = "Beim Initialisieren der Datenbank ist ein schwerer Fehler aufgetreten. Bitte verständigen Sie die ixnovia-Kundenbetreuung." & vbCr & " Details: "
            Protocol.AddLogEntry(ProtocolStatus.StatusError, ErrorMessage & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lazily loads the shared message file. On a missing file or a load error the field is reset
    ''' to Nothing before throwing, so the next access retries instead of returning a half-loaded
    ''' Messenger.
    ''' </summary>
    Friend Shared ReadOnly Property Messenger As Messenger
        Get
            If (_Messenger Is Nothing) Then
                _Messenger = New Messenger()
                Dim MessageFile As String = My.Application.Info.DirectoryPath & "\" & MESSAGEFILENAME
                If IO.File.Exists(MessageFile) = False Then
                    _Messenger = Nothing
                    Throw New ApplicationException("Meldungsdatei" & vbCrLf & MessageFile & vbCrLf & " nicht gefunden.")
                End If

                Try
                    _Messenger.LoadMessageFile(MessageFile)
                Catch ex As Exception
                    _Messenger = Nothing
                    Throw New ApplicationException("Unerwarteter Ausnahmefehler beim Laden der Meldungsdatenbank." & vbCrLf & "Details:" & vbCrLf & ex.Message)
                End Try
            End If
            Return _Messenger
        End Get
    End Property

    ''' <summary>
    ''' True when Init made a new database.
    ''' </summary>
    Friend ReadOnly Property DataBaseCreated As Boolean
        Get
            Return _DataBaseCreated
        End Get
    End Property

    ''' <summary>
    ''' Nothing before Init; after a failed Load it still holds the DataBase created at the start of
    ''' Init.
    ''' </summary>
    Friend ReadOnly Property DataBase As DataBase
        Get
            Return _DataBase
        End Get
    End Property

    ''' <summary>
    ''' Empty string until Init has created the manager, and again after Dispose has released it.
    ''' </summary>
    Friend ReadOnly Property DataPath As String
        Get
            Dim Result As String = ""
            If _XMLDBManager IsNot Nothing Then
                Result = _XMLDBManager.DataPath
            End If
            Return Result
        End Get
    End Property

    ''' <summary>
    ''' Reads the first tabSettings row, which CreateDatabase adds to a new database. Rows(0) fails
    ''' when the table is empty or the database was never loaded.
    ''' </summary>
    Friend ReadOnly Property SettingsRow As DataBase.tabSettingsRow
        Get
            Return CType(Me.DataBase.tabSettings.Rows(0), DataBase.tabSettingsRow)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new WebProxy from the settings on each access when a server name is set, adding
    ''' credentials when either user name or password is non-blank. With a blank server it returns
    ''' whatever _Proxy already holds, which is Nothing unless a proxy was built earlier.
    ''' </summary>
    Friend ReadOnly Property Proxy As WebProxy
        Get
            If SettingsRow.ProxyServer.Trim.Length > 0 Then
                _Proxy = New WebProxy(SettingsRow.ProxyServer.Trim, SettingsRow.ProxyPort)
                If SettingsRow.ProxyUserName.Trim.Length > 0 Or SettingsRow.ProxyPassword.Trim.Length > 0 Then
                    _Proxy.Credentials = New NetworkCredential(SettingsRow.ProxyUserName, SettingsRow.ProxyPassword)
                End If
            End If

            Return _Proxy
        End Get
    End Property

    Friend ReadOnly Property CSSLayer As Byte()
        Get
            Return {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        End Get
    End Property

    ''' <summary>
    ''' Created on first use with this instance. Dispose does not reset this field, so a Currencies
    ''' built before disposal is still returned afterwards.
    ''' </summary>
    Friend ReadOnly Property Currencies As Currencies
        Get
            If (_DisposedValue = False) AndAlso (_Currencies Is Nothing) Then
                _Currencies = New Currencies(Me)
            End If
            Return _Currencies
        End Get
    End Property

    Friend ReadOnly Property Licencer As Licencer
        Get
            If (_DisposedValue = False) AndAlso (_Licencer Is Nothing) Then
                _Licencer = New Licencer(Me)
            End If
            Return _Licencer
        End Get
    End Property

    Friend ReadOnly Property DatevCommunicator As DatevCommunicator
        Get
            If (_DisposedValue = False) AndAlso (_DatevCommunicator Is Nothing) Then
                ' Uses the constructor's fiscal date; TransferData overwrites the field directly
                ' with a communicator for the requested year.
                _DatevCommunicator = New DatevCommunicator(Me, SettingsRow.MandantenNr, SettingsRow.DatevBeraterNr, _FiscalDate)
            End If
            Return _DatevCommunicator
        End Get
    End Property

    Friend ReadOnly Property SQLCommunicator As SQLCommunicator
        Get
            If (_DisposedValue = False) AndAlso (_SQLCommunicator Is Nothing) Then
                _SQLCommunicator = New SQLCommunicator(Me)
            End If
            Return _SQLCommunicator
        End Get
    End Property

    ''' <summary>
    ''' Init and its catch blocks log through this, so its first use may happen before the database
    ''' is loaded.
    ''' </summary>
    Friend ReadOnly Property Protocol As Protcol
        Get
            If (_DisposedValue = False) AndAlso (_Protocol Is Nothing) Then
                _Protocol = New Protcol(Me)
            End If

            Return _Protocol
        End Get
    End Property

    Friend ReadOnly Property Validator As Validator
        Get
            If (_DisposedValue = False) AndAlso (_Validator Is Nothing) Then
                _Validator = New Validator(Me)
            End If
            Return _Validator
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 on success. It returns 1 when settings validation fails, when get-mode export
    ''' validation fails, or when the command line names no mode. It returns -1 when the import or
    ''' set-mode validation fails, and in set mode 1 or 2 follow from the export result.
    ''' </summary>
    Friend Function TransferData(ByVal CommandLine As String, ByVal ParamYear As Integer, ByVal ExportID As String) As Integer
        Dim NoError As Boolean = True
        Dim Mode As String
        Dim ErrorCode As Integer = 0

        Me.Protocol.ClearLog()
        NoError = Me.Validator.ValidateSettings(ParamYear)
        If NoError = True Then
            ' Replaces any lazily built communicator, so both modes work with January 1 of
            ' ParamYear instead of the constructor's fiscal date.
            _DatevCommunicator = New DatevCommunicator(Me, SettingsRow.MandantenNr, SettingsRow.DatevBeraterNr, New DateTime(ParamYear, 1, 1))
        End If
        If NoError Then
            Mode = ""
            ' Case-insensitive substring test with set checked first, so a command line holding
            ' both words, or a word such as reset, selects set mode.
            If CommandLine.ToLower.Contains("set") Then
                Mode = "set"
            ElseIf CommandLine.ToLower.Contains("get") Then
                Mode = "get"
            End If
            Select Case Mode
                Case "get" ' Importdaten aus Datev abholen und in die Firmenbuchhaltungssoftware legen

                    ' A failed check leaves ErrorCode 0 but NoError False, which the end of the
                    ' method turns into 1.
                    NoError = Me.Validator.ValidateKrExportSettings()
                    If NoError Then
                        ' Import failure reports -1 while NoError stays True, so the final check
                        ' does not overwrite it.
                        If GetData() = False Then
                            ErrorCode = -1
                        End If
                    End If
                Case "set" ' Buchungsdaten in Datev exportieren

                    NoError = Me.Validator.ValidateKrStapVSettings()
                    Dim ImportFileResult As DatevCommunicator.ValidateAutoExportResult = DatevCommunicator.ValidateAutoExportResult.None
                    If NoError Then
                        ImportFileResult = SetData(ExportID)
                        ' SetData returns None when the bookings were not fetched, were rejected,
                        ' or an exception came before the export; None falls into Case Else and
                        ' yields 2, as does any other result.
                        Select Case ImportFileResult
                            Case DatevCommunicator.ValidateAutoExportResult.AllStacksImported
                                ErrorCode = 0
                            Case DatevCommunicator.ValidateAutoExportResult.StacksExistInDatev
                                ErrorCode = 1
                            Case Else
                                ErrorCode = 2
                        End Select
                    Else
                        ErrorCode = -1
                    End If
                    ' Set mode returns here, bypassing the final NoError mapping.
                    Return ErrorCode
                Case Else
                    NoError = False
                    Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Sie haben weder 'GET' noch 'SET' in der Kommando-Zeile eingegeben. Bitte entscheiden Sie sich für eine Verarbeitungsmethode ! ")
            End Select
        End If
        If NoError = False Then
            ErrorCode = 1
        End If
        Return ErrorCode
    End Function

    ''' <summary>
    ''' Fills the creditor and impersonal-account tables through DatevCommunicator.GetData, starting
    ''' from empty tables. They are written to SQL only when that fetch reports success, and the
    ''' database is saved whatever the fetch result.
    ''' </summary>
    Private Function GetData() As Boolean
        Dim Result As Boolean = False
        Try

            ClearTables()
            Dim KRTransferLogResult As Boolean = Me.DatevCommunicator.GetData()
            If KRTransferLogResult = True Then
                Me.SQLCommunicator.WriteSQLTables()
            End If
            ' Without HoldData the fetched rows are cleared again, so the saved XML file does not
            ' keep them.
            If Me.SettingsRow.HoldData = False Then
                ClearTables()
            End If
            Save(False)
            If KRTransferLogResult = True Then
                Result = True
            End If
        Catch ex As Exception
            Result = False
            Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Abholen der Daten aus Datev ist fehlgeschlagen. Details : " & ex.Message & vbNewLine & ex.StackTrace)
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Runs four stages: load the bookings for ExportID, reject the whole batch on any formal
    ''' booking error, export, then mark the bookings as transferred. Each stage runs only if the
    ''' previous one succeeded, and the database is saved whenever no exception occurs.
    ''' </summary>
    Private Function SetData(ByVal ExportID As String) As DatevCommunicator.ValidateAutoExportResult
        Dim NoError As Boolean = True
        Dim DatevImportResult As DatevCommunicator.ValidateAutoExportResult = DatevCommunicator.ValidateAutoExportResult.None

        Try
            If NoError Then
                NoError = Me.SQLCommunicator.GetAllBookings(ExportID)
            End If

            ' Prüfen auf formale Buchungsfehler
            If NoError AndAlso Me.Validator.ValidateBookings() Then
                NoError = False
                Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Wegen fehlerhafter Buchungssätze wurden keine Buchungen übertragen. Bitte überprüfen Sie das Fehlerprotokoll.")
            End If

            If NoError Then
                Dim WriteFilesResult As DatevCommunicator.ValidateAutoExportResult = Me.DatevCommunicator.SetData(ExportID)
                DatevImportResult = WriteFilesResult
                ' Only these two results stop the bookings from being marked as transferred;
                ' StacksExistInDatev, for example, still lets them be marked.
                If WriteFilesResult = DatevCommunicator.ValidateAutoExportResult.FilesMissing OrElse WriteFilesResult = DatevCommunicator.ValidateAutoExportResult.TotalFailure Then
                    NoError = False
                End If
            End If

            If NoError Then
                ' The outcome of the marking does not change the returned value.
                NoError = Me.SQLCommunicator.SetTransferredToDatev(ExportID)
            End If
            Save(False)
        Catch ex As Exception
            Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Beim Exportieren der Buchungen nach Datev ist ein schwerer Fehler aufgetreten." & vbNewLine & "Details:" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            ' Returns the export result reached before the exception, or None if the exception
            ' came before the export.
            Return DatevImportResult
        End Try

        Return DatevImportResult
    End Function

    ''' <summary>
    ''' Reads licence parameters and asks Licencer for the licence. An invalid licence or any
    ''' exception yields False and a protocol entry.
    ''' </summary>
    Friend Function CheckLicence() As Boolean
        Dim Result As Boolean = True

        Try
            Me.Licencer.ReadParams()
            Dim LicenceData As Licencer.GetLicenceResult = Me.Licencer.GetLicence("")
            If LicenceData.LicenceIsValid = False Then
                Result = False
                Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Lizenz ist leider ungültig." & vbCrLf &
                                                                    "Bitte korrigieren Sie dies über die zugehörige Oberfläche DK11402-2 und setzen sie sich ggf. mit der ixnovia-Kundenbetreuung in Verbindung.")
            End If
        Catch ex As Exception
            Dim ExitCode As Boolean = False
            Result = False
            ' Each known licence exception logs its own message from the message file, some filled
            ' with the expiry date formatted dd.MM.yyyy or with the exception text.
            If TypeOf ex Is Licencer.GetLicenceFailedException Then
                ExitCode = True
                Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, Converter.Messenger.Message(CUInt(MessageMap.ErrorLicenceCanNotRead)).Text)
            End If
            If TypeOf ex Is Licencer.UnknownCustomerException Then
                ExitCode = True
                Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, Converter.Messenger.Message(MessageMap.ConverterReadParamFailed).Text())
            End If
            If TypeOf ex Is Licencer.LicenceDateExceededException Then
                ExitCode = True
                Dim LicenceDateExceededException As Licencer.LicenceDateExceededException = CType(ex, Licencer.LicenceDateExceededException)
                Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, Converter.Messenger.Message(MessageMap.ErrorLicenceDateExceeded).Text(Format(LicenceDateExceededException.ExpirationDate, "dd.MM.yyyy")))
            End If
            If TypeOf ex Is Licencer.WebAuthentificationException Then
                ExitCode = True
                Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, Converter.Messenger.Message(MessageMap.ErrorLicenceCheckFailed).Text(ex.Message))
            End If

            ' Any other exception logs the ConverterInitFailed message with details; the exception
            ' object is built only for its text and is not thrown.
            If ExitCode = False Then
                Dim CodeConverterInitFailedException As Exception = New ConverterInitFailedException(Converter.Messenger.Message(MessageMap.ConverterInitFailed).Text(ex.Message & vbCrLf & ex.StackTrace))
                Me.Protocol.AddLogEntry(ProtocolStatus.StatusError, CodeConverterInitFailedException.Message)
            End If

        End Try
        ' Set even when the licence check fails, which lets Save write as long as a manager exists
        ' and is writable.
        _IsInitialized = True

        Return Result
    End Function

    ''' <summary>
    ''' Empties only the creditor and impersonal-account tables and accepts changes, so no pending
    ''' row states remain to be saved.
    ''' </summary>
    Private Sub ClearTables()
        With Me.DataBase
            .tabCreditors.Clear()
            .tabCreditors.AcceptChanges()

            .tabImpersonalAccounts.Clear()
            .tabImpersonalAccounts.AcceptChanges()

        End With
    End Sub

    ''' <summary>
    ''' Writes only when the manager exists, is not read-only and the converter is initialized;
    ''' otherwise it does nothing without reporting. AcceptChanges on the whole dataset runs first,
    ''' and Emergency is passed to the manager unchanged.
    ''' </summary>
    Friend Sub Save(ByVal Emergency As Boolean)
        Dim OKToSave As Boolean = True

        If _XMLDBManager Is Nothing Then
            OKToSave = False
        End If

        If OKToSave = True Then
            If _XMLDBManager.IsReadonly = True Then
                OKToSave = False
            End If
        End If

        If OKToSave = True Then
            If _IsInitialized = False Then
                OKToSave = False
            End If
        End If

        If OKToSave Then
            Me.DataBase.AcceptChanges()
            _XMLDBManager.Save(Emergency)
        End If
    End Sub

    ''' <summary>
    ''' A new database gets its one settings row, without DBNull in any column.
    ''' </summary>
    Friend Sub CreateDatabase(ByVal DataSetToFill As DataSet)
        Dim NewDataBase As DataBase = CType(DataSetToFill, DataBase)
        Dim Settings As DataBase.tabSettingsRow = NewDataBase.tabSettings.NewtabSettingsRow
        For Each Column As DataColumn In NewDataBase.tabSettings.Columns
            ' Strings get an empty string and other types get zero converted to the column type;
            ' for example, an Integer column gets 0 and a Boolean column gets False, because
            ' Convert.ChangeType maps 0 to False.
            Settings(Column) = If(Column.DataType Is GetType(String), "", Convert.ChangeType(0, Column.DataType))
        Next
        NewDataBase.tabSettings.AddtabSettingsRow(Settings)
        ' Only this callback sets the flag, and nothing in this class resets it.
        _DataBaseCreated = True
    End Sub

    ''' <summary>
    ''' Reports False for every version pair, so no upgrade is performed here.
    ''' </summary>
    Private Function UpdateDataBase(ByVal DatasetFileName As String,
                                    ByVal CurrentDataBaseVersion As String,
                                    ByVal RequiredDataBaseVersion As String) As Boolean

        Return False
    End Function

    Public ReadOnly Property ProductName As String Implements IrenbeZo.ProductName
        Get
            Return "obroLio für LOGA"
        End Get
    End Property

    Public ReadOnly Property SerialNo As String Implements IrenbeZo.SerialNo
        Get
            Return "030620"
        End Get
    End Property

    Public ReadOnly Property ProgramVersion As ixnoviaVersionInfo Implements IrenbeZo.ProgramVersion
        Get
            ' Built from the assembly's major, minor and build numbers; the revision part is
            ' dropped.
            Return New ixnoviaVersionInfo(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
        End Get
    End Property

    Public ReadOnly Property DataBaseVersion As ixnoviaVersionInfo Implements IrenbeZo.DataBaseVersion
        Get
            ' Reports the program assembly version, not REQUIREDDATABASEVERSION.
            Return New ixnoviaVersionInfo(My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
        End Get
    End Property

    Public ReadOnly Property ReleaseInfo As String Implements IrenbeZo.ReleaseInfo
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property LicenceInfo As String Implements IrenbeZo.LicenceInfo
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Values are message numbers looked up through Messenger.Message in CheckLicence.
    ''' </summary>
    Friend Enum MessageMap
        ErrorLicenceCanNotRead = 28
        ErrorLicenceDateExceeded = 34
        ErrorLicenceCheckFailed = 35
        ConverterInitFailed = 36
        ConverterReadParamFailed = 47
    End Enum

    Friend Class ConverterInitFailedException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

#Region "IDisposable Support"
    ''' <summary>
    ''' Also read by the lazy helper properties, which stop creating instances once it is True.
    ''' </summary>
    Private _DisposedValue As Boolean = False ' Dient zur Erkennung redundanter Aufrufe.

    ''' <summary>
    ''' Closes the database manager and drops the helper references. _DisposedValue is set even when
    ''' disposing is False, and Save does nothing afterwards because the manager is Nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If _DisposedValue = False Then
            If disposing Then
                If (_XMLDBManager Is Nothing) = False Then
                    _XMLDBManager.Close()
                    _XMLDBManager = Nothing
                End If
                If (_DatevCommunicator Is Nothing) = False Then
                    _DatevCommunicator = Nothing
                End If
                If (_Licencer Is Nothing) = False Then
                    _Licencer = Nothing
                End If
                If (_Protocol Is Nothing) = False Then
                    _Protocol = Nothing
                End If
                If (_SQLCommunicator Is Nothing) = False Then
                    _SQLCommunicator = Nothing
                End If
                If (_Validator Is Nothing) = False Then
                    _Validator = Nothing
                End If
            End If
        End If
        _DisposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
    End Sub
#End Region

End Class
