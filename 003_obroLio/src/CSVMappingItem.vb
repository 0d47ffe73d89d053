' Pairs a CSV column heading with a data-table column name and holds a column position that
' callers assign later.
Imports ixnoviaUniversal
Friend Class CSVMappingItem

    Private _CSVColumnName As String = ""
    Private _DataColumnName As String = ""
    Private _ColumnNo As Integer

    Friend Sub New(ByVal CSVColumnName As String,
                   ByVal DataColumnName As String)

        _CSVColumnName = CSVColumnName
        _DataColumnName = DataColumnName
        ' Minus one marks that no position has been assigned yet, so callers can tell an unset
        ' column from column 0.
        Me.ColumnNo = -1
    End Sub

    Friend ReadOnly Property CSVColumnName As String
        Get
            Return _CSVColumnName
        End Get
    End Property

    Friend Property ColumnNo As Integer
        Get
            Return _ColumnNo
        End Get
        Set(value As Integer)
            _ColumnNo = value
        End Set
    End Property

    Friend ReadOnly Property DataColumnName As String
        Get
            Return _DataColumnName
        End Get
    End Property

End Class
