' Manages the customer licence for the converter. It reads an encrypted licence file from the
' application folder into a customer name and number. It reads an encrypted parameter file holding
' a password for the parent and the web-service credentials. It checks the customer number against
' a web service, and it installs a new licence file with a backup that is restored on failure. The
' constructor reads the licence file. ReadParams has to run before the web-service object is first
' created, because that object copies the credentials when it is built. Failures are reported
' through the nested ApplicationException subclasses.
Imports ixnoviaUniversal
Friend Class Licenser
    Private Const CONVERTERPARAMFILENAME As String = "DK11402_2_1Param.DAT"
    Private Const CONVERTERLICFILENAME As String = "DK11402_2.lic"
    Private Const CONVERTERBACKUPLICFILENAME As String = "DK11402_2Backup.lic"
    '
    Private _Converter As Converter = Nothing
    '
    Private _CustomerNo As Integer = 0
    Private _CustomerName As String = ""
    Private _CurrentServerDateTime As Date
    '
    Private _WebServices As ixnoviaUniversal.Web.WebServices = Nothing
    Private _ixnoviaWebServiceUser As String = ""
    Private _ixnoviaWebServicePassword As String = ""
    'bypass bit 1
    Private _BypassLicencingDateTime As Date
    'bypass bit 2
    Private _DisposedValue As Boolean = False 'To detect redundant calls
    ''' <summary>
    ''' GetLicence sets this to True when the licence file is damaged; it is exposed read/write
    ''' through IsToIgnore.
    ''' </summary>
    Private _LicenceIsToIgnore As Boolean = False
    'Licencefile damaged
    Private _LicFileIsDamaged As Boolean = False
    '
    '
    '
    Friend Sub New(Converter As Converter)
        _Converter = Converter
        ' Parent must be assigned before this call, because decrypting the licence uses
        ' Parent.CSSLayer; afterwards CustomerNo is either the licensed number or 0.
        ReadLicfile()
    End Sub
    '
    '
    '
    '
    Friend ReadOnly Property Parent As Converter
        Get
            Return _Converter
        End Get
    End Property
    '
    Friend ReadOnly Property CustomerNo As Integer
        Get
            Return _CustomerNo
        End Get
    End Property
    '
    Friend ReadOnly Property CustomerName As String
        Get
            Return _CustomerName
        End Get
    End Property
    '
    Friend Property IsToIgnore As Boolean
        Get
            Return _LicenceIsToIgnore
        End Get
        Set(ByVal value As Boolean)
            _LicenceIsToIgnore = value
        End Set
    End Property
    '
    '
    '
    '
    Private ReadOnly Property WebServices As ixnoviaUniversal.Web.WebServices
        Get
            'Per Customer; because prog might stay permanently resident; separate webservices stream !
            If _WebServices Is Nothing Then
                Dim ixnoviaWebProxy As System.Net.WebProxy = Nothing
                ' A proxy is used only when a non-blank server name is configured. Credentials are
                ' attached when either the user name or the password is non-blank.
                If Parent.Settings.SettingsRow.ProxyServer.Trim.Length > 0 Then
                    ixnoviaWebProxy = New System.Net.WebProxy(Parent.Settings.SettingsRow.ProxyServer.Trim, Parent.Settings.SettingsRow.ProxyPort)
                    If (Parent.Settings.SettingsRow.ProxyUserName.Trim.Length > 0) Or (Parent.Settings.SettingsRow.ProxyPassword.Trim.Length > 0) Then
                        Dim networkCredential As New System.Net.NetworkCredential(Parent.Settings.SettingsRow.ProxyUserName, Parent.Settings.SettingsRow.ProxyPassword)
                        ixnoviaWebProxy.Credentials = networkCredential
                    End If
                End If
                ' Built once and cached. It captures the CustomerNo and credentials current at
                ' that moment. GetNewLicence clears the cache so that the next access picks up a
                ' newly installed customer number.
                _WebServices = New ixnoviaUniversal.Web.WebServices(CustomerNo, Parent.SerialNo, Parent.ProgramVersion.VersionString, _
                                                         IxnoviaWebServiceUser, IxnoviaWebServicePassword, ixnoviaWebProxy, Parent.Settings.SettingsRow.ixnoviaWebServicesTimeout)
            End If
            Return _WebServices
        End Get
    End Property
    '
    '
    '
    Friend ReadOnly Property ByPassLicencingUntilDateTime As Date
        Get
            Return _BypassLicencingDateTime
        End Get
    End Property
    '
    Friend WriteOnly Property LicenceBridgingCode() As String
        Set(ByVal value As String)
            Dim BridgeTime As Date
            Try
                ' Any decryption failure is turned into the invalid-code exception, so callers
                ' only have to handle the two bridging exception types.
                value = Strings.DecryptStringSimple(value)
            Catch ex As Exception
                Throw New LicenceBridgingCodeIsInvalidException
            End Try
            If Not (Date.TryParse(value, BridgeTime)) Then
                Throw New LicenceBridgingCodeIsInvalidException
            End If
            ' The decrypted text must parse as a date that is not earlier than the local clock. A
            ' time one hour in the past throws the time-exceeded exception, while a future time is
            ' stored and returned by ByPassLicencingUntilDateTime.
            If BridgeTime < Now Then
                Throw New LicenceBridgingCodeTimeExceededException
            End If
            _BypassLicencingDateTime = BridgeTime
        End Set
    End Property
    '
    Private ReadOnly Property IxnoviaWebServiceUser As String
        Get
            Return _ixnoviaWebServiceUser
        End Get
    End Property
    '
    Private ReadOnly Property IxnoviaWebServicePassword As String
        Get
            Return _ixnoviaWebServicePassword
        End Get
    End Property
    '
    '
    '
    '
    '
    Friend Sub ReadParams()
        Dim Reader As System.IO.StreamReader = Nothing
        Try
            ' The parameter file must sit next to the executable. Its first three lines are, in
            ' order: the parent's password, the web-service user and the web-service password.
            Reader = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\" & CONVERTERPARAMFILENAME)
#Disable Warning BC42016
            Parent.ImperatorPassword = Reader.ReadLine()
#Disable Warning BC42016
            _ixnoviaWebServiceUser = Reader.ReadLine()
            _ixnoviaWebServicePassword = Reader.ReadLine()
            Reader.Close()
            Reader.Dispose()
            '
            Parent.ImperatorPassword = Strings.DecryptString(Parent.CSSLayer, Parent.ImperatorPassword)
            '
            _ixnoviaWebServiceUser = Strings.DecryptString(Parent.CSSLayer, _ixnoviaWebServiceUser)
            _ixnoviaWebServicePassword = Strings.DecryptString(Parent.CSSLayer, _ixnoviaWebServicePassword)
        Catch ex As Exception
            If Not (Reader Is Nothing) Then
                Reader.Close()
                Reader.Dispose()
            End If
            ' Any read or decryption failure is wrapped in a single ApplicationException, with a
            ' German prefix followed by the original message.
            Throw New ApplicationException("Fehler beim Einlesen der Parameter-Datei: " & ControlChars.NewLine & ex.Message)
        End Try
    End Sub
    '
    '
    '
    '
    '
    Friend Structure ValidateResult
        ''' <summary>
        ''' Fields not filled by Validate keep the default Date value and an empty version string.
        ''' </summary>
        Dim LimitDate As Date
        Dim LimitVersion As String
        Dim ServerDateDateTime As Date
    End Structure


    ''' <summary>
    ''' Queries imperatorUniversal for license information.
    ''' </summary>
    ''' Throws a subclass of ApplicationException depending on the culprit.
    ''' <remarks></remarks>
    Friend Function Validate() As ValidateResult
        ' InitLimitDate is never assigned, so it holds the default Date and serves as the "not
        ' set" value for both date fields.
        Dim Result As ValidateResult
        Dim InitLimitDate As Date
        Dim LimitVersion As String = ""
        'Vorbereitung des Ergebnisses
        Result.LimitDate = InitLimitDate
        Result.ServerDateDateTime = InitLimitDate
        Result.LimitVersion = ""
        '
        ' Fehlerprüfungen
        If CustomerNo <= 0 Then
            If _LicFileIsDamaged Then
                Throw New Licenser.LicenceFileDamagedException
            Else
                Throw New NoLicInfoAvailableException
            End If
        End If
        '
        If (_CustomerNo > 0) Then
            '
            Dim customerInfo As Web.WebServices.AuthentificateCustomerResult
            '
            Try
                ' Every failure in this block is rethrown as WebAuthentificationException carrying
                ' the original message. That includes a failed web call and a ValidToVersion that
                ' cannot be converted.
                customerInfo = Me.WebServices.AuthentificateCustomer
                _CurrentServerDateTime = customerInfo.ServerDateTime
                If customerInfo.ValidToVersion.Trim.Length > 0 Then
                    ' The version is converted to a version value and back, so the result carries
                    ' the normalised string form; a blank ValidToVersion leaves it empty.
                    LimitVersion = Versioning.ConvertVersionToString(Versioning.ConvertStringToVersion(customerInfo.ValidToVersion))
                End If
            Catch ex As Exception
                Throw New WebAuthentificationException(ex.Message)
            End Try
            ' An unknown customer is reported before expiry. The result is filled only when
            ' neither flag is set, and then LimitDate is the server's valid-to date.
            If customerInfo.UnKnown Then
                Throw New UnknownCustomerException
            ElseIf customerInfo.ValidToDateExceeded Then
                Throw New LicenceDateExceededException(customerInfo.ValidToDate)
            Else
                Result.LimitDate = customerInfo.ValidToDate
                Result.LimitVersion = LimitVersion
                Result.ServerDateDateTime = customerInfo.ServerDateTime
            End If
            '
        Else
            Throw New NoLicInfoAvailableException
        End If
        '
        Return Result
    End Function
    '
    '
    '
    '
    Friend Sub ReadLicfile()
        Dim LicReader As System.IO.StreamReader = Nothing
        '
        _CustomerName = ""
        _CustomerNo = 0
        _LicFileIsDamaged = False
        '
        Try
            Dim LicfileName As String = My.Application.Info.DirectoryPath & "\" & CONVERTERLICFILENAME
            Dim LicEncrypted As String = ""
            ' A missing file is not treated as damage: LicEncrypted stays empty, nothing is
            ' parsed, and Validate later throws NoLicInfoAvailableException.
            If System.IO.File.Exists(LicfileName) Then
                ' Decrypt
                LicReader = New System.IO.StreamReader(LicfileName)
                LicEncrypted = LicReader.ReadLine()
                LicReader.Close()
                LicReader.Dispose()
            End If
            ' ReadLine returns Nothing for an empty file, which is skipped like a missing one.
            If Not (LicEncrypted Is Nothing) Then
                If LicEncrypted.Trim.Length > 0 Then
                    LicEncrypted = Strings.DecryptString(Parent.CSSLayer, LicEncrypted)
                    ' The decrypted text is expected as name;number. For example, "Name";1234
                    ' yields the name Name with its quotes removed and the number 1234.
                    Dim myCopyLicToken() As String = LicEncrypted.Split(Convert.ToChar(";"))
                    ' Any other field count leaves name and number empty and 0 without setting the
                    ' damage flag.
                    If myCopyLicToken.Length = 2 Then
                        _CustomerName = myCopyLicToken(0).Replace(Convert.ToChar(""""), "")
                        ' A non-numeric number throws here and is handled below as a damaged file.
                        _CustomerNo = Convert.ToInt32(myCopyLicToken(1))
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure, including decryption or number conversion, marks the file as damaged
            ' and clears the customer data.
            _LicFileIsDamaged = True
            If Not (LicReader Is Nothing) Then
                LicReader.Close()
                LicReader.Dispose()
            End If
            '
            _CustomerName = ""
            _CustomerNo = 0
        End Try
    End Sub
    '
    '
    '
    '
    '
    Friend Structure GetLicenceResult
        Dim LicenceIsValid As Boolean
        Dim TriedLicenceFileName As String
        Dim MessageToShow As String
        Dim MessageID As Integer
    End Structure
    '
    '
    Friend Function GetLicence(TriedLicenceFileName As String) As GetLicenceResult
        ' Success is reported only when a file name was passed. With an empty name, a passing
        ' Validate still returns LicenceIsValid False without an exception.
        Dim Result As GetLicenceResult
        Result = Nothing
        Result.LicenceIsValid = False
        Result.TriedLicenceFileName = ""
        Try
            'At this stage we do a check
            Validate()
            If TriedLicenceFileName.Length > 0 Then
                Result.LicenceIsValid = True
                Result.TriedLicenceFileName = TriedLicenceFileName
            End If
        Catch ex As Exception
            Dim HasToHandle As Boolean = False
            Dim encounteredTextID As String = ""
            ' Missing licence information maps to message 26, or to message 27 with the tried file
            ' name when one was given.
            If TypeOf (ex) Is NoLicInfoAvailableException Then
                HasToHandle = True
                If TriedLicenceFileName.Length = 0 Then
                    encounteredTextID = Converter.Messenger.Message(26).Text
                Else
                    encounteredTextID = Converter.Messenger.Message(27).Text(TriedLicenceFileName)
                End If
            End If
            ' A damaged file maps to message 28 and also switches IsToIgnore on.
            If TypeOf (ex) Is LicenceFileDamagedException Then
                HasToHandle = True
                encounteredTextID = Converter.Messenger.Message(28).Text()
                Me.IsToIgnore = True
            End If
            ' If the looked-up message text is empty, nothing is thrown and the invalid result is
            ' returned instead.
            If HasToHandle AndAlso encounteredTextID <> "" Then
                Throw New GetLicenceFailedException(encounteredTextID)
            End If
            ' Web, unknown-customer and expiry exceptions are not translated and reach the caller
            ' unchanged in type.
            If Not (HasToHandle) Then
                'Unknown Error
                Throw ex
            End If
        End Try
        Return Result
    End Function
    '
    '
    '
    '
    Friend Function GetNewLicence(NewLicenceFileName As String) As GetLicenceResult
        ' The result starts as valid and is overwritten at the end with the outcome of the checks.
        Dim Result As GetLicenceResult
        Result = Nothing
        Result.LicenceIsValid = True
        Result.TriedLicenceFileName = NewLicenceFileName
        Result.MessageID = 0
        Result.MessageToShow = ""
        'By default we assume, that everything went well
        '
        Dim resultMessage As String = ""
        Dim resultMessageID As Integer = 0
        'sicherheitsbestätigung
        Dim LicenceOK As Boolean = True
        '1. existenzcheck der linzdatei
        If Not System.IO.File.Exists(NewLicenceFileName) Then
            LicenceOK = False
            resultMessage = Converter.Messenger.Message(29).Text
            resultMessageID = 29
        End If
        If LicenceOK Then
            '2. Backup der lizenzdatei anlegen
            Dim LocalLicenceFileName As String = My.Application.Info.DirectoryPath & "\" & CONVERTERLICFILENAME
            Dim LocalBackupLicenceFileName As String = My.Application.Info.DirectoryPath & "\" & CONVERTERBACKUPLICFILENAME
            '
            System.IO.File.Copy(LocalLicenceFileName, LocalBackupLicenceFileName, True)
            'and:=> the new lic-file
            System.IO.File.Copy(NewLicenceFileName, LocalLicenceFileName, True)
            'and: => read the new file
            '                       _CustomerName , _CustomerNo as the result
            ReadLicfile()
            'discard the webservice object, which contains the Customernumber (becaus thats most  probably wrong...)
            _WebServices = Nothing
            '
            Try
                'test der linzdatei
                'Throws, when no valid licence can be read !!!
                Validate()
                'delete backup
                System.IO.File.Delete(LocalBackupLicenceFileName)
            Catch ex As Exception
                ' A damaged file maps to message 27 and missing licence information to message 30.
                ' Any other failure uses text 38 carrying the exception message, with ID 31.
                LicenceOK = False
                Dim HandledException As Boolean = False
                '
                If TypeOf (ex) Is LicenceFileDamagedException Then
                    HandledException = True
                    resultMessage = Converter.Messenger.Message(27).Text
                    resultMessageID = 27
                End If
                If TypeOf ex Is NoLicInfoAvailableException Then
                    HandledException = True
                    resultMessage = Converter.Messenger.Message(30).Text
                    resultMessageID = 30
                End If
                If Not (HandledException) Then
                    resultMessage = Converter.Messenger.Message(38).Text(ex.Message)
                    resultMessageID = 31
                End If
            End Try
            ' On failure the backup is copied back over the licence, then deleted, and the
            ' restored file is reread so that name and number match the old licence again.
            If Not (LicenceOK) Then
                'automatische wiederherstellung der Lizenzdatei aus Backup-Datei
                System.IO.File.Copy(LocalBackupLicenceFileName, LocalLicenceFileName, True)
                System.IO.File.Delete(LocalBackupLicenceFileName)
                'and: => read the restored file
                '                       _CustomerName , _CustomerNo as the result
                ReadLicfile()
            End If
            '
        End If
        ' The file name tried is always echoed back, whether or not installation succeeded.
        Result.LicenceIsValid = LicenceOK
        Result.MessageToShow = resultMessage
        Result.MessageID = resultMessageID
        Result.TriedLicenceFileName = NewLicenceFileName
        Return Result
    End Function 'GetNewLicence
    '
    '
    '
    '
    Friend Class NoLicInfoAvailableException
        Inherits ApplicationException
        Public Sub New()
        End Sub
    End Class
    '
    Friend Class WebAuthentificationException
        Inherits ApplicationException
        Friend Sub New(Message As String)
            ' Carries the message of the underlying web or version-conversion failure.
            MyBase.New(Message)
        End Sub
    End Class
    '
    Friend Class UnknownCustomerException
        Inherits ApplicationException
        Public Sub New()
        End Sub
    End Class
    '
    '
    Private Class LicenceFileDamagedException
        Inherits ApplicationException
        ''' <summary>
        ''' Declared private, so code outside Licenser can catch it only as ApplicationException.
        ''' GetLicence and GetNewLicence translate it into messages.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class
    '
    '
    Friend Class LicenceDateExceededException
        Inherits ApplicationException
        Private MyExperationDate As Date
        ''' <summary>
        ''' Holds the valid-to date reported by the web service, so callers can show when the
        ''' licence ran out.
        ''' </summary>
        Friend Sub New(ExpirationDate As Date)
            MyExperationDate = ExpirationDate
        End Sub
        ' 
        Friend ReadOnly Property ExpirationDate As Date
            Get
                Return MyExperationDate
            End Get
        End Property
    End Class
    '
    '
    Friend Class LicenceBridgingCodeIsInvalidException
        Inherits ApplicationException
        Public Sub New()
        End Sub
    End Class
    '
    '
    Friend Class LicenceBridgingCodeTimeExceededException
        Inherits ApplicationException
        Public Sub New()
        End Sub
    End Class
    '
    '
    Friend Class GetLicenceFailedException
        Inherits ApplicationException
        Public Sub New(Message As String)
            ' The message is the already-looked-up text from GetLicence, ready to be shown to the
            ' user.
            MyBase.New(Message)
        End Sub
    End Class
    '
    Friend Class ConverterInitLicenceReadAbortException
        Inherits ApplicationException
        Public Sub New()
        End Sub
    End Class
    '
End Class
