' Runs the DK11402_2 main window end to end on real data folders. PreparedFolder writes a database
' with valid settings through an obroLio converter. Each test opens Main while a ModalAnswerer
' picks that folder and closes the other boxes. Saved reopens the folder to see what the window
' stored, and ErrorOf reads the window's per-box error text.
Imports System.IO
Imports DK11402_2

Public Class DK114022Tests
    ''' <summary>
    ''' A data folder with a database whose settings hold valid values, but no DATEV folder.
    ''' </summary>
    Private Shared Function PreparedFolder() As String
        Dim Folder As String = NewFolder()
        Using Converter As New obroLio.Converter(Date.Today)
            Converter.Init(Folder)
            With Converter.SettingsRow
                .DatevBeraterNr = 1001
                .MandantenNr = 4711
                .SQLServerName = "127.0.0.1,1"
                .SQLServerLogin = "dk"
                .SQLServerDataBaseName = "DK11402"
                ' The password is stored encrypted with the converter's CSSLayer; Main later shows
                ' it decrypted as "alt".
                .SQLServerPassword = ixnoviaUniversal.Strings.EncryptString(Converter.CSSLayer, "alt")
                .ExportPath = Folder
                .ArchiveFolder = Folder
                .ixnoviaWebServicesTimeout = 5000
            End With
            ' Saving before the converter is disposed puts the settings on disk, where Main and
            ' Saved read them.
            Converter.Save(False)
        End Using
        Return Folder
    End Function

    Private Shared Function Saved(ByVal Folder As String) As obroLio.DataBase.tabSettingsRow
        ' A fresh converter reloads the folder, so the row holds only what was saved.
        Using Converter As New obroLio.Converter(Date.Today)
            Converter.Init(Folder)
            Return Converter.SettingsRow
        End Using
    End Function

    Private Shared Function ErrorOf(ByVal Window As Main, ByVal Box As Control) As String
        ' Main keeps its error provider in a non-public instance field, so reflection reads it;
        ' the result is the error shown beside Box, or empty.
        Dim Provider = CType(GetType(Main).GetField("_ErrorProvider", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Window), ErrorProvider)
        Return Provider.GetError(Box)
    End Function

    <Fact>
    Public Sub StartOpensTheSettingsWindow()
        Using Answerer As New ModalAnswerer(ModalAnswerer.ChooseFolder(NewFolder())), Window As New Main
            Window.Show()
            ' With a new empty folder Main asks for the data folder first, then reports the new
            ' database, then the missing licence.
            Assert.Equal({"Bitte wählen Sie im folgenden Dialog das Datenverzeichnis.",
                          "Die Anwendungsdatenbank wurde neu angelegt. Bitte erfassen Sie die Einstellungen.",
                          "Die Lizenz kann nicht gelesen werden. Es sind keine Lizenzinformationen vorhanden. Bitte lesen Sie eine Lizenzdatei ein."}, Answerer.Messages)
            Assert.Contains("obroLio für LOGA", Answerer.Titles)
            Assert.True(Window.Visible)
            Assert.Equal({"0", "0", "0", "0", ""}, {Window.TextBoxDatevBeraterNr.Text, Window.TextBoxMandantenNr.Text, Window.TextBoxDekodiWebServicesTimeOut.Text, Window.TextBoxProxyPort.Text, Window.TextBoxSQLServerName.Text})
        End Using
    End Sub

    <Fact>
    Public Sub EditingMarksInvalidBoxesAndOkSavesTheSettings()
        Dim Folder As String = PreparedFolder()
        Using Answerer As New ModalAnswerer(ModalAnswerer.ChooseFolder(Folder)), Window As New Main
            Window.Show()
            Assert.Equal("1001", Window.TextBoxDatevBeraterNr.Text)
            Assert.Equal("alt", Window.TextBoxSQLServerPassword.Text)
            Window.TextBoxDatevBeraterNr.Text = "abc"
            ' Clearing drops the start-up messages, so the asserts see only what validation
            ' raises.
            Answerer.Messages.Clear()
            Window.ValidateChildren()
            Assert.Contains("Die Datev-Beraternummer ist ungültig. Sie muss zwischen 1 und 999999 liegen.", Answerer.Messages)
            ' The prepared settings name no Datev folder, so validating every box also reports a
            ' missing directory.
            Assert.Contains("Das angegebene Verzeichnis existiert nicht.", Answerer.Messages)
            Assert.Equal("Die Datev-Beraternummer ist ungültig. Sie muss zwischen 1 und 999999 liegen.", ErrorOf(Window, Window.TextBoxDatevBeraterNr))
            ' MandantenNr holds a valid value, so its box carries no error even though another box
            ' failed.
            Assert.Equal("", ErrorOf(Window, Window.TextBoxMandantenNr))

            Window.TextBoxDatevBeraterNr.Text = "2002"
            Window.TextBoxSQLServerPassword.Text = "neu"
            ' Validating again lets the corrected values reach the bound settings before OK saves
            ' them.
            Window.ValidateChildren()
            Window.ButtonOk.PerformClick()
            Assert.False(Window.Visible)
        End Using
        Dim Settings = Saved(Folder)
        Assert.Equal(2002, Settings.DatevBeraterNr)
        Assert.NotEqual("neu", Settings.SQLServerPassword)
        ' The stored value differs from "neu" but decrypts to it with a new converter's CSSLayer.
        ' So a later instance can read the encrypted password.
        Assert.Equal("neu", ixnoviaUniversal.Strings.DecryptString(New obroLio.Converter(Date.Today).CSSLayer, Settings.SQLServerPassword))
    End Sub

    <Fact>
    Public Sub CancelDiscardsTheEditsAndQuitSavesThem()
        Dim Folder As String = PreparedFolder()
        ' Cancel must run first and leave the prepared 4711 on disk before Quit stores 815. In the
        ' opposite order the cancel check would read 815.
        For Each Quit As Boolean In {False, True}
            Using Answerer As New ModalAnswerer(ModalAnswerer.ChooseFolder(Folder)), Window As New Main
                Window.Show()
                Window.TextBoxMandantenNr.Text = "815"
                Window.ValidateChildren()
                If Quit Then Window.ToolStripButtonQuit.PerformClick() Else Window.ButtonCancel.PerformClick()
            End Using
            Assert.Equal(If(Quit, 815, 4711), Saved(Folder).MandantenNr)
        Next
    End Sub

    <Fact>
    Public Sub FolderButtonsPutTheChosenFolderIntoTheirBox()
        Dim Folder As String = PreparedFolder()
        Using Answerer As New ModalAnswerer(ModalAnswerer.ChooseFolder(Folder)), Window As New Main
            Window.Show()
            Window.TextBoxExportPath.Text = ""
            Window.ButtonSelectExportPath.PerformClick()
            Window.ButtonSelectDatevProgFolder.PerformClick()
            Window.ButtonArchiveFolderSelect.PerformClick()
            Assert.Equal({Folder, Folder, Folder}, {Window.TextBoxExportPath.Text, Window.TextBoxDatevProgFolder.Text, Window.TextBoxArchiveFolder.Text})
        End Using
    End Sub

    <Fact>
    Public Sub InfoManualAndRemoteHelpButtons()
        ' PATH is split on ':' and searched for xdg-open. If it is found, the manual and
        ' remote-help buttons must open without a message; otherwise each shows an error box, in
        ' click order.
        Dim CanOpenAddresses As Boolean = Environment.GetEnvironmentVariable("PATH").Split(":"c).Any(Function(Dir) File.Exists(Path.Combine(Dir, "xdg-open")))
        Using Answerer As New ModalAnswerer(ModalAnswerer.ChooseFolder(PreparedFolder())), Window As New Main
            Window.Show()
            Answerer.Titles.Clear()
            Answerer.Messages.Clear()
            Window.ToolStripButtonInfo.PerformClick()
            Assert.Equal({"obroLio für LOGA"}, Answerer.Titles)
            Window.ToolStripButtonManual.PerformClick()
            Window.ToolStripButtonRemoteHelp.PerformClick()
            If CanOpenAddresses Then
                Assert.Empty(Answerer.Messages)
            Else
                Assert.StartsWith("Das Handbuch kann nicht geöffnet werden:" & vbLf & "https://manuals.contoso.example/DK11402-2", Answerer.Messages(0))
                Assert.StartsWith("Die Fernwartung kann nicht gestartet werden.", Answerer.Messages(1))
            End If
        End Using
    End Sub

    <Fact>
    Public Sub TheInternalAreaAsksForItsPassword()
        Dim Tries As Integer = 0
        Dim Answer As Func(Of Form, Boolean) =
            Function(Dialog)
                ' Any dialog other than the password prompt is treated as the start-up folder
                ' dialog and gets a new prepared folder.
                If Dialog.Text <> "Passwort" Then Return ModalAnswerer.ChooseFolder(PreparedFolder())(Dialog)
                Tries += 1
                ' The first try is wrong and the second right, so Tries = 2 proves the prompt is
                ' asked again after a refusal.
                Return ModalAnswerer.EnterText("Passwort", If(Tries = 1, "falsch", "Intern-11402"))(Dialog)
            End Function
        Using Answerer As New ModalAnswerer(Answer), Window As New Main
            Window.Show()
            Answerer.Messages.Clear()
            ' OnKeyPress is protected, so reflection invokes it to press '@' on the window, which
            ' opens the password prompt.
            GetType(Form).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Window, {New KeyPressEventArgs("@"c)})
            Assert.Equal({"Das Passwort für den internen Bereich ist falsch."}, Answerer.Messages)
            Assert.Contains("Interne Funktionen", Answerer.Titles)
            Assert.Equal(2, Tries)
        End Using
    End Sub
End Class

''' <summary>
''' Classes in the "SQL" collection share one SqlServerFixture, which xUnit passes to the
''' constructor, and they run one after another.
''' </summary>
<Collection("SQL")>
Public Class DK114022SqlTests
    Private ReadOnly _Sql As SqlServerFixture

    Public Sub New(ByVal Sql As SqlServerFixture)
        _Sql = Sql
    End Sub

    <Fact>
    Public Sub TheSqlConnectionTestReportsItsResult()
        Dim Folder As String = NewFolder()
        Using Converter As New obroLio.Converter(Date.Today)
            Converter.Init(Folder)
            _Sql.Configure(Converter)
            Converter.Save(False)
        End Using
        Using Answerer As New ModalAnswerer(ModalAnswerer.ChooseFolder(Folder)), Window As New Main
            Window.Show()
            Window.ButtonTestSQLServerConnection.PerformClick()
            Assert.Equal("Die Verbindung zum SQL Server wurde erfolgreich hergestellt.", Answerer.Messages.Last)
            Window.TextBoxSQLServerLogin.Text = "fremd"
            ' The login change must pass validation to reach the settings the test button uses;
            ' the server then refuses the unknown login.
            Window.ValidateChildren()
            Window.ButtonTestSQLServerConnection.PerformClick()
            Assert.StartsWith("Die Verbindung zum SQL Server ist fehlgeschlagen." & vbLf & "Details: Login failed for user 'fremd'.", Answerer.Messages.Last)
        End Using

        ' The stored placeholder "leer" is an empty password, for the test button as for obroLio.
        Using WithoutPassword As New SqlServerFixture("")
            Folder = NewFolder()
            Using Converter As New obroLio.Converter(Date.Today)
                Converter.Init(Folder)
                WithoutPassword.Configure(Converter, "leer")
                Converter.Save(False)
                Assert.True(Converter.SQLCommunicator.ConnectSQL())
            End Using
            Using Answerer As New ModalAnswerer(ModalAnswerer.ChooseFolder(Folder)), Window As New Main
                Window.Show()
                Window.ButtonTestSQLServerConnection.PerformClick()
                Assert.Equal("Die Verbindung zum SQL Server wurde erfolgreich hergestellt.", Answerer.Messages.Last)
            End Using
        End Using
    End Sub
End Class
