''' <summary>
''' The splash window of renbeZo. With AutoCloseSeconds above 0 it closes itself after that many
''' seconds, otherwise it stays until the user closes it (button or Esc).
''' </summary>
Friend Class frmSplash
    Inherits Form

    ''' <summary>
    ''' Created only when AutoCloseSeconds is above 0, so it may stay Nothing; WithEvents lets the
    ''' Handles clause of CloseSplash hook its Tick.
    ''' </summary>
    Private WithEvents _CloseTimer As Timer = Nothing
    Private WithEvents _ButtonClose As Button = Nothing

    Friend Sub New(ByVal Splash As renbeZo)
        MyBase.New()

        Me.Text = Splash.ProductName
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(420, 300)
        Me.ShowInTaskbar = False

        Dim Info As New Label With {.Name = "LabelInfo", .Location = New Point(12, 12), .Size = New Size(396, 240),
            .Text = Splash.ProductName & vbNewLine &
                    "Seriennummer: " & Splash.SerialNo & vbNewLine &
                    "Programmversion: " & Splash.ProgramVersion & vbNewLine &
                    "Datenbankversion: " & Splash.DataBaseVersion & vbNewLine &
                    Splash.LicenceInfo & vbNewLine & vbNewLine &
                    Splash.Manufacturer}
        Me.Controls.Add(Info)

        _ButtonClose = New Button With {.Name = "ButtonClose", .Text = "Schließen", .Location = New Point(320, 262), .Size = New Size(88, 28)}
        Me.Controls.Add(_ButtonClose)
        ' Esc clicks this button, so both Esc and a click end in CloseSplash.
        Me.CancelButton = _ButtonClose

        If Splash.AutoCloseSeconds > 0 Then
            ' Interval is in milliseconds: 5 seconds give 5000.
            _CloseTimer = New Timer With {.Interval = Splash.AutoCloseSeconds * 1000}
            _CloseTimer.Start()
        End If
    End Sub

    Private Sub CloseSplash(ByVal sender As Object, ByVal e As EventArgs) Handles _CloseTimer.Tick, _ButtonClose.Click
        ' Stopped on both paths, so a button click also halts a pending auto-close and no further
        ' Tick reaches the closing form.
        If _CloseTimer IsNot Nothing Then _CloseTimer.Stop()
        Me.Close()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The button is a child control and is disposed by MyBase.Dispose; the timer is not in
        ' Controls, so it is disposed here.
        If disposing AndAlso _CloseTimer IsNot Nothing Then _CloseTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
