''' <summary>
''' Closes every modal dialog that opens while it runs (message boxes, the splash, the program's
''' dialogs), so no test waits on one; keeps the text each message box showed.
''' </summary>
Friend Class ModalAnswerer
    Implements IDisposable

    Private WithEvents _Timer As New Timer With {.Interval = 100}
    Private ReadOnly _Answer As Func(Of Form, Boolean)

    Friend ReadOnly Property Messages As New List(Of String)

    ''' <summary>
    ''' Answer may act on a dialog and return True when it closed it itself.
    ''' </summary>
    Friend Sub New(Optional ByVal Answer As Func(Of Form, Boolean) = Nothing)
        _Answer = Answer
        _Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Timer.Tick
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(OpenForm) OpenForm.Modal).ToList
            Dim TextField = Dialog.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If TextField IsNot Nothing Then Messages.Add(CStr(TextField.GetValue(Dialog)))
            If _Answer Is Nothing OrElse Not _Answer(Dialog) Then Dialog.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
    End Sub
End Class
