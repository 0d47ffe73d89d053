' Starts a Converter, checks its licence and lets the user edit, test and save the converter's
' settings. On load it builds the Converter, initialises it with a folder chosen by the user,
' shows a splash, runs the licence check and then binds most text boxes to the one settings row;
' any exception on that path ends in a message box and closes the form. Edits go through Windows
' Forms data binding into the row, and each checked box's Validating event runs the settings' own
' validation, which marks errors on the shared ErrorProvider. Ok and Quit accept the data set
' changes and save, Cancel rejects them, and FormClosing disposes the Converter. _Settings and
' _ErrorProvider are only assigned once initialisation gets past the licence check, so the
' handlers that use them depend on Load having finished.
Imports System.IO
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Dekodi.GUI.Resources.Images32
Imports ixnoviaUniversal.Strings
Public Class Main
    ''' <summary>
    ''' Created first in Load and used by nearly every handler; FormClosing disposes it.
    ''' </summary>
    Private _Converter As Converter = Nothing
    Private _Settings As Settings = Nothing
    Private _ErrorProvider As ErrorProvider = Nothing
    ''' <summary>
    ''' Lets the first Shown or VisibleChanged event pass without running the error sweep.
    ''' </summary>
    Private _HasShown As Boolean = False
    Private _IsInitialized As Boolean = False
    ''' <summary>
    ''' Cleared by Cancel so that IsControlValid passes every control from then on and no Validating
    ''' handler can set e.Cancel while the form closes.
    ''' </summary>
    Private _DoValidates As Boolean = True
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ToolStripButtonQuit.Image = Dekodi.GUI.Resources.Images32.Close
        ToolStripButtonInfo.Image = Info
        ToolStripButtonLicence.Image = LicenseFile
        ToolStripButtonManual.Image = Help
        ToolStripButtonRemoteHelp.Image = RemoteMaintenance
        Me.TopLevel = True
        ' Needed so that frmMain_KeyPress sees the "@" key even when a child text box has the
        ' focus.
        Me.KeyPreview = True
        Me.CenterToScreen()
    End Sub
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Passed to ShowSplash; a value above zero picks the timed splash, whereas the Info button
        ' passes 0 to get the other constructor.
        Const AUTO_CLOSE_SECONDS As Integer = 1

        _Converter = New Converter
        Me.Text = _Converter.ProductName
        Try
            Converter.Messenger.Message(42).Show()
            Dim FBD As New FolderBrowserDialog() With {.SelectedPath = "", .ShowNewFolderButton = True}
            FBD.ShowDialog()
            _Converter.Init(FBD.SelectedPath)
            ShowSplash(AUTO_CLOSE_SECONDS)
            If (_Converter.DataBaseCreated) Then
                Converter.Messenger.Message(5).Show()
            End If
            Me.Refresh()
            ' Can throw this form's ConverterInitUserAbortedException or
            ' ConverterInitFailedException, which land in the Catch below with their own messages.
            CheckLicence()
            _IsInitialized = True
            _Settings = _Converter.Settings
            _ErrorProvider = New ErrorProvider
            ' Never blink; Mono's ErrorProvider throws on a BlinkRate of 0, the .NET way to say so.
            _ErrorProvider.BlinkStyle = ErrorBlinkStyle.NeverBlink
            ' Accepting the row before binding makes the loaded values the baseline that Cancel's
            ' RejectChanges goes back to.
            _Converter.Settings.SettingsRow.AcceptChanges()
            SetDataBindings()
        Catch ex As Exception
            Dim OtherException As Boolean = False
            ' Either the Converter's nested type or this form's nested type of the same name
            ' counts; CheckLicence throws the form's own.
            If TypeOf ex Is Converter.ConverterInitFailedException OrElse TypeOf ex Is ConverterInitFailedException Then
                OtherException = True
                MsgBox("Fehler beim initialisieren des Konverters." & vbCrLf _
                    & "Der Konverter kann nicht gestartet werden!" & vbCrLf _
                    & vbCrLf & "Details" & vbCrLf _
                    & ex.Message, MsgBoxStyle.Critical, "Schwerer Fehler")
            End If
            If TypeOf ex Is Converter.ConverterInitUserAbortedException OrElse TypeOf ex Is ConverterInitUserAbortedException Then
                OtherException = True
                MsgBox("Abbruch durch Benutzer!", MsgBoxStyle.Exclamation, "Meldung")
            End If
            ' OtherException is True once a known type has been reported, so only unexpected
            ' exceptions get the long message with the stack trace.
            If Not OtherException Then
                MsgBox("Fehler beim initialisieren der Anwendung." & vbCrLf _
                    & "Der Konverter kann nicht gestartet werden!" & vbCrLf _
                    & vbCrLf & "Details" & vbCrLf _
                    & ex.Message & vbCrLf _
                    & ex.StackTrace, MsgBoxStyle.Critical, "Schwerer Fehler")
            End If
            ' Any failure during start-up closes the form, which also runs Main_FormClosing.
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Set databindings on all controls
    ''' </summary>
    Private Sub SetDataBindings()
        ' Each box is cleared before adding, because adding a second binding to the same Text
        ' property would fail if this method ran again.
        With TextBoxDatevBeraterNr.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "DatevBeraterNr"))
        End With
        With TextBoxMandantenNr.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "MandantenNr"))
        End With
        With TextBoxSQLServerName.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "SQLServerName"))
        End With
        With TextBoxSQLServerLogin.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "SQLServerLogin"))
        End With
        ' Pw will be decrypted (trim more or less spaces from db-value)
        TextBoxSQLServerPassword.PasswordChar = "*"
        ' The SQL password box is not bound; it is filled once from the decrypted stored value and
        ' written back only by ButtonOk_Click. If the stored value decrypts to "leer", the box
        ' shows nothing.
        If (DecryptString(_Converter.CSSLayer, _Settings.SettingsRow.SQLServerPassword.Trim()) = "leer") Then
            TextBoxSQLServerPassword.Text = ""
        Else
            TextBoxSQLServerPassword.Text = DecryptString(_Converter.CSSLayer, _Settings.SettingsRow.SQLServerPassword.Trim())
        End If
        With TextBoxSQLServerDatabase.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "SQLServerDatabaseName"))
        End With
        With TextBoxProxyServer.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "ProxyServer"))
        End With
        With TextBoxProxyPort.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "ProxyPort"))
        End With
        With TextBoxProxyUserName.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "ProxyUserName"))
        End With
        ' Unlike the SQL password, the proxy password is bound straight to its column, so it is
        ' stored as typed.
        TextBoxProxyPassword.PasswordChar = "*"
        With TextBoxProxyPassword.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "ProxyPassword"))
        End With
        With TextBoxExportPath.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "ExportPath"))
        End With
        With TextBoxDatevProgFolder.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "DatevProgFolder"))
        End With
        ' The box and the column it binds to carry different names, so searches for one will not
        ' find the other.
        With TextBoxDekodiWebServicesTimeOut.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "IxnoviaWebServicesTimeOut"))
        End With
        With TextBoxArchiveFolder.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "ArchiveFolder"))
        End With
        With TextBoxDMSAppShortCut.DataBindings
            .Clear()
            .Add(New System.Windows.Forms.Binding("Text", _Settings.SettingsRow, "DMSAppShortCut"))
        End With
    End Sub
    ''' <summary>
    ''' Handles both Shown and VisibleChanged. After the first event, each time the form becomes
    ''' visible again all its direct child controls are re-checked without message boxes;
    ''' IsControlValid does not descend into containers.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown, Me.VisibleChanged
        Dim ExecuteValidateCheck As Boolean = False
        ' Us to ignore validate check, when main is deactivated
        If Not _HasShown Then
            _HasShown = True
        Else
            If Me.Visible Then ExecuteValidateCheck = True
        End If
        If ExecuteValidateCheck Then SetErrors(Nothing)
    End Sub
    ''' <summary>
    ''' Only the boxes listed here are checked on leaving; the proxy, password, timeout and other
    ''' boxes are not. Setting e.Cancel keeps the focus in the invalid box.
    ''' </summary>
    Private Sub TextBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TextBoxMandantenNr.Validating, TextBoxDatevBeraterNr.Validating, TextBoxSQLServerDatabase.Validating, TextBoxSQLServerLogin.Validating, TextBoxSQLServerName.Validating, TextBoxExportPath.Validating, TextBoxDatevProgFolder.Validating, TextBoxDMSAppShortCut.Validating, TextBoxArchiveFolder.Validating
        e.Cancel = False
        Dim DoIt As Boolean = True
        ' Verhindern, daß Ereignis von Designer initiiert wird
        If sender Is Nothing Then DoIt = False
        If DoIt Then
            Dim ValidatedTextBox As TextBox = CType(sender, TextBox)
            If Not IsControlValid(ValidatedTextBox, True) Then e.Cancel = True
        End If
    End Sub
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        _Converter.Dispose()
    End Sub
    ''' <summary>
    ''' Copies the password box into the row in encrypted form before accepting and saving, because
    ''' that box has no binding to carry its edit.
    ''' </summary>
    Private Sub ButtonOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOk.Click
        _Settings.SettingsRow.SQLServerPassword = EncryptString(_Converter.CSSLayer, TextBoxSQLServerPassword.Text.Trim())
        _Converter.DataSet.AcceptChanges()
        _Converter.Save(False)
        Me.Close()
    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCancel.Click
        ' Set before RejectChanges and Close so that validation cannot block the form from
        ' closing.
        _DoValidates = False
        _Converter.DataSet.RejectChanges()
        Me.Close()
    End Sub
    Private Sub ToolStripButtonInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonInfo.Click
        Const AUTO_CLOSE_SECONDS As Integer = 0
        ShowSplash(AUTO_CLOSE_SECONDS)
    End Sub
    ''' <summary>
    ''' Typing "@" asks for a password. A wrong one shows message 12 and the dialog again; the loop
    ''' ends when the dialog is not confirmed or after the internal functions form closes. Either of
    ''' the Converter's two passwords is accepted.
    ''' </summary>
    Private Sub frmMain_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Interne Funktionen ausführen
        If e.KeyChar = "@" Then
            Dim dlg As New ixnoviaUniversal.dlgGetPassword
            dlg.Prompt = "Passwort interner Bereich:"
            Dim Again As Boolean = True
            While Again
                Again = False
                dlg.ShowDialog()
                If dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                    If dlg.Password <> _Converter.ImperatorPassword AndAlso dlg.Password <> _Converter.ELOPassword Then
                        Converter.Messenger.Message(12).Show()
                        Again = True
                    Else
                        Dim frm As New InternalFunctions(_Converter)
                        frm.ShowDialog()
                        frm.Close()
                        frm.Dispose()
                    End If
                End If
            End While
            dlg.Close()
            dlg.Dispose()
            ' Marks the key as handled so the "@" is not typed into the focused box.
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Reads the settings row, not the text boxes. The focused bound box writes to the row when it
    ''' validates on this click. The password box is not bound, so the stored password is the one
    ''' tested; the placeholder "leer" counts as empty, as in the box.
    ''' </summary>
    Private Sub ButtonTestSQLServerConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTestSQLServerConnection.Click
        ' Aufbau der SQLSerververbindung
        Dim SQLServerName As String = _Settings.SettingsRow.SQLServerName
        Dim SQLDatabaseName As String = _Settings.SettingsRow.SQLServerDataBaseName
        Dim SQLServerLogin As String = _Settings.SettingsRow.SQLServerLogin
        Dim SQLServerPassword As String = DecryptString(_Converter.CSSLayer, _Settings.SettingsRow.SQLServerPassword.Trim())
        If SQLServerPassword = "leer" Then SQLServerPassword = ""
        ' The builder quotes each value, so names or passwords with separators cannot break the
        ' string. Integrated security is off, so the login and password given here are used.
        Dim ConnectionBuilder As New SqlConnectionStringBuilder()
        ' Each value falls back to an empty string, so a Nothing from the row does not reach the
        ' builder.
        ConnectionBuilder.DataSource = If(SQLServerName, "")
        ConnectionBuilder.InitialCatalog = If(SQLDatabaseName, "")
        ConnectionBuilder.IntegratedSecurity = False
        ConnectionBuilder.UserID = If(SQLServerLogin, "")
        ConnectionBuilder.Password = If(SQLServerPassword, "")
        ConnectionBuilder.MultipleActiveResultSets = True
        Dim SQLServerDefaultConnectionString As String = ConnectionBuilder.ConnectionString
        Dim SQLServerConnection As New SqlConnection(SQLServerDefaultConnectionString)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Opening and at once closing the connection only proves that the server, database and
            ' login are accepted; the cursor is reset on both paths.
            SQLServerConnection.Open()
            SQLServerConnection.Close()
            Me.Cursor = Cursors.Default
            Converter.Messenger.Message(20).Show()
        Catch ex As Exception
            Converter.Messenger.Message(19).Show(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToolStripButtonLicence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonLicence.Click
        ' Show licence info
        Dim dlg As New dlgLicenceInfo(_Converter.Licence)
        dlg.ShowDialog()
        dlg.Close()
        dlg.Dispose()
    End Sub
    ''' <summary>
    ''' Saves like Ok but does not copy the password box into the row. A tool strip click does not
    ''' validate the focused box, so that is done first to bring its edit into the row.
    ''' </summary>
    Private Sub ToolStripButtonQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonQuit.Click
        Me.Validate()
        _Converter.DataSet.AcceptChanges()
        _Converter.Save(False)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Dispatches on the button's Name, so renaming one of these buttons in the designer stops its
    ''' case from matching without any error.
    ''' </summary>
    Private Sub ButtonSelectPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectExportPath.Click, ButtonSelectDatevProgFolder.Click, ButtonArchiveFolderSelect.Click
        If sender Is Nothing Then Exit Sub

        Dim Button As Button = CType(sender, Button)
        Select Case Button.Name
            Case "ButtonSelectExportPath"
                SelectPath(TextBoxExportPath)
            Case "ButtonSelectDatevProgFolder"
                SelectPath(TextBoxDatevProgFolder)
            Case "ButtonArchiveFolderSelect"
                SelectPath(TextBoxArchiveFolder)
        End Select
    End Sub
    ''' <summary>
    ''' The dialog starts at the box's current folder only if that folder exists; a box holding a
    ''' folder that has been deleted opens the dialog at its default.
    ''' </summary>
    Friend Sub SelectPath(ByVal DestControl As TextBox)
        If DestControl Is Nothing Then Exit Sub

        Dim LastUsedPath As String = ""
        If Not DestControl Is Nothing Then
            ' Last Used path from TextBox
            LastUsedPath = DestControl.Text
            If LastUsedPath.Length > 0 Then
                If System.IO.Directory.Exists(LastUsedPath) = False Then LastUsedPath = ""
            End If
        End If
        Dim Fbd As New FolderBrowserDialog
        Fbd.SelectedPath = LastUsedPath
        Fbd.ShowNewFolderButton = True
        If Fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If System.IO.Directory.Exists(Fbd.SelectedPath) Then
                DestControl.Text = Fbd.SelectedPath
                ' Runs the settings validation without a message box to update the error mark for
                ' the new path.
                IsControlValid(DestControl, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A value above zero picks the timed constructor, zero or less the other. The instance is not
    ''' kept, so whatever it shows must come from its constructor.
    ''' </summary>
    Private Sub ShowSplash(ByVal AutoCloseSeconds As Integer)
        If AutoCloseSeconds > 0 Then
            Dim Splash As New renbeZo.renbeZo(_Converter, AutoCloseSeconds)
        Else
            Dim Splash As New renbeZo.renbeZo(_Converter)
        End If
    End Sub
    Private Sub CheckLicence()
        Dim frm As frmStatusInfo = Nothing
        Try
            _Converter.Licence.ReadParams()
            ' When IsToIgnore is set, only the parameters are read and no online check happens.
            If Not _Converter.Licence.IsToIgnore Then
                frm = New frmStatusInfo("Prüfe Lizenzierung über Contoso-Zentralrechner ...")
                frm.Width = 555
                frm.Show()
                frm.Refresh()
                ' Lets the status form paint before GetLicence blocks the UI thread.
                My.Application.DoEvents()
                Dim LicenceResult = _Converter.Licence.GetLicence("")
                frm.Close()
                frm.Dispose()
                If (LicenceResult.LicenceIsValid) Then
                    Converter.Messenger.Message(37).Show(_Converter.Licence.CustomerNo.ToString, _Converter.Licence.CustomerName)
                End If
            End If
        Catch ex As Exception
            ' The status form may still be open if GetLicence threw, so it is closed here first.
            If frm IsNot Nothing Then
                frm.Close()
                frm.Dispose()
            End If
            Dim OtherException As Boolean = False
            If TypeOf ex Is Licenser.GetLicenceFailedException Then
                OtherException = True
                Converter.Messenger.Message(28).Show(ex.Message)
            End If
            ' Turned into this form's abort exception, which Load reports as a user abort and then
            ' closes.
            If TypeOf ex Is Licenser.ConverterInitLicenceReadAbortException Then
                Throw New Main.ConverterInitUserAbortedException("")
            End If
            If TypeOf ex Is Licenser.UnknownCustomerException Then
                OtherException = True
                Converter.Messenger.Message(33).Show(_Converter.Licence.CustomerNo.ToString)
                ' Marks the licence check to be skipped after this message; a failed GetLicence
                ' above does not.
                _Converter.Licence.IsToIgnore = True
            End If
            If TypeOf ex Is Licenser.LicenceDateExceededException Then
                OtherException = True
                Dim E As Licenser.LicenceDateExceededException = DirectCast(ex, Licenser.LicenceDateExceededException)
                ' The expiry date is shown as day, month and four-digit year separated by dots.
                Converter.Messenger.Message(34).Show(Format(E.ExpirationDate, "dd.MM.yyyy"))
                _Converter.Licence.IsToIgnore = True
            End If
            If TypeOf ex Is Licenser.WebAuthentificationException Then
                OtherException = True
                Converter.Messenger.Message(35).Show(ex.Message)
                _Converter.Licence.IsToIgnore = True
            End If
            ' Any other exception becomes ConverterInitFailedException carrying message 36 with
            ' the original message and stack trace, and Load reports it.
            If Not OtherException Then Throw New Main.ConverterInitFailedException(Converter.Messenger.Message(36).Text(ex.Message & vbCrLf & ex.StackTrace))
        End Try
        _IsInitialized = True
    End Sub
    ''' <summary>
    ''' Returns False if any control fails. Passing Nothing checks the form's direct children.
    ''' </summary>
    Private Function SetErrors(ByVal Controls As System.Windows.Forms.Control.ControlCollection) As Boolean
        SetErrors = True
        If Controls Is Nothing Then Controls = Me.Controls
        For Each Ctr As Control In Controls
            If Not IsControlValid(Ctr, False) Then
                SetErrors = False
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns True without checking when validation is switched off or the control is not a
    ''' TextBox. Otherwise a MessageID of -1 from the settings' Validate means valid, and any other
    ''' value, such as 3, gives False.
    ''' </summary>
    Private Function IsControlValid(ByVal Ctr As Control, ByVal ShowMsg As Boolean) As Boolean
        IsControlValid = True
        Dim DoIt As Boolean = True
        ' If applicationcontext is deactivating or not initialized then dont process
        If Not _DoValidates Then DoIt = False
        If TypeOf Ctr Is TextBox Then
        Else
            DoIt = False
        End If
        If DoIt Then
            If (_Settings.Validate(Ctr, _ErrorProvider, ShowMsg).MessageID <> -1) Then IsControlValid = False
        End If
    End Function
    Private Sub ToolStripButtonManual_Click(sender As Object, e As EventArgs) Handles ToolStripButtonManual.Click
        Try
            ' Process.Start hands the web address to the shell, which opens it with the default
            ' handler.
            System.Diagnostics.Process.Start("https://manuals.contoso.example/DK11402-2")
        Catch ex As Exception
            ' On failure the address is shown together with the error, so the user can open it by
            ' hand.
            Converter.Messenger.Message(43).Show("https://manuals.contoso.example/DK11402-2" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub ToolStripButtonRemoteHelp_Click(sender As Object, e As EventArgs) Handles ToolStripButtonRemoteHelp.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Starts a web address for an executable through the shell; the wait cursor is reset
            ' on both paths.
            System.Diagnostics.Process.Start("https://www.contoso.example/common/files/software/ContosoFernwartung.exe")
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' Guards against a missing Messenger before reporting the failure.
            If Converter.Messenger IsNot Nothing Then Converter.Messenger.Message(44).Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Thrown by CheckLicence when reading the licence parameters is aborted; Load shows the abort
    ''' message.
    ''' </summary>
    Friend Class ConverterInitUserAbortedException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class
    ''' <summary>
    ''' Thrown by CheckLicence for unexpected licence errors with message 36 as text; Load shows it
    ''' as a failed converter start.
    ''' </summary>
    Friend Class ConverterInitFailedException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class
End Class
