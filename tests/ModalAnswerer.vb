''' <summary>
''' Closes each modal dialog that opens while it runs (message boxes with their last button: OK or
''' No; the splash and the program's dialogs), so no test waits on one; keeps each dialog's title
''' and each message box's text.
''' </summary>
Friend Class ModalAnswerer
    Implements IDisposable

    Private WithEvents _Timer As New Timer With {.Interval = 100}
    Private ReadOnly _Answer As Func(Of Form, Boolean)

    Friend ReadOnly Property Messages As New List(Of String)
    Friend ReadOnly Property Titles As New List(Of String)

    ''' <summary>
    ''' Answer may act on a dialog and return True when it closed it itself.
    ''' </summary>
    Friend Sub New(Optional ByVal Answer As Func(Of Form, Boolean) = Nothing)
        _Answer = Answer
        _Timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Timer.Tick
        Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(OpenForm) OpenForm.Modal AndAlso OpenForm.Visible)
        If Dialog Is Nothing Then Exit Sub
        Titles.Add(Dialog.Text)
        Dim TextField = Dialog.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If TextField IsNot Nothing Then Messages.Add(CStr(TextField.GetValue(Dialog)))
        If _Answer IsNot Nothing AndAlso _Answer(Dialog) Then Exit Sub
        Dim Button As Button = Dialog.Controls.OfType(Of Button).LastOrDefault
        If TextField IsNot Nothing AndAlso Button IsNot Nothing Then Button.PerformClick() Else Dialog.Close()
    End Sub

    ''' <summary>
    ''' The common dialog (folder or file dialog) that shows Dialog, or Nothing.
    ''' </summary>
    Friend Shared Function CommonDialogOf(ByVal Dialog As Form) As CommonDialog
        Dim FormType As Type = Dialog.GetType
        While FormType IsNot Nothing
            For Each Field In FormType.GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                If TypeOf Field.GetValue(Dialog) Is CommonDialog Then Return CType(Field.GetValue(Dialog), CommonDialog)
            Next
            FormType = FormType.BaseType
        End While
        Return Nothing
    End Function

    ''' <summary>
    ''' An answer that picks Folder in a folder dialog and confirms it.
    ''' </summary>
    Friend Shared Function ChooseFolder(ByVal Folder As String) As Func(Of Form, Boolean)
        Return Function(Dialog)
                   Dim Browser As FolderBrowserDialog = TryCast(CommonDialogOf(Dialog), FolderBrowserDialog)
                   If Browser Is Nothing Then Return False
                   Browser.SelectedPath = Folder
                   Dialog.BeginInvoke(New Action(AddressOf CType(Dialog.AcceptButton, Button).PerformClick))
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' An answer that types Text into the first text box of the dialog titled Title and confirms it.
    ''' </summary>
    Friend Shared Function EnterText(ByVal Title As String, ByVal Text As String) As Func(Of Form, Boolean)
        Return Function(Dialog)
                   If Dialog.Text <> Title Then Return False
                   AllControls(Dialog).OfType(Of TextBox).First.Text = Text
                   Dim Accept As Button = If(TryCast(Dialog.AcceptButton, Button), AllControls(Dialog).OfType(Of Button).First(Function(Item) Item.Text = "OK"))
                   Dialog.BeginInvoke(New Action(AddressOf Accept.PerformClick))
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' An answer that types FileName into a file dialog and confirms it.
    ''' </summary>
    Friend Shared Function ChooseFile(ByVal FileName As String) As Func(Of Form, Boolean)
        Return Function(Dialog)
                   Dim Files As FileDialog = TryCast(CommonDialogOf(Dialog), FileDialog)
                   If Files Is Nothing Then Return False
                   CType(GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Files), Control).Text = FileName
                   Dialog.BeginInvoke(New Action(AddressOf CType(Dialog.AcceptButton, Button).PerformClick))
                   Return True
               End Function
    End Function

    Private Shared Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(Child) {Child}.Concat(AllControls(Child)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
    End Sub
End Class
