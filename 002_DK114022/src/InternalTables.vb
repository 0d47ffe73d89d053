' Shows each table of the converter's DataSet in a grid window. The constructor lists the table
' names alphabetically in the combo box. Each selection binds the chosen table to the grid and
' resizes it. The export button hands the bound grid to the Excel export.
Imports renbeZo
Friend Class InternalTables
    Private _Converter As Converter = Nothing
    '
    Friend Sub New(Converter As Converter)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        CenterToScreen()
        _Converter = Converter
        Dim TableNames As New List(Of String)
        For Each myTable As DataTable In _Converter.DataSet.Tables
            TableNames.Add(myTable.TableName)
        Next
        TableNames.Sort()
        cbxTables.ComboBox.DataSource = TableNames
    End Sub
    '
    Private Sub cbxTables_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTables.SelectedIndexChanged
        Me.DataGridView1.DataSource = _Converter.DataSet.Tables(cbxTables.SelectedItem.ToString())
        Me.DataGridView1.AutoResizeColumns()
        Me.DataGridView1.AutoResizeRows()
    End Sub
    '
    '
    Private Sub ToolStripButtonExportToExcel_Click(sender As Object, e As EventArgs) Handles ToolStripButtonExportToExcel.Click
        ' The grid has no data source until a table has been selected, so export is skipped before
        ' then; any export error is only shown in a message box.
        If Not (DataGridView1.DataSource Is Nothing) Then
            Try
                Universal.DataGridViewToExcel(DataGridView1, True)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
