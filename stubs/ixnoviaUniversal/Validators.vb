' Stand-in for the maker's library ixnoviaUniversal: field validators that apply exactly the
' properties their callers set.
Namespace Validators

    Public MustInherit Class FieldValidator
        Public Sub New(ByVal FieldName As String)
            Me.FieldName = FieldName
        End Sub

        Public ReadOnly Property FieldName As String
        Public Property GeneralMessage As Integer = -1
        Public Property EmptyAllowed As Boolean = True

        Public MustOverride Function Validate(ByVal Value As String) As Boolean
    End Class

    Public Class IntegerValidator
        Inherits FieldValidator

        Public Sub New(ByVal FieldName As String)
            MyBase.New(FieldName)
        End Sub

        Public Property BasicType As Type = GetType(Integer)
        Public Property ZeroAllowed As Boolean = True
        Public Property LowerBound As Long = Long.MinValue
        Public Property UpperBound As Long = Long.MaxValue

        Public Overrides Function Validate(ByVal Value As String) As Boolean
            If String.IsNullOrWhiteSpace(Value) Then Return EmptyAllowed
            Dim Number As Long
            If Not Long.TryParse(Value.Trim, Number) Then Return False
            If Number = 0 AndAlso Not ZeroAllowed Then Return False
            Return Number >= LowerBound AndAlso Number <= UpperBound
        End Function
    End Class

    Public Class StringValidator
        Inherits FieldValidator

        Public Sub New(ByVal FieldName As String)
            MyBase.New(FieldName)
        End Sub

        Public Property MinLength As Integer = 0

        Public Overrides Function Validate(ByVal Value As String) As Boolean
            Return If(Value, "").Length >= MinLength
        End Function
    End Class

    Public Class PathValidator
        Inherits FieldValidator

        Public Sub New(ByVal FieldName As String)
            MyBase.New(FieldName)
        End Sub

        Public Overrides Function Validate(ByVal Value As String) As Boolean
            If String.IsNullOrWhiteSpace(Value) Then Return EmptyAllowed
            Return IO.Directory.Exists(Value.Trim)
        End Function
    End Class

End Namespace
