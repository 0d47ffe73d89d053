''' <summary>
''' Copies product, serial, version, licence and database details from an IrenbeZo object, checks
''' that the required ones are present, then shows frmSplash as a modal dialog. Both constructors
''' hand off to Init, which does all the work. frmSplash receives this instance and can read the
''' values back through the read-only properties, so every field is set before the form is created.
''' Because ShowDialog blocks, the constructor returns only after the splash has closed.
''' ixnoviaVersionInfo supplies the version text through VersionString.
''' </summary>
Public Class renbeZo
    Private _SplashScreen As frmSplash = Nothing
    Private _IdekodiSplashObject As IrenbeZo = Nothing
    ''' <summary>
    ''' Stays 0 when the one-argument constructor is used, and is positive otherwise.
    ''' </summary>
    Private _AutoCloseSeconds As Integer = 0

    Private _ProductName As String = ""
    Private _SerialNo As String = ""
    Private _ProgramVersion As String = ""
    Private _DataBaseVersion As String = ""
    Private _Licenceinfo As String = ""
    Private _Manufacturer As String = ""


    Public Sub New(ByVal IdekodiSplashObject As IrenbeZo)
        Init(IdekodiSplashObject)
    End Sub

    Public Sub New(ByVal IdekodiSplashObject As IrenbeZo, ByVal AutoCloseSeconds As Integer)
        ' Rejects zero and negative values, so 0 can only mean that no auto-close time was given.
        If AutoCloseSeconds <= 0 Then
            Throw New ApplicationException("Es wurde ein ungültiger Wert für die AutoCloseSeconds eingegeben.")
        End If
        Init(IdekodiSplashObject, AutoCloseSeconds)
    End Sub

    Private Sub Init(ByVal IdekodiSplashObject As IrenbeZo, Optional ByVal AutoCloseSeconds As Integer = 0)
        _IdekodiSplashObject = IdekodiSplashObject
        _AutoCloseSeconds = AutoCloseSeconds

        'Info übernehmen
        If _IdekodiSplashObject IsNot Nothing Then
            _ProductName = _IdekodiSplashObject.ProductName
            _SerialNo = _IdekodiSplashObject.SerialNo
            _ProgramVersion = _IdekodiSplashObject.ProgramVersion.VersionString
            _Licenceinfo = _IdekodiSplashObject.LicenceInfo
            ' A non-blank release note is appended to the version text, so "24.3.7" with "Beta"
            ' becomes "24.3.7 - Beta".
            If _IdekodiSplashObject.ReleaseInfo.Trim.Length > 0 Then
                _ProgramVersion = _ProgramVersion & " - " & _IdekodiSplashObject.ReleaseInfo
            End If
        Else
            ' Nothing is rejected before any form is created.
            Throw New ArgumentException("Das übergebene Objekt ist Nothing.")
        End If

        ' The database version is optional: Nothing leaves the text empty instead of throwing.
        If _IdekodiSplashObject.DataBaseVersion IsNot Nothing Then
            _DataBaseVersion = _IdekodiSplashObject.DataBaseVersion.VersionString
        Else
            _DataBaseVersion = ""
        End If

        ' Whitespace-only values count as missing. These checks run before the splash is shown, so
        ' invalid input never opens the form.
        If _ProductName.Trim.Length = 0 Then
            Throw New ApplicationException("Es wurde kein Produktname angegeben.")
        End If

        If _SerialNo.Trim.Length = 0 Then
            Throw New ApplicationException("Es wurde keine Seriennummer angegeben.")
        End If

        If _ProgramVersion.Trim.Length = 0 Then
            Throw New ArgumentException("Es wurde keine Programmversion angegeben.")
        End If

        ' Built with vbNewLine, with blank lines separating the address, phone and web blocks.
        _Manufacturer = "Beispielfirma Software GmbH" & vbNewLine & _
                        "Musterweg 1" & vbNewLine & _
                        "12345 Musterstadt" & vbNewLine & vbNewLine & _
                        "Telefon:" & " 0000 / 000 000 - 00" & vbNewLine & _
                        "Telefax:" & " 0000 / 000 000 - 01" & vbNewLine & vbNewLine & _
                        "Email:" & " info@beispielfirma.example" & vbNewLine & _
                        "www.beispielfirma.example"

        'Splashscreen anzeigen
        _SplashScreen = New frmSplash(Me)
        ' Blocks until the form is closed. The form reads the values set above through this
        ' instance.
        _SplashScreen.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is closed and
        ' disposed explicitly here.
        _SplashScreen.Close()
        _SplashScreen.Dispose()
    End Sub

    Public ReadOnly Property ProductName() As String
        Get
            Return _ProductName
        End Get
    End Property

    Public ReadOnly Property SerialNo() As String
        Get
            Return _SerialNo
        End Get
    End Property

    Public ReadOnly Property ProgramVersion() As String
        Get
            Return _ProgramVersion
        End Get
    End Property

    Public ReadOnly Property DataBaseVersion() As String
        Get
            Return _DataBaseVersion
        End Get
    End Property

    Public ReadOnly Property LicenceInfo() As String
        Get
            Return _Licenceinfo
        End Get
    End Property

    Public ReadOnly Property Manufacturer() As String
        Get
            Return _Manufacturer
        End Get
    End Property

    Public ReadOnly Property AutoCloseSeconds() As Integer
        Get
            Return _AutoCloseSeconds
        End Get
    End Property
End Class


''' <summary>
''' Holds a two-digit year, a month and a running version number, and turns them into display text.
''' </summary>
Public Class ixnoviaVersionInfo
    Private _Year As Integer = 0
    Private _Month As Integer = 0
    Private _CurrentVersion As Integer = 0

    ''' <summary>
    ''' Values are stored first and then validated: year 0 to 99, month 1 to 12, version 1 to 999.
    ''' </summary>
    Public Sub New(ByVal Year As Integer, ByVal Month As Integer, ByVal CurrentVersion As Integer)
        _Year = Year
        _Month = Month
        _CurrentVersion = CurrentVersion

        If _Year < 0 Or _Year > 99 Then
            Throw New ApplicationException("Es wurde ein ungültiges Jahr eingegeben.")
        End If
        If _Month <= 0 Or _Month > 12 Then
            Throw New ApplicationException("Es wurde ein ungültiger Monat eingegeben.")
        End If
        If _CurrentVersion <= 0 Or _CurrentVersion > 999 Then
            Throw New ApplicationException("Es wurde eine ungültige Version eingegeben.")
        End If
    End Sub

    ''' <summary>
    ''' Numbers are joined without padding: year 5, month 3 and version 7 give "5.3.7", while 24, 11
    ''' and 120 give "24.11.120".
    ''' </summary>
    Public Function VersionString() As String
        'Komplette Versionsinfos zusammenbauen
        Dim txtVersion As String = _
            _Year.ToString & "." & _
            _Month.ToString & "." & _
            _CurrentVersion.ToString
        Return txtVersion
    End Function
End Class
