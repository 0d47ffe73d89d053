' Stand-in for the maker's library ixnoviaUniversal: the messages of a message file.
' Layout: <Messages Title="..."><Message ID="5" Buttons="OK" Icon="Information">Text {0}</Message></Messages>
' Buttons and Icon take the names of MsgBoxStyle; Title is optional on each message.

Public Class Messenger
    Private ReadOnly _Messages As New Dictionary(Of Integer, MessageItem)

    Public Sub LoadMessageFile(ByVal FileName As String)
        Dim Document As XDocument = XDocument.Load(FileName)
        Dim DefaultTitle As String = If(Document.Root.@Title, "")
        _Messages.Clear()
        For Each Item As XElement In Document.Root.<Message>
            Dim Style As MsgBoxStyle = MsgBoxStyle.OkOnly
            If Item.@Buttons IsNot Nothing Then Style = Style Or DirectCast([Enum].Parse(GetType(MsgBoxStyle), Item.@Buttons), MsgBoxStyle)
            If Item.@Icon IsNot Nothing Then Style = Style Or DirectCast([Enum].Parse(GetType(MsgBoxStyle), Item.@Icon), MsgBoxStyle)
            _Messages(CInt(Item.@ID)) = New MessageItem(Item.Value.Trim, If(Item.@Title, DefaultTitle), Style)
        Next
    End Sub

    Public Function Message(ByVal ID As Integer) As MessageItem
        If Not _Messages.ContainsKey(ID) Then Throw New KeyNotFoundException("Meldung " & ID & " ist in der Meldungsdatei nicht vorhanden.")
        Return _Messages(ID)
    End Function

    Public Class MessageItem
        Private ReadOnly _Text As String
        Private ReadOnly _Title As String
        Private ReadOnly _Style As MsgBoxStyle

        Friend Sub New(ByVal Text As String, ByVal Title As String, ByVal Style As MsgBoxStyle)
            _Text = Text
            _Title = Title
            _Style = Style
        End Sub

        ''' <summary>
        ''' The text with the parameters put in for {0}, {1}, ...; missing ones stay empty.
        ''' </summary>
        Public Function Text(ByVal ParamArray Params() As Object) As String
            Dim Values As New List(Of Object)(If(Params, New Object() {}))
            While Values.Count < 10
                Values.Add("")
            End While
            Return String.Format(_Text, Values.ToArray())
        End Function

        Public Function Show(ByVal ParamArray Params() As Object) As MsgBoxResult
            Return MsgBox(Text(Params), _Style, _Title)
        End Function
    End Class
End Class
