''' <summary>
''' Holds one configured validator per settings field and checks the values of the converter's
''' tabSettings table, either all columns at once or one bound text box at a time. The constructor
''' builds and configures every validator, so it must run before either public Validate overload is
''' used. The private Validate(FieldName, Value) overload maps a column name to its validator or to
''' a direct check. It returns a ValidateResult whose MessageID is -1 on success. The parameterless
''' overload runs every column of the first settings row through that mapping. The control overload
''' reads the field name from the text box's Text binding, validates its text and then updates an
''' ErrorProvider or shows the message.
''' </summary>
Friend Class Settings

    Private _Converter As Converter = Nothing   'Converter zu dem diese Settings gehören
    ''' <summary>
    ''' Set by the control overload of Validate to the text box being checked and reset to Nothing
    ''' at the start of each such call; the ErrorProvider update at the end of that call reads it.
    ''' </summary>
    Private _WindowsControl As System.Windows.Forms.Control = Nothing

    ''' <summary>
    ''' Each validator below is created with a key name and a message number in the constructor; the
    ''' private Validate picks one by field name and returns its GeneralMessage when the check
    ''' fails.
    ''' </summary>
    Private _DatevConsultNoValidator As ixnoviaUniversal.Validators.IntegerValidator = Nothing
    Private _MandateNoValidator As ixnoviaUniversal.Validators.IntegerValidator = Nothing

    Private _SQLServerNameValidator As ixnoviaUniversal.Validators.StringValidator = Nothing
    Private _SQLServerLoginValidator As ixnoviaUniversal.Validators.StringValidator = Nothing
    Private _SQLServerPasswordValidator As ixnoviaUniversal.Validators.StringValidator = Nothing
    Private _SQLServerDatabaseNameValidator As ixnoviaUniversal.Validators.StringValidator = Nothing

    Private _PathValidator As ixnoviaUniversal.Validators.PathValidator = Nothing
    Private _FolderValidator As ixnoviaUniversal.Validators.PathValidator = Nothing

    Private _IxnoviaWebServicesTimeOutValidator As ixnoviaUniversal.Validators.IntegerValidator = Nothing

    Private _IxnoviaProxyPortValidator As ixnoviaUniversal.Validators.IntegerValidator = Nothing


    Friend Sub New(ByVal Parent As Converter)
        MyBase.New()

        'interne Membervariablen initialisieren
        _Converter = Parent

        'Namen setzen und KeyFieldNames setzen


        '*** DatevConsultNo ***
        _DatevConsultNoValidator = New ixnoviaUniversal.Validators.IntegerValidator("DatevBeraterNr")
        ' Configured as a required integer with bounds 1 and 999999; empty and zero values are
        ' both disallowed.
        With _DatevConsultNoValidator
            .BasicType = GetType(Integer)
            .GeneralMessage = 6
            .EmptyAllowed = False
            .ZeroAllowed = False
            .LowerBound = 1
            .UpperBound = 999999
        End With

        '*** MandantenNr ***
        _MandateNoValidator = New ixnoviaUniversal.Validators.IntegerValidator("MandantenNr")
        With _MandateNoValidator
            .BasicType = GetType(Integer)
            .GeneralMessage = 7
            .EmptyAllowed = False
            .ZeroAllowed = False
            .LowerBound = 1
            .UpperBound = 999990000
        End With

        '*** SQLServerName ***
        _SQLServerNameValidator = New ixnoviaUniversal.Validators.StringValidator("SQLServerName")
        ' Only MinLength is set for the server name; login, password and database name below get a
        ' message number but no further restrictions in this code.
        With _SQLServerNameValidator
            .GeneralMessage = 8
            .MinLength = 1
        End With

        '*** SQLServerLogin ***
        _SQLServerLoginValidator = New ixnoviaUniversal.Validators.StringValidator("SQLServerLogin")
        With _SQLServerLoginValidator
            .GeneralMessage = 9
        End With

        '*** SQLServerPassword ***
        _SQLServerPasswordValidator = New ixnoviaUniversal.Validators.StringValidator("SQLServerPassword")
        With _SQLServerPasswordValidator
            .GeneralMessage = 11
        End With

        '*** SQLServerDatabaseName ***
        _SQLServerDatabaseNameValidator = New ixnoviaUniversal.Validators.StringValidator("SQLServerDatabaseName")
        With _SQLServerDatabaseNameValidator
            .GeneralMessage = 10
        End With

        '*** PathValidator ***
        _PathValidator = New ixnoviaUniversal.Validators.PathValidator("ExportPfad")
        With _PathValidator
            .GeneralMessage = 15
            .EmptyAllowed = False
        End With

        '*** FolderValidator
        _FolderValidator = New ixnoviaUniversal.Validators.PathValidator("DatevProgFolder")
        With _FolderValidator
            .GeneralMessage = 16
            .EmptyAllowed = False
        End With

        '*** IxnoviaWebServicesTimeOut ***
        _IxnoviaWebServicesTimeOutValidator = New ixnoviaUniversal.Validators.IntegerValidator("IxnoviaWebServicesTimeOut")
        With _IxnoviaWebServicesTimeOutValidator
            .BasicType = GetType(Integer)
            .GeneralMessage = 41 'MSG_41_INVALID_WEBSERVICES_TIMEOUT
            .EmptyAllowed = False
            .ZeroAllowed = False
            .LowerBound = 0
            .UpperBound = 9900000
        End With

        '*** ProxyPort ***
        _IxnoviaProxyPortValidator = New ixnoviaUniversal.Validators.IntegerValidator("ProxyPort")
        ' Unlike the other integer validators, zero is allowed for the port, with bounds 0 to
        ' 9999.
        With _IxnoviaProxyPortValidator
            .BasicType = GetType(Integer)
            .GeneralMessage = 22
            .LowerBound = 0
            .UpperBound = 9999
            .EmptyAllowed = False
            .ZeroAllowed = True
        End With


    End Sub


    Friend ReadOnly Property Parent() As Converter
        Get
            Return _Converter
        End Get
    End Property

    ''' <summary>
    ''' Settings live in a single row: this always reads row 0 of tabSettings, so the table must
    ''' hold at least one row before this property or the parameterless Validate is used.
    ''' </summary>
    Friend ReadOnly Property SettingsRow() As DataBase.tabSettingsRow
        Get
            Return DirectCast(_Converter.DataSet.tabSettings.Rows(0), DataBase.tabSettingsRow)
        End Get
    End Property


    ''' <summary>
    ''' Checks every column of tabSettings against the settings row and stops at the first failure.
    ''' On success MessageID stays -1. On failure it becomes 122 and InvalidFieldName stays empty,
    ''' so the caller does not learn which field failed. A column whose name the private overload
    ''' does not know raises that overload's ArgumentException here.
    ''' </summary>
    Friend Function Validate() As Converter.ValidateResult
        Validate = Nothing
        Validate.MessageID = -1
        Validate.MsgParams = {}
        Validate.InvalidFieldName = ""
        Validate.LogicObject = Me

        ' Each column value is passed in its string form, so typed values such as integers are
        ' parsed again by the validators.
        For Each col As System.Data.DataColumn In _Converter.DataSet.tabSettings.Columns
            If Validate(col.ColumnName,
                        _Converter.Settings.SettingsRow(col.ColumnName).ToString).MessageID <> -1 Then
                Validate.MessageID = 122    'MSG_122_VALIDATE_ALL_NOT_VALID
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Validates a WinForms control against the field its Text property is bound to. Only TextBox
    ''' is supported: Nothing, any other control type, or a text box without a Text binding raises
    ''' an exception before any validation. ErrorProvider may be Nothing, in which case only the
    ''' optional message box is shown.
    ''' </summary>
    Friend Function Validate(ByVal Control As Object,
                             ByVal ErrorProvider As System.Windows.Forms.ErrorProvider,
                             ByVal ShowMsg As Boolean) As Converter.ValidateResult
        Validate = Nothing
        Validate.MessageID = -1
        Validate.MsgParams = {}
        Validate.InvalidFieldName = ""
        Validate.LogicObject = Me

        Dim ControlValue As String = ""
        Dim FieldName As String = ""
        Dim ControlSupported As Boolean = False

        _WindowsControl = Nothing

        'Feldname und Wert ermitteln
        If Control Is Nothing Then
            Throw New System.ArgumentException("Es wurde kein Control angegeben!")
        End If

        'Wert ermitteln
        If TypeOf Control Is System.Windows.Forms.TextBox Then
            Dim txt As System.Windows.Forms.TextBox = DirectCast(Control, System.Windows.Forms.TextBox)
            _WindowsControl = DirectCast(Control, System.Windows.Forms.Control)
            ControlSupported = True
            ControlValue = txt.Text
        End If

        If ControlSupported = False Then
            Throw New System.ArgumentException("Control wird nicht unterstützt!")
        End If


        'Fieldname ermitteln
        If TypeOf Control Is System.Windows.Forms.TextBox Then
            Dim txt As System.Windows.Forms.TextBox = DirectCast(Control, System.Windows.Forms.TextBox)
            ' The first binding on the Text property decides the field; its BindingField is the
            ' column name, which must match a case in the private Validate.
            For Each currBinding As System.Windows.Forms.Binding In txt.DataBindings
                If currBinding.PropertyName = "Text" Then
                    FieldName = currBinding.BindingMemberInfo.BindingField
                    Exit For
                End If
            Next
        End If

        'Bindung gefunden?
        If FieldName = "" Then
            Throw New System.ApplicationException("Feldname konnte nicht ermittelt werden!")
        End If

        'Validierung 
        Validate = Validate(FieldName, ControlValue)


        'ErrorProvider ggf. setzen bzw. löschen
        If _WindowsControl IsNot Nothing Then
            ' The error text is cleared first, so a value that has become valid loses its earlier
            ' marker.
            If ErrorProvider IsNot Nothing Then
                ErrorProvider.SetError(_WindowsControl, "")
                ErrorProvider.SetIconAlignment(_WindowsControl, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
            End If

            ' Any MessageID of zero or more counts as a failure; the text comes from the Messenger
            ' with the result's parameters, which the private overload always leaves as an empty
            ' array.
            If Validate.MessageID >= 0 Then
                If ErrorProvider IsNot Nothing Then
                    ErrorProvider.SetError(_WindowsControl, Converter.Messenger.Message(Validate.MessageID).Text(Validate.MsgParams))
                End If
                If ShowMsg = True Then
                    Converter.Messenger.Message(Validate.MessageID).Show(Validate.MsgParams)
                End If
            End If

        End If


    End Function

    ''' <summary>
    ''' Maps one field name to its check and returns the message number, or -1 when valid.
    ''' DatevProgFolder and ArchiveFolder must name an existing directory, failing with 40.
    ''' DMSAppShortCut may be at most 10 characters, so an 11-character value yields 45. Any name
    ''' without a case throws ArgumentException.
    ''' </summary>
    Private Function Validate(ByVal FieldName As String,
                              ByVal Value As String) As Converter.ValidateResult

        Dim ErrorMessageID As Integer = -1
        Dim MsgParams() As String = {}

        Select Case FieldName

            ' Listed with an empty body so these known fields pass unchecked instead of reaching
            ' Case Else.
            Case "FiscalYear",
                 "ProxyUserName",
                 "ProxyPassword"

            Case "ProxyPort"
                If _IxnoviaProxyPortValidator.Validate(Value) = False Then ErrorMessageID = CInt(_IxnoviaProxyPortValidator.GeneralMessage)


            Case "IxnoviaWebServicesTimeOut"
                If _IxnoviaWebServicesTimeOutValidator.Validate(Value) = False Then ErrorMessageID = CInt(_IxnoviaWebServicesTimeOutValidator.GeneralMessage)

            Case "DatevBeraterNr"       'DatevBeraterNr,
                If _DatevConsultNoValidator.Validate(Value) = False Then ErrorMessageID = CInt(_DatevConsultNoValidator.GeneralMessage)

            Case "MandantenNr"          'MandantenNr,
                If _MandateNoValidator.Validate(Value) = False Then ErrorMessageID = CInt(_MandateNoValidator.GeneralMessage)


            Case "SQLServerName"
                If _SQLServerNameValidator.Validate(Value) = False Then ErrorMessageID = CInt(_SQLServerNameValidator.GeneralMessage)


            Case "SQLServerLogin"
                If _SQLServerLoginValidator.Validate(Value) = False Then ErrorMessageID = CInt(_SQLServerLoginValidator.GeneralMessage)

            Case "SQLServerPassword"
                If _SQLServerPasswordValidator.Validate(Value) = False Then ErrorMessageID = CInt(_SQLServerPasswordValidator.GeneralMessage)


            Case "SQLServerDatabaseName"
                If _SQLServerDatabaseNameValidator.Validate(Value) = False Then ErrorMessageID = CInt(_SQLServerDatabaseNameValidator.GeneralMessage)

            Case "ExportPath"
                If _PathValidator.Validate(Value) = False Then ErrorMessageID = CInt(_PathValidator.GeneralMessage)

            Case "DatevProgFolder"
                If IO.Directory.Exists(Value) = False Then ErrorMessageID = 40

            Case "ArchiveFolder"
                If IO.Directory.Exists(Value) = False Then ErrorMessageID = 40


            Case "DMSAppShortCut"
                If (Value.Length <= 10) = False Then ErrorMessageID = 45

            Case Else
                Throw New System.ArgumentException("Feld " & FieldName & " ist nicht bekannt!")

        End Select

        'Ergebnis zurückliefern
        Validate = New Converter.ValidateResult With {.MessageID = ErrorMessageID,
                                                      .MsgParams = MsgParams,
                                                      .InvalidFieldName = FieldName,
                                                      .LogicObject = Me
                                                      }

    End Function


End Class
