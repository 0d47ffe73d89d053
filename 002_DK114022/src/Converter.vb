''' <summary>
''' obroLio's Converter as the settings program uses it, with the settings rules, the licence and
''' the passwords of the internal area.
''' </summary>
Friend Class Converter
    Inherits obroLio.Converter

    Private _Settings As Settings = Nothing
    Private _Licence As Licenser = Nothing

    Friend Sub New()
        MyBase.New(Date.Today)
    End Sub

    Friend ReadOnly Property Settings As Settings
        Get
            If _Settings Is Nothing Then _Settings = New Settings(Me)
            Return _Settings
        End Get
    End Property

    Friend ReadOnly Property DataSet As DataBase
        Get
            Return DataBase
        End Get
    End Property

    Friend ReadOnly Property Licence As Licenser
        Get
            If _Licence Is Nothing Then _Licence = New Licenser(Me)
            Return _Licence
        End Get
    End Property

    ''' <summary>
    ''' The password of the internal area; Licenser.ReadParams sets it from the parameter file.
    ''' </summary>
    Friend Property ImperatorPassword As String = ""

    ''' <summary>
    ''' The second password of the internal area.
    ''' </summary>
    Friend ReadOnly Property ELOPassword As String
        Get
            Return "ELO-Support-11402"
        End Get
    End Property

    Friend Structure ValidateResult
        Public MessageID As Integer
        Public MsgParams As String()
        Public InvalidFieldName As String
        Public LogicObject As Object
    End Structure

    Friend Class ConverterInitUserAbortedException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class
End Class
