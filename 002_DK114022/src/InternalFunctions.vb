''' <summary>
''' Opens the internal table dialog and keeps the HoldData checkbox in step with the converter's
''' settings row, writing every toggle straight into that row.
''' </summary>
Friend Class InternalFunctions
    Private _Converter As Converter = Nothing

    Friend Sub New(ByVal Converter As Converter)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _Converter = Converter
        Me.CenterToScreen()
        ' Because the handler is wired through Handles, this assignment fires CheckedChanged when
        ' the value differs, which writes the same value back and accepts it.
        HoldData.Checked = _Converter.Settings.SettingsRow.HoldData
    End Sub

    Private Sub ButtonDataSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDataSet.Click
        Dim DataSetForm As New InternalTables(_Converter)
        DataSetForm.ShowDialog()
        DataSetForm.Close()
        DataSetForm.Dispose()
        ' Marks the edits made in the table dialog as the converter data set's unchanged baseline.
        _Converter.DataSet.AcceptChanges()
    End Sub

    Private Sub HoldData_CheckedChanged(sender As Object, e As EventArgs) Handles HoldData.CheckedChanged
        _Converter.Settings.SettingsRow.HoldData = HoldData.Checked
        _Converter.Settings.SettingsRow.AcceptChanges()
    End Sub

End Class
