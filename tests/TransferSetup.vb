' Builds a complete environment for one transfer test: a data folder, a tool folder, an export
' folder and an archive folder. The constructor copies KrExport.exe and KrStapV.exe into
' DatevFolder, writes master data CSV files for categories 16 and 20, creates the database with
' settings that point at the SQL fixture and these folders, and adds a USD exchange rate file.
' Transfer then reopens the saved folder in a new Converter and calls TransferData with the same
' command line Main would get, optionally returning the protocol texts.
Imports System.IO
Imports obroLio

''' <summary>
''' A data folder whose settings point at the SQL stand-in and at a DATEV folder that holds the
''' DATEV stand-ins and their master data (categories 16: creditors, 20: impersonal accounts).
''' </summary>
Friend Class TransferSetup
    ''' <summary>
    ''' Field initializers run before the constructor body, so all four folders exist before it uses
    ''' them, and each instance gets its own.
    ''' </summary>
    Friend ReadOnly DataFolder As String = NewFolder()
    Friend ReadOnly DatevFolder As String = NewFolder()
    Friend ReadOnly ExportFolder As String = NewFolder()
    Friend ReadOnly ArchiveFolder As String = NewFolder()

    Friend Sub New(ByVal Sql As SqlServerFixture, Optional ByVal Change As Action(Of DataBase.tabSettingsRow) = Nothing)
        For Each Tool As String In {"KrExport.exe", "KrStapV.exe"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Tool), Path.Combine(DatevFolder, Tool))
        Next
        ' Creditor 70001's name contains a semicolon and is therefore quoted; 80001 lies outside
        ' CreditorsFrom/CreditorsTo (70000–79999).
        File.WriteAllLines(Path.Combine(DatevFolder, "Stammdaten_16.csv"), {
            "Konto;Name;Kurzbezeichnung;PLZ;Ort;Land;UStIdNr;Zahlungsbedingung",
            "70001;""Muster; GmbH"";Muster;12345;Musterstadt;DE;DE123456789;30 Tage",
            "70002;Beispiel AG;Beispiel;54321;Beispielstadt;AT;ATU1234567;14 Tage",
            "80001;Außerhalb KG;Außerhalb;11111;Irgendwo;DE;DE999999999;sofort"})
        ' Account 12000 is above ImpersonalAccountsTo 9999 and longer than
        ' ImpersonalAccountsLength 4.
        File.WriteAllLines(Path.Combine(DatevFolder, "Stammdaten_20.csv"), {
            "Konto;Beschriftung", "4400;Wareneingang 19 %", "4500;Bürobedarf", "12000;Außerhalb"})
        Using Converter As New Converter(Date.Today)
            Converter.Init(DataFolder)
            Sql.Configure(Converter)
            With Converter.SettingsRow
                .DatevBeraterNr = 1001
                .MandantenNr = 4711
                .ExportPath = ExportFolder
                .DatevProgFolder = DatevFolder
                .ArchiveFolder = ArchiveFolder
                .DataCategoryCreditors = 16
                .FormatVersionCreditors = 5
                .CreditorsFrom = 70000
                .CreditorsTo = 79999
                .DataCategoryImpersonalAccounts = 20
                .FormatVersionImpersonalAccounts = 2
                .ImpersonalAccountsTo = 9999
                .ImpersonalAccountsLength = 4
                .DatevKrStapVTimeout = 60
            End With
            Converter.DataBase.tabCurrencies.AddtabCurrenciesRow("USD", "US-Dollar")
            ' Change runs after the defaults, so it can override any of them, and before Save, so
            ' its values are persisted.
            If Change IsNot Nothing Then Change(Converter.SettingsRow)
            Converter.Save(False)
        End Using
        ' Each line is date;rate for USD; the file is written straight into DataFolder after the
        ' database is saved.
        File.WriteAllLines(Path.Combine(DataFolder, "ExchangeRates_USD.txt"), {"2024-02-29;1.08", "2024-03-01;1.10"})
    End Sub

    Friend ReadOnly Property JournalFile As String
        Get
            ' This file is only a path inside DatevFolder; nothing here creates it.
            Return Path.Combine(DatevFolder, "KrStapV.journal")
        End Get
    End Property

    ''' <summary>
    ''' Opens the data folder and runs the transfer as obroLio's Main does after the licence check.
    ''' </summary>
    Friend Function Transfer(ByVal Mode As String, Optional ByVal ExportID As String = "", Optional ByVal Protocol As List(Of String) = Nothing) As Integer
        ' A fixed date keeps results independent of the day the test runs.
        Using Converter As New Converter(New Date(2024, 1, 1))
            Converter.Init(DataFolder)
            ' For example, Transfer("GET", "X") passes "GET 2024 <DataFolder> -EID X"; with no
            ' ExportID, the " -EID" part is left out.
            Dim Result As Integer = Converter.TransferData(Mode & " 2024 " & DataFolder & If(ExportID = "", "", " -EID " & ExportID), 2024, ExportID)
            ' The protocol texts are copied before the Using block disposes the converter.
            If Protocol IsNot Nothing Then Protocol.AddRange(Converter.DataBase.tabProtocol.Select(Function(Row) Row.Text))
            Return Result
        End Using
    End Function
End Class
