' Makes the form Main the startup form of the application framework.
Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DK11402_2.Main
        End Sub
    End Class
End Namespace
