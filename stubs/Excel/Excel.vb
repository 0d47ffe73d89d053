' Plain stand-in for Excel (Microsoft.Office.Interop.Excel): CreateObject("Excel.Application")
' finds Application through its ProgId. It keeps the cells and formats it is given and, when made
' Visible, writes each sheet to the text file Excel.Application.txt in the temp folder: one line a
' row, cells separated by tabs, then the formats as "address property=value".
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("Excel.Application")>
Public Class Application
    Public ReadOnly Property Workbooks As New Workbooks

    Public Shared ReadOnly Property OutputFile As String = Path.Combine(Path.GetTempPath(), "Excel.Application.txt")

    ' Every instance that was started and has not quit.
    Public Shared ReadOnly Property Running As New List(Of Application)

    Public Property DisplayAlerts As Boolean = True

    Public Sub New()
        Running.Add(Me)
    End Sub

    ''' <summary>
    ''' Only drops the instance from Running in this stub; nothing else ends, unlike Excel, where
    ''' Quit shuts the application down.
    ''' </summary>
    Public Sub Quit()
        Running.Remove(Me)
    End Sub

    Public Property Visible As Boolean
        Get
            ' Always False in this stub, while Excel reports whether its window is shown.
            Return False
        End Get
        Set(ByVal value As Boolean)
            If Not value Then Exit Property
            Dim Lines As New List(Of String)
            For Each Book As Workbook In Workbooks
                For Each Sheet As Worksheet In Book.Worksheets
                    Lines.AddRange(Sheet.ToLines())
                Next
            Next
            File.WriteAllLines(OutputFile, Lines)
        End Set
    End Property
End Class

Public Class Workbooks
    Inherits List(Of Workbook)

    Public Overloads Function Add() As Workbook
        Dim Book As New Workbook
        MyBase.Add(Book)
        Return Book
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property Worksheets As New Sheets

    ''' <summary>
    ''' Empty in this stub; in Excel this makes the workbook the active one.
    ''' </summary>
    Public Sub Activate()
    End Sub
End Class

Public Class Sheets
    Inherits List(Of Worksheet)

    Public Sub New()
        MyBase.Add(New Worksheet)
    End Sub

    ''' <summary>
    ''' Takes only a number in this stub; Excel's Sheets also takes a sheet name, which CInt can't
    ''' convert here.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal Index As Object) As Object
        Get
            Return MyBase.Item(CInt(Index) - 1)
        End Get
    End Property
End Class

Public Class Worksheet
    Friend ReadOnly Cells_ As New Dictionary(Of Tuple(Of Integer, Integer), Object)
    Friend ReadOnly Formats As New Dictionary(Of String, Object)

    Public ReadOnly Property PageSetup As New PageSetup

    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 1, 1, Excel.Range.MAXROW, Excel.Range.MAXCOLUMN)
        End Get
    End Property

    Public ReadOnly Property Columns As Range
        Get
            Return New Range(Me, 1, 1, Excel.Range.MAXROW, Excel.Range.MAXCOLUMN) With {.IsColumns = True}
        End Get
    End Property

    Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
        Get
            Dim First As Range = If(TypeOf Cell1 Is Range, DirectCast(Cell1, Range), Excel.Range.FromAddress(Me, CStr(Cell1)))
            ' Cell2 must be a Range in this stub, while Excel also takes an address string there.
            Dim Last As Range = If(Cell2 Is Nothing, First, DirectCast(Cell2, Range))
            Return New Range(Me, First.Row, First.Column, Last.LastRow, Last.LastColumn)
        End Get
    End Property

    Public Sub Activate()
    End Sub

    Friend Function ToLines() As List(Of String)
        Dim Lines As New List(Of String)
        If Cells_.Count > 0 Then
            For RowNo As Integer = 1 To Cells_.Keys.Max(Function(Key) Key.Item1)
                Dim Values As New List(Of String)
                For ColumnNo As Integer = 1 To Cells_.Keys.Max(Function(Key) Key.Item2)
                    Dim Value As Object = Nothing
                    Cells_.TryGetValue(Tuple.Create(RowNo, ColumnNo), Value)
                    Values.Add(If(Value, "").ToString)
                Next
                Lines.Add(String.Join(vbTab, Values))
            Next
        End If
        Lines.AddRange(Formats.Select(Function(Format) Format.Key & "=" & Format.Value.ToString))
        Return Lines
    End Function
End Class

Public Class PageSetup
    Public Property Orientation As XlPageOrientation = XlPageOrientation.xlPortrait
End Class

''' <summary>
''' A rectangle of cells of a sheet; the formats set on it are kept by the sheet under its address.
''' </summary>
Public Class Range
    Friend Const MAXROW As Integer = 1048576
    Friend Const MAXCOLUMN As Integer = 16384

    Private ReadOnly _Sheet As Worksheet
    Friend ReadOnly Row, Column, LastRow, LastColumn As Integer
    Friend IsColumns As Boolean = False

    Friend Sub New(ByVal Sheet As Worksheet, ByVal Row As Integer, ByVal Column As Integer, ByVal LastRow As Integer, ByVal LastColumn As Integer)
        _Sheet = Sheet
        Me.Row = Row
        Me.Column = Column
        Me.LastRow = LastRow
        Me.LastColumn = LastColumn
    End Sub

    Friend Shared Function FromAddress(ByVal Sheet As Worksheet, ByVal Address As String) As Range
        Dim Letters As String = New String(Address.TakeWhile(AddressOf Char.IsLetter).ToArray()).ToUpper
        Dim ColumnNo As Integer = Letters.Aggregate(0, Function(Sum, Letter) Sum * 26 + AscW(Letter) - 64)
        Dim RowNo As Integer = CInt(Address.Substring(Letters.Length))
        Return New Range(Sheet, RowNo, ColumnNo, RowNo, ColumnNo)
    End Function

    Private Shared Function ColumnName(ByVal ColumnNo As Integer) As String
        Dim Name As String = ""
        While ColumnNo > 0
            Name = ChrW(65 + (ColumnNo - 1) Mod 26) & Name
            ColumnNo = (ColumnNo - 1) \ 26
        End While
        Return Name
    End Function

    Private ReadOnly Property Address As String
        Get
            If LastRow = MAXROW Then Return ColumnName(Column) & ":" & ColumnName(LastColumn)
            Return ColumnName(Column) & Row & ":" & ColumnName(LastColumn) & LastRow
        End Get
    End Property

    Friend Property Format(ByVal Name As String) As Object
        Get
            Dim Value As Object = Nothing
            _Sheet.Formats.TryGetValue(Address & " " & Name, Value)
            Return Value
        End Get
        Set(ByVal value As Object)
            _Sheet.Formats(Address & " " & Name) = value
        End Set
    End Property

    Default Public ReadOnly Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
        Get
            If IsColumns Then Return New Range(_Sheet, 1, Column + CInt(RowIndex) - 1, MAXROW, Column + CInt(RowIndex) - 1)
            Dim RowNo As Integer = Row + CInt(RowIndex) - 1
            Dim ColumnNo As Integer = Column + CInt(If(ColumnIndex, 1)) - 1
            Return New Range(_Sheet, RowNo, ColumnNo, RowNo, ColumnNo)
        End Get
    End Property

    Public Function Resize(ByVal RowSize As Object, ByVal ColumnSize As Object) As Range
        Return New Range(_Sheet, Row, Column, Row + CInt(RowSize) - 1, Column + CInt(ColumnSize) - 1)
    End Function

    ''' <summary>
    ''' A single value fills every cell; a two-dimensional array fills the cells from its first
    ''' element on.
    ''' </summary>
    Public Property Value As Object
        Get
            ' Gives only the top-left cell in this stub; for a range of more than one cell, Excel
            ' returns a two-dimensional array.
            Dim Result As Object = Nothing
            _Sheet.Cells_.TryGetValue(Tuple.Create(Row, Column), Result)
            Return Result
        End Get
        Set(ByVal value As Object)
            Dim Values As Array = TryCast(value, Array)
            For RowNo As Integer = Row To LastRow
                For ColumnNo As Integer = Column To LastColumn
                    _Sheet.Cells_(Tuple.Create(RowNo, ColumnNo)) = If(Values Is Nothing, value, Values.GetValue(RowNo - Row, ColumnNo - Column))
                Next
            Next
        End Set
    End Property

    Public Property HorizontalAlignment As Object
        Get
            Return Format("HorizontalAlignment")
        End Get
        Set(ByVal value As Object)
            Format("HorizontalAlignment") = value
        End Set
    End Property

    Public Property NumberFormat As Object
        Get
            Return Format("NumberFormat")
        End Get
        Set(ByVal value As Object)
            Format("NumberFormat") = value
        End Set
    End Property

    Public ReadOnly Property Interior As New Interior(Me)
    Public ReadOnly Property Font As New Font(Me)

    Public ReadOnly Property Borders(ByVal Index As XlBordersIndex) As Border
        Get
            Return New Border(Me, Index)
        End Get
    End Property

    ''' <summary>
    ''' Only records AutoFit as a format in this stub; Excel changes the column widths or row
    ''' heights to fit the contents.
    ''' </summary>
    Public Function AutoFit() As Object
        Format("AutoFit") = True
        Return True
    End Function

End Class

Public Class Interior
    Private ReadOnly _Range As Range
    Friend Sub New(ByVal Range As Range)
        _Range = Range
    End Sub
    Public Property ColorIndex As Object
        Get
            Return _Range.Format("ColorIndex")
        End Get
        Set(ByVal value As Object)
            _Range.Format("ColorIndex") = value
        End Set
    End Property
End Class

Public Class Font
    Private ReadOnly _Range As Range
    Friend Sub New(ByVal Range As Range)
        _Range = Range
    End Sub
    Public Property Bold As Object
        Get
            Return _Range.Format("Bold")
        End Get
        Set(ByVal value As Object)
            _Range.Format("Bold") = value
        End Set
    End Property
End Class

Public Class Border
    Private ReadOnly _Range As Range
    Private ReadOnly _Index As XlBordersIndex
    Friend Sub New(ByVal Range As Range, ByVal Index As XlBordersIndex)
        _Range = Range
        _Index = Index
    End Sub
    Public Property LineStyle As Object
        Get
            Return _Range.Format(_Index.ToString & ".LineStyle")
        End Get
        Set(ByVal value As Object)
            _Range.Format(_Index.ToString & ".LineStyle") = value
        End Set
    End Property
    Public Property Weight As Object
        Get
            Return _Range.Format(_Index.ToString & ".Weight")
        End Get
        Set(ByVal value As Object)
            _Range.Format(_Index.ToString & ".Weight") = value
        End Set
    End Property
End Class

Public Enum XlPageOrientation
    xlPortrait = 1
    xlLandscape = 2
End Enum

Public Enum XlHAlign
    xlHAlignCenter = -4108
    xlHAlignLeft = -4131
    xlHAlignRight = -4152
End Enum

Public Enum XlBordersIndex
    xlEdgeLeft = 7
    xlEdgeTop = 8
    xlEdgeBottom = 9
    xlEdgeRight = 10
    xlInsideVertical = 11
    xlInsideHorizontal = 12
End Enum

Public Enum XlLineStyle
    xlContinuous = 1
End Enum

Public Enum XlBorderWeight
    xlThin = 2
End Enum
