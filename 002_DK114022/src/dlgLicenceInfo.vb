''' <summary>
''' Dialog that shows the customer number and name held by a Licenser and offers two toolbar
''' actions: loading a new licence file, and entering a temporary bridging code. After a valid
''' licence file is read, both labels are refreshed from the Licenser. Success and failure are
''' reported through numbered Converter.Messenger messages.
''' </summary>
Public Class dlgLicenceInfo
    Private _Licenser As Licenser = Nothing
    Friend Sub New(ByVal Licenser As Licenser)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        KeyPreview = True
        ' KeyPreview, set just above, lets the form's KeyDown handler see Escape even while a
        ' child control has focus.
        Me.CenterToScreen()

        _Licenser = Licenser
        LabelCustomerNoInfo.Text = _Licenser.CustomerNo.ToString
        LabelCustomerNameInfo.Text = _Licenser.CustomerName
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.Close()
    End Sub

    Private Sub dlgLicenceInfo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ToolStripButtonReadLicenceFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonReadLicenceFile.Click
        Dim ReadLicenceFile As New OpenFileDialog()

        ReadLicenceFile.Multiselect = False
        ReadLicenceFile.CheckFileExists = True
        ' Limits the picker to .LIC files, and CheckFileExists rejects names that do not exist.
        ReadLicenceFile.Filter = "Lizenzdatei | *.LIC"

        If ReadLicenceFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim IsRead As Boolean = False
            ' Repeats until the licence is valid or the user answers message 46 with anything
            ' other than Yes. Each retry reads the same chosen file again.
            While Not IsRead
                Dim Result As Licenser.GetLicenceResult = _Licenser.GetNewLicence(ReadLicenceFile.FileName)
                If Result.LicenceIsValid Then
                    IsRead = True
                    ' Shows the Licenser's state as it is after the new licence was accepted.
                    LabelCustomerNoInfo.Text = _Licenser.CustomerNo.ToString
                    LabelCustomerNameInfo.Text = _Licenser.CustomerName
                    Converter.Messenger.Message(48).Show()
                Else
                    If Converter.Messenger.Message(46).Show(Result.MessageToShow) <> MsgBoxResult.Yes Then
                        IsRead = True
                    End If
                End If
            End While
        End If
        ReadLicenceFile.Dispose()
        ReadLicenceFile = Nothing
    End Sub

    Private Sub ToolStripButtonGetLicenceBridgingCode_Click(sender As Object, e As EventArgs) Handles ToolStripButtonGetLicenceBridgingCode.Click
        Dim LicenceBridgingCode As String = ""

        LicenceBridgingCode = InputBox("Überbrückungscode eingeben", "Temporäre Lizenzüberbrückung")

        ' InputBox returns an empty string on Cancel as well as on blank input, so nothing is set
        ' in either case.
        If LicenceBridgingCode <> "" Then
            Try
                ' Setting the code may throw. Two known exception types get their own messages;
                ' any other exception shows its text through message 52.
                _Licenser.LicenceBridgingCode = LicenceBridgingCode
                ' Builds the date as dd.MM.yyyy and the time as HH:mm on a 24-hour clock, then
                ' appends "Uhr." to the text passed to message 49.
                Dim BridgeTimeString As String = Format(_Licenser.ByPassLicencingUntilDateTime, "dd.MM.yyyy") & ", " &
                        Format(_Licenser.ByPassLicencingUntilDateTime, "HH:mm") & " Uhr."
                Converter.Messenger.Message(49).Show(BridgeTimeString)
            Catch ex As Exception
                ' Only an exception that matches neither known type falls through to message 52.
                Dim IsKnown As Boolean = False
                If TypeOf ex Is Licenser.LicenceBridgingCodeIsInvalidException Then
                    IsKnown = True
                    Converter.Messenger.Message(50).Show()
                End If
                If TypeOf ex Is Licenser.LicenceBridgingCodeTimeExceededException Then
                    IsKnown = True
                    Converter.Messenger.Message(51).Show()
                End If
                If Not IsKnown Then Converter.Messenger.Message(52).Show(ex.Message)
            End Try
        End If
    End Sub
End Class
