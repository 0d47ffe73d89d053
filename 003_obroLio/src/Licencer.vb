' Reads an encrypted customer licence and encrypted web-service credentials from files in the
' application directory, then checks the licence online. The constructor calls ReadLicfile, which
' sets the customer number and the damaged flag. Validate uses these, together with a WebServices
' client built on first use, to authenticate the customer and turns each failure into its own
' nested exception type. GetLicence wraps Validate: it logs missing or damaged licence cases to
' the parent's protocol and rethrows anything else. ReadParams should run before WebServices is
' first read, because the client is built only once, with whatever credentials are held at that
' moment.
Imports System.IO
Imports ixnoviaUniversal.Web
Imports ixnoviaUniversal.Versioning
Imports ixnoviaUniversal.Strings
Imports ixnoviaUniversal
Imports System.Net

Friend Class Licencer
    Implements IDisposable

#Region "constants"
    ''' <summary>
    ''' These file names are joined to the application directory with a backslash, not looked up on
    ''' a search path.
    ''' </summary>
    Private Const CONVERTERPARAMFILENAME As String = "DK11402_2_1Param.DAT"
    Private Const CONVERTERLICFILENAME As String = "DK11402_2.lic"
    Private Const CONVERTERBACKUPLICFILENAME As String = "DK11402_2Backup.lic"
#End Region

#Region "member variables"
    ''' <summary>
    ''' The owning converter supplies the settings row, serial number, program version, CSSLayer for
    ''' decryption and the protocol used for logging.
    ''' </summary>
    Private ReadOnly _Converter As Converter = Nothing
    Private _CustomerNo As Integer = 0
    Private _CustomerName As String = ""
    ''' <summary>
    ''' Set from the server time returned by each successful authentication call.
    ''' </summary>
    Private _CurrentServerDateTime As Date
    Private _WebServices As ixnoviaUniversal.Web.WebServices = Nothing
    Private _ixnoviaWebServiceUser As String = ""
    Private _ixnoviaWebServicePassword As String = ""
    Private _BypassLicencingDateTime As Date

    ' Flag to detect redundant calls
    Private _DisposedValue As Boolean = False
    Private _LicenceIsToIgnore As Boolean = False
    ''' <summary>
    ''' True only when reading, decrypting or parsing the licence file threw; Validate uses it to
    ''' choose which exception to raise.
    ''' </summary>
    Private _LicFileIsDamaged As Boolean = False
#End Region

#Region "ctor and dtor"
    ''' <summary>
    ''' Reads the licence file at once, so CustomerNo is already set when construction finishes.
    ''' </summary>
    Friend Sub New(ByVal Converter As Converter)
        MyBase.New()

        _Converter = Converter
        ReadLicfile()
    End Sub
#End Region

#Region "public properties"
    Friend ReadOnly Property Parent() As Converter
        Get
            Return _Converter
        End Get
    End Property

    Friend ReadOnly Property CustomerNo() As Integer
        Get
            Return _CustomerNo
        End Get
    End Property
#End Region

#Region "private properties"
    ''' <summary>
    ''' Built once and cached, so later changes to proxy settings or credentials are not picked up.
    ''' A proxy is used only when ProxyServer is not blank, and it gets credentials only if the user
    ''' name or the password is not blank.
    ''' </summary>
    Private ReadOnly Property WebServices() As ixnoviaUniversal.Web.WebServices
        Get
            If _WebServices Is Nothing Then
                Dim Proxy As WebProxy = Nothing
                Dim Credentials As NetworkCredential
                If Parent.SettingsRow.ProxyServer.Trim.Length > 0 Then
                    Proxy = New WebProxy(Parent.SettingsRow.ProxyServer.Trim, Parent.SettingsRow.ProxyPort)
                    If Parent.SettingsRow.ProxyUserName.Trim.Length > 0 Or Parent.SettingsRow.ProxyPassword.Trim.Length > 0 Then
                        Credentials = New NetworkCredential(Parent.SettingsRow.ProxyUserName, Parent.SettingsRow.ProxyPassword)
                        Proxy.Credentials = Credentials
                    End If
                End If
                _WebServices = New ixnoviaUniversal.Web.WebServices(CustomerNo, Parent.SerialNo, Parent.ProgramVersion.VersionString, IxnoviaWebServiceUser, IxnoviaWebServicePassword, Proxy, Parent.SettingsRow.ixnoviaWebServicesTimeout)
            End If
            Return _WebServices
        End Get
    End Property

    Private ReadOnly Property IxnoviaWebServiceUser() As String
        Get
            Return _ixnoviaWebServiceUser
        End Get
    End Property


    Private ReadOnly Property IxnoviaWebServicePassword() As String
        Get
            Return _ixnoviaWebServicePassword
        End Get
    End Property


#End Region

#Region "public methods"
    ''' <summary>
    ''' File layout: line one is a parameter line, line two the web-service user and line three the
    ''' password, each decrypted with Parent.CSSLayer. Any failure (missing file, bad decryption)
    ''' closes the reader and is rethrown as an ApplicationException that keeps the original
    ''' message.
    ''' </summary>
    Friend Sub ReadParams()
        ' Hole die WebServiceUndKennwort
        Dim fs As StreamReader = Nothing
        Dim ParamsLine As String = ""
        Try
            fs = New StreamReader(My.Application.Info.DirectoryPath & "\" & CONVERTERPARAMFILENAME)
            ParamsLine = fs.ReadLine
            _ixnoviaWebServiceUser = fs.ReadLine
            _ixnoviaWebServicePassword = fs.ReadLine

            fs.Close()
            fs.Dispose()

            ParamsLine = DecryptString(Parent.CSSLayer, ParamsLine)
            _ixnoviaWebServiceUser = DecryptString(Parent.CSSLayer, _ixnoviaWebServiceUser)
            _ixnoviaWebServicePassword = DecryptString(Parent.CSSLayer, _ixnoviaWebServicePassword)
        Catch ex As Exception
            If Not fs Is Nothing Then
                fs.Close()
                fs.Dispose()
            End If
            Throw New ApplicationException("Fehler beim Einlesen der Parameter-Datei: " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fields not filled by the server keep the default Date value and an empty version string.
    ''' </summary>
    Friend Function Validate() As ValidateResult
        Dim NextDate As Date
        Dim ReturnValue As New ValidateResult
        Dim LimitVersionString As String = ""

        ReturnValue.LimitDate = NextDate
        ReturnValue.ServerDateDateTime = NextDate
        ReturnValue.LimitVersion = ""

        ' A customer number of zero or less means ReadLicfile found no usable licence. The damaged
        ' flag separates a file that could not be parsed from one that is missing or blank.
        If CustomerNo <= 0 Then
            If _LicFileIsDamaged Then
                Throw New Licencer.LicenceFileDamagedException()
            Else
                Throw New Licencer.NoLicInfoAvailableException()
            End If
        End If
        If _CustomerNo > 0 Then
            Dim AuthentificateResult As ixnoviaUniversal.Web.WebServices.AuthentificateCustomerResult
            Try
                ' Any exception in this block, including one from parsing the version, is wrapped
                ' as WebAuthentificationException and keeps only the message.
                AuthentificateResult = WebServices.AuthentificateCustomer
                ' Holen den Serverzeit
                _CurrentServerDateTime = AuthentificateResult.ServerDateTime
                If AuthentificateResult.ValidToVersion.Trim.Length > 0 Then
                    ' Normalises the server's version text by converting it to a version and back;
                    ' a blank value leaves LimitVersion empty.
                    LimitVersionString = ConvertVersionToString(ConvertStringToVersion(AuthentificateResult.ValidToVersion))
                End If
            Catch ex As Exception
                Throw New Licencer.WebAuthentificationException(ex.Message)
            End Try
            ' These checks sit outside the Try, so their exceptions reach the caller unwrapped. An
            ' unknown customer is reported before an expired date.
            If AuthentificateResult.UnKnown Then
                Throw New UnknownCustomerException
            End If
            If AuthentificateResult.ValidToDateExceeded Then
                Throw New LicenceDateExceededException(AuthentificateResult.ValidToDate)
            End If
            ReturnValue.LimitDate = AuthentificateResult.ValidToDate
            ReturnValue.LimitVersion = LimitVersionString
            ReturnValue.ServerDateDateTime = AuthentificateResult.ServerDateTime
        Else
            Throw New Licencer.NoLicInfoAvailableException()
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Resets all licence state first, so a repeated call never keeps values from an earlier read.
    ''' </summary>
    Friend Sub ReadLicfile()
        Dim fs As StreamReader = Nothing
        Dim tempString As String
        Dim LicString As String
        Dim buff() As String

        _CustomerName = ""
        _CustomerNo = 0
        _LicFileIsDamaged = False
        Try
            tempString = My.Application.Info.DirectoryPath & "\" & CONVERTERLICFILENAME
            LicString = ""
            ' A missing file, or an empty one (where ReadLine returns Nothing), leaves CustomerNo
            ' at 0 without marking the file damaged.
            If File.Exists(tempString) Then
                fs = New StreamReader(tempString)
                LicString = fs.ReadLine()
                fs.Close()
                fs.Dispose()
            End If
            If Not LicString Is Nothing Then
                If LicString.Trim.Length > 0 Then
                    LicString = DecryptString(Parent.CSSLayer, LicString)
                    ' The decrypted line must split on ';' into exactly two parts. Example:
                    ' "Name";1234 gives the name Name and customer number 1234. Any other part
                    ' count leaves CustomerNo at 0 and the damaged flag False; a non-numeric
                    ' number throws and marks the file damaged.
                    buff = LicString.Split(Convert.ToChar(";"))
                    If buff.Length = 2 Then
                        _CustomerName = buff(0).Replace("""", "")
                        _CustomerNo = Convert.ToInt32(buff(1))
                    End If
                End If
            End If

        Catch ex As Exception
            _LicFileIsDamaged = True
            If Not fs Is Nothing Then
                fs.Close()
                fs.Dispose()
            End If
            _CustomerName = ""
            _CustomerNo = 0
        End Try
    End Sub

    ''' <summary>
    ''' TriedLicenceFileName must not be Nothing, because its Length is read. A missing licence logs
    ''' message 26 when the name is empty and 27 otherwise; a damaged file logs 28. In these cases
    ''' LicenceIsValid stays False and no exception escapes.
    ''' </summary>
    Friend Function GetLicence(ByVal TriedLicenceFileName As String) As GetLicenceResult
        Dim ReturnValue As New GetLicenceResult With {.LicenceIsValid = False, .TriedLicenceFileName = TriedLicenceFileName}

        Try
            Validate()
            ReturnValue.LicenceIsValid = True
            If TriedLicenceFileName.Length > 0 Then ReturnValue.TriedLicenceFileName = TriedLicenceFileName
        Catch ex As Exception
            Dim HandleException As Boolean = False
            Dim ExceptionAppendix As Integer = 0

            If TypeOf ex Is NoLicInfoAvailableException Then
                HandleException = True
                If TriedLicenceFileName.Length = 0 Then
                    ExceptionAppendix = 26
                Else
                    ExceptionAppendix = 27
                End If
            End If
            If TypeOf ex Is LicenceFileDamagedException Then
                HandleException = True
                ExceptionAppendix = 28
            End If
            If HandleException AndAlso ExceptionAppendix <> 0 Then
                Parent.Protocol.AddLogEntry(ProtocolStatus.StatusError, Converter.Messenger.Message(ExceptionAppendix).Text(ReturnValue.TriedLicenceFileName))
            End If
            ' Every other exception, such as an unknown customer, an expired licence or an
            ' authentication failure, goes back to the caller.
            If Not HandleException Then
                Throw ex
            End If
        End Try
        Return ReturnValue
    End Function

#End Region

#Region "helper classes"

    Friend Structure ValidateResult
        Public LimitDate As Date
        Public LimitVersion As String
        Public ServerDateDateTime As Date
    End Structure

    Friend Structure GetLicenceResult
        Public LicenceIsValid As Boolean
        Public TriedLicenceFileName As String
        Public MessageToShow As String
        Public MessageID As Integer
    End Structure


    Friend Class NoLicInfoAvailableException
        Inherits ApplicationException
    End Class

    Friend Class WebAuthentificationException
        Inherits ApplicationException

        Friend Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    Friend Class UnknownCustomerException
        Inherits ApplicationException
    End Class

    ''' <summary>
    ''' Private, so outside code can catch it only as ApplicationException; within this class only
    ''' Validate throws it and only GetLicence handles it.
    ''' </summary>
    Private Class LicenceFileDamagedException
        Inherits ApplicationException
    End Class

    ''' <summary>
    ''' Carries the expiry date reported by the server; the exception message itself stays the
    ''' default.
    ''' </summary>
    Friend Class LicenceDateExceededException
        Inherits ApplicationException
        Private MyExperationDate As Date

        Friend Sub New(ByVal ExpirationDate As Date)
            MyExperationDate = ExpirationDate
        End Sub
        Friend ReadOnly Property ExpirationDate() As Date
            Get
                Return MyExperationDate
            End Get
        End Property
    End Class

    Friend Class GetLicenceFailedException
        Inherits ApplicationException

        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Only records that disposal happened; no field is released here.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me._DisposedValue Then
        End If
        Me._DisposedValue = True
    End Sub

    ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie oben in Dispose(disposing As Boolean) Bereinigungscode ein.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
