' Stand-in for the maker's library ixnoviaUniversal (and Dekodi.GUI.Resources): the password
' dialog, the status window and the toolbar images (blank placeholders).

Public Class dlgGetPassword
    Inherits Form

    Private ReadOnly _LabelPrompt As New Label With {.Location = New Point(12, 12), .Size = New Size(260, 20)}
    Private ReadOnly _TextBoxPassword As New TextBox With {.Name = "TextBoxPassword", .Location = New Point(12, 36), .Size = New Size(260, 23), .UseSystemPasswordChar = True}

    Public Sub New()
        Dim ButtonOk As New Button With {.Name = "ButtonOk", .Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(116, 72)}
        Dim ButtonCancel As New Button With {.Name = "ButtonCancel", .Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Location = New Point(197, 72)}
        Text = "Passwort"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(284, 108)
        Controls.AddRange({_LabelPrompt, _TextBoxPassword, ButtonOk, ButtonCancel})
        AcceptButton = ButtonOk
        CancelButton = ButtonCancel
    End Sub

    Public Property Prompt As String
        Get
            Return _LabelPrompt.Text
        End Get
        Set(ByVal value As String)
            _LabelPrompt.Text = value
        End Set
    End Property

    Public ReadOnly Property Password As String
        Get
            Return _TextBoxPassword.Text
        End Get
    End Property
End Class

Public Class frmStatusInfo
    Inherits Form

    Public Sub New(ByVal Info As String)
        Text = ""
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(400, 60)
        Controls.Add(New Label With {.Text = Info, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
    End Sub
End Class

Namespace Global.Dekodi.GUI.Resources
    Public Class Images32
        Public Shared ReadOnly Property Close As Image = New Bitmap(32, 32)
        Public Shared ReadOnly Property Info As Image = New Bitmap(32, 32)
        Public Shared ReadOnly Property LicenseFile As Image = New Bitmap(32, 32)
        Public Shared ReadOnly Property Help As Image = New Bitmap(32, 32)
        Public Shared ReadOnly Property RemoteMaintenance As Image = New Bitmap(32, 32)
    End Class
End Namespace
