''' <summary>
''' Exports the visible columns of a DataGridView into a new Excel workbook through COM interop and
''' leaves Excel open for the user. It sets column alignments and number formats, writes a bold
''' shaded header row, and copies all data rows into a two-dimensional object array. That array is
''' written in one call starting at A2, after which the columns are auto-fitted and thin borders are
''' drawn around the used block. Errors in auto-fit or borders are ignored; any other error quits
''' the Excel instance without save prompts and is rethrown.
''' </summary>
Friend Class Universal

    'Helper-Funktionen für die Serviceklasse(n)
    Friend Shared Sub DataGridViewToExcel(ByVal Grid As System.Windows.Forms.DataGridView,
                                          ByVal LandScape As Boolean)
        ' Excel objects are held in locals declared outside the Try, so the Catch block can quit
        ' the instance if a later step fails.
        Dim app As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim rowIdx As Integer = 1
        Dim colIdx As Integer = 1
        Dim objData(,) As Object = Nothing

        Try
            ' The wait cursor is reset on both the success and the failure path.
            Cursor.Current = Cursors.WaitCursor

            ' CreateObject starts Excel by its ProgID, so Excel must be installed; only the first
            ' sheet of the new workbook is used.
            app = DirectCast(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
            wb = app.Workbooks.Add
            ws = DirectCast(wb.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)

            'Landscape?
            If LandScape = True Then
                ws.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape
            End If

            ' Excel column indices are 1-based and count only visible grid columns, so a hidden
            ' column leaves no gap: with grid columns A visible, B hidden and C visible, C lands
            ' in Excel column 2.
            colIdx = 1

            'Formate der einzelnen Spalten setzen
            For Each col As System.Windows.Forms.DataGridViewColumn In Grid.Columns
                ' Right alignment is the default; strings go left, booleans centred, and Double or
                ' Decimal columns get a two-decimal thousands format, while DateTime keeps right
                ' alignment and Excel's own format.
                If col.Visible = True Then
                    Dim xlbColumn As Microsoft.Office.Interop.Excel.Range = DirectCast(ws.Columns(colIdx), Microsoft.Office.Interop.Excel.Range)
                    xlbColumn.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight

                    Select Case col.ValueType.Name
                        Case "DateTime"
                        Case "String"
                            xlbColumn.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft
                        Case "Boolean"
                            xlbColumn.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                        Case "Double", "Decimal"
                            xlbColumn.NumberFormat = "###,###,##0.00"
                    End Select
                    colIdx += 1
                End If
            Next

            rowIdx = 1
            colIdx = 1
            'Collgeneration und Formatierung
            For Each col As System.Windows.Forms.DataGridViewColumn In Grid.Columns
                If col.Visible = True Then
                    Dim xlbCell As Microsoft.Office.Interop.Excel.Range = DirectCast(ws.Cells(rowIdx, colIdx), Microsoft.Office.Interop.Excel.Range)
                    Dim HeaderText As String = col.HeaderText
                    ' CR LF in a header becomes a single LF, which Excel shows as a line break
                    ' inside the cell.
                    HeaderText = HeaderText.Replace(Chr(13) & Chr(10), Chr(10))
                    xlbCell.Value = HeaderText
                    xlbCell.Interior.ColorIndex = 15
                    xlbCell.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                    xlbCell.Font.Bold = True

                    colIdx += 1
                End If
            Next

            ' The new-entry row at the end of an editable grid holds no data and is not exported.
            Dim DataRowCount As Integer = Grid.RowCount
            If Grid.NewRowIndex >= 0 Then DataRowCount -= 1
            ' With no data rows only the header is written, and Excel is shown without auto-fit or
            ' borders.
            If DataRowCount > 0 Then
                ' The array is 0-based while sheet rows are 1-based; array row 0 lands in sheet
                ' row 2, below the header.
                rowIdx = 0
                ' ReDim takes upper bounds, so the array has one row and one column more than the
                ' data; the Resize below writes only DataRowCount rows and ColumnCount columns of
                ' it.
                ReDim objData(DataRowCount, Grid.ColumnCount)

                '1. Schritt Daten in ein Hilfsarray kopieren
                For Each row As System.Windows.Forms.DataGridViewRow In Grid.Rows
                    If row.IsNewRow Then Continue For
                    colIdx = 0
                    For Each col As System.Windows.Forms.DataGridViewColumn In Grid.Columns
                        If col.Visible = True Then
                            ' EditedFormattedValue is the displayed value including uncommitted
                            ' edits, so each column type converts it back from its display form.
                            Dim cellval As Object = row.Cells(col.Index).EditedFormattedValue

                            Select Case col.ValueType.Name
                                Case "DateTime"
                                    If Not cellval Is Nothing Then objData(rowIdx, colIdx) = row.Cells(col.Index).EditedFormattedValue
                                ' Booleans become "x" for true and an empty string for false or
                                ' missing values.
                                Case "Boolean"
                                    objData(rowIdx, colIdx) = ""
                                    If cellval Is Nothing = False Then
                                        If System.Convert.ToBoolean(row.Cells(col.Index).EditedFormattedValue) = True Then objData(rowIdx, colIdx) = "x"
                                    End If

                                ' Blank or missing numbers become 0; non-blank text is parsed by
                                ' System.Convert using the current culture's number format.
                                Case "Decimal"
                                    objData(rowIdx, colIdx) = 0
                                    If Not cellval Is Nothing AndAlso cellval.ToString.Trim.Length > 0 Then objData(rowIdx, colIdx) = System.Convert.ToDecimal(row.Cells(col.Index).EditedFormattedValue)
                                Case "Double"
                                    objData(rowIdx, colIdx) = 0
                                    If Not cellval Is Nothing AndAlso cellval.ToString.Trim.Length > 0 Then objData(rowIdx, colIdx) = System.Convert.ToDouble(row.Cells(col.Index).EditedFormattedValue)
                                Case Else
                                    If Not cellval Is Nothing Then objData(rowIdx, colIdx) = row.Cells(col.Index).EditedFormattedValue
                            End Select

                            colIdx += 1
                        End If
                    Next
                    rowIdx += 1
                Next

                'In einem Rutsch in die Zellen schreiben
                ws.Range("A2").Resize(DataRowCount, Grid.ColumnCount).Value = objData

                colIdx = 1
                Try
                    For Each col As System.Windows.Forms.DataGridViewColumn In Grid.Columns
                        If col.Visible = True Then
                            DirectCast(ws.Columns(colIdx), Microsoft.Office.Interop.Excel.Range).AutoFit()
                            colIdx += 1
                        End If
                    Next
                    ' After the loop colIdx is one past the last visible column; stepping back
                    ' gives the last used column for the border range.
                    colIdx -= 1
                Catch ex As Exception
                    'Irgendein Fehler bei der automatischen Spaltenbreite -> ignorieren
                End Try

                ' The border block spans the header plus all data rows; for example, 5 data rows
                ' and 3 visible columns give A1:C6.
                rowIdx = DataRowCount + 1
                If rowIdx < 1 Then rowIdx = 1
                If colIdx < 1 Then colIdx = 1

                Try
                    With ws.Range(ws.Cells(1, 1), ws.Cells(rowIdx, colIdx))
                        With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        End With
                        With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        End With
                        With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        End With
                        With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeRight)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        End With
                        With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlInsideVertical)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        End With
                        With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlInsideHorizontal)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        End With
                    End With
                Catch ex As Exception
                    'Irgendein Fehler beim Setzen der Rahmen -> ignorieren
                End Try

            End If

            ' Excel is shown only after all data is written. The references are then dropped and
            ' GC.Collect is called, so the COM wrappers can be released while the user keeps Excel
            ' open.
            app.Visible = True
            wb.Activate()
            ws.Activate()
            Cursor.Current = Cursors.Default

            objData = Nothing
            ws = Nothing
            wb = Nothing
            app = Nothing
            GC.Collect()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' The Excel instance started here is ended, without asking to save.
            If app IsNot Nothing Then
                app.DisplayAlerts = False
                app.Quit()
            End If
            ws = Nothing
            wb = Nothing
            app = Nothing
            GC.Collect()

            'Fehler zurück ins aufrufende Programm werfen
            Throw (ex)
        End Try

    End Sub


End Class
