' Tests the settings validation, licence handling and internal-tools windows of DK11402_2 against
' a converter on a new empty folder. The settings tests bind one TextBox to a settings field and
' call Validate directly. The window tests show real forms while a ModalAnswerer answers or closes
' each modal box on a timer; the tests then check the texts it collected.
Imports System.IO
Imports DK11402_2

Public Class DK114022DialogTests
    Private Shared Function NewConverter() As Converter
        Dim Converter As New Converter
        Converter.Init(NewFolder())
        Return Converter
    End Function

    <Theory>
    <InlineData("DatevBeraterNr", "abc", 6)>
    <InlineData("MandantenNr", "999990001", 7)>
    <InlineData("SQLServerName", "", 8)>
    <InlineData("IxnoviaWebServicesTimeOut", "0", 41)>
    <InlineData("ProxyPort", "10000", 22)>
    <InlineData("ExportPath", "/gibt/es/nicht", 15)>
    <InlineData("DatevProgFolder", "", 40)>
    <InlineData("ArchiveFolder", "/", -1)>
    <InlineData("DMSAppShortCut", "ABCDEFGHIJK", 45)>
    Public Sub SettingsCheckTheBoundBoxes(ByVal Field As String, ByVal Value As String, ByVal Expected As Integer)
        ' Each row puts a value the validator should refuse into one bound field and expects its
        ' message ID. The exception is ArchiveFolder "/", an existing folder, which passes with
        ' -1.
        Using Converter As Converter = NewConverter(), Provider As New ErrorProvider, Box As New TextBox
            Box.DataBindings.Add("Text", Converter.Settings.SettingsRow, Field)
            Box.Text = Value
            Assert.Equal(Expected, Converter.Settings.Validate(Box, Provider, False).MessageID)
            ' A refused value must put the messenger's text for that ID on the box's error
            ' provider; -1 must leave the error empty.
            Assert.Equal(If(Expected < 0, "", Converter.Messenger.Message(Expected).Text), Provider.GetError(Box))
        End Using
    End Sub

    <Fact>
    Public Sub SettingsRefuseUnknownFields()
        Using Converter As Converter = NewConverter(), Box As New TextBox
            Box.DataBindings.Add("Text", Converter.Settings.SettingsRow, "HoldData")
            ' Validate has no rule for HoldData, so it throws instead of returning a result.
            Assert.Throws(Of ArgumentException)(Function() Converter.Settings.Validate(Box, Nothing, False))
        End Using
    End Sub

    <Fact>
    Public Sub TheLicenceDialogRefusesABadFileAndABadCode()
        Dim LicenceFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DK11402_2.lic")
        Dim BadFile As String = Path.Combine(NewFolder(), "Fremd.lic")
        File.WriteAllText(BadFile, "keine Lizenz")
        ' OrElse tries the text answer first, and it acts only on the dialog titled for the
        ' bridging code. Any other dialog falls through to the file answer, which acts only on a
        ' file dialog.
        Dim Answer As Func(Of Form, Boolean) = Function(Dialog) ModalAnswerer.EnterText("Temporäre Lizenzüberbrückung", "kein Code")(Dialog) OrElse
                                                                  ModalAnswerer.ChooseFile(BadFile)(Dialog)
        Using Converter As Converter = NewConverter(), Answerer As New ModalAnswerer(Answer), Dialog As New dlgLicenceInfo(Converter.Licence)
            Dialog.Show()
            Assert.Equal({"0", ""}, {Dialog.LabelCustomerNoInfo.Text, Dialog.LabelCustomerNameInfo.Text})
            Dialog.ToolStripButtonReadLicenceFile.PerformClick()
            ' The answerer closes the retry question with its last button, so no second attempt
            ' follows.
            Assert.Equal("Die Lizenz wurde nicht eingelesen. Die Lizenzdatei  enthält keine gültige Lizenz." & vbLf & "Möchten Sie es erneut versuchen?", Answerer.Messages.Single)
            ' ReadAllText needs the licence file to exist. A refused file must leave it empty and
            ' write no backup.
            Assert.Equal("", File.ReadAllText(LicenceFile))
            Assert.False(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DK11402_2Backup.lic")))
            Dialog.ToolStripButtonGetLicenceBridgingCode.PerformClick()
            Assert.Equal("Der Überbrückungscode ist ungültig.", Answerer.Messages.Last)
        End Using
    End Sub

    <Fact>
    Public Sub AMissingLicenceFileIsNotInstalled()
        Using Converter As Converter = NewConverter()
            Dim Result = Converter.Licence.GetNewLicence(Path.Combine(NewFolder(), "Fehlt.lic"))
            Assert.False(Result.LicenceIsValid)
            Assert.Equal(29, Result.MessageID)
        End Using
    End Sub

    <Fact>
    Public Sub InternalFunctionsHoldDataShowTheTablesAndExportThem()
        Using Converter As Converter = NewConverter(), Answerer As New ModalAnswerer, Functions As New InternalFunctions(Converter)
            Functions.HoldData.Checked = True
            Assert.True(Converter.Settings.SettingsRow.HoldData)
            Converter.Settings.SettingsRow.DatevBeraterNr = 1001
            Using Tables As New InternalTables(Converter)
                Tables.Show()
                Dim Names = Tables.cbxTables.Items.Cast(Of String).ToList
                Assert.Equal(Converter.DataSet.Tables.Cast(Of DataTable).Select(Function(Table) Table.TableName).OrderBy(Function(Name) Name), Names)
                Tables.cbxTables.SelectedItem = "tabSettings"
                Assert.Same(Converter.DataSet.tabSettings, Tables.DataGridView1.DataSource)
                ' Deleting first ensures the lines read later come from this click; File.Delete
                ' does nothing when the file is absent.
                File.Delete(Microsoft.Office.Interop.Excel.Application.OutputFile)
                Tables.ToolStripButtonExportToExcel.PerformClick()
            End Using
        End Using
        Dim Sheet As String() = File.ReadAllLines(Microsoft.Office.Interop.Excel.Application.OutputFile)
        Assert.StartsWith("DatevBeraterNr" & vbTab & "MandantenNr" & vbTab, Sheet(0))
        Assert.StartsWith("1001" & vbTab & "0" & vbTab, Sheet(1))
        ' Rows 1 and 2 are the header and the one settings row, so the border must span exactly
        ' the exported table.
        Assert.Contains("A1:AB2 xlEdgeLeft.LineStyle=xlContinuous", Sheet)

        Using Grid As New DataGridView
            Grid.Columns.Add(New DataGridViewTextBoxColumn With {.ValueType = GetType(Decimal)})
            Grid.Columns(0).DefaultCellStyle.Format = "C"
            Grid.Rows.Add(12.5D)
            Dim Running As Integer = Microsoft.Office.Interop.Excel.Application.Running.Count
            ' A currency-formatted Decimal column must make the export throw a FormatException or
            ' a subclass. The count check asserts that the failure leaves no extra Excel
            ' application running.
            Assert.ThrowsAny(Of FormatException)(Sub() Universal.DataGridViewToExcel(Grid, False))
            Assert.Equal(Running, Microsoft.Office.Interop.Excel.Application.Running.Count)
        End Using
    End Sub
End Class
