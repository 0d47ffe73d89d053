' Runs the transfer in both directions against the shared SQL Server fixture. TransferSetup
' prepares folders and settings, and Transfer runs one mode and returns an exit code, optionally
' filling a protocol list. The tests then check the SQL tables through Column, the journal file
' and the export and archive folders. Here 0 means success, and 1 means incomplete settings, an
' unknown mode or an export already present. 2 means refused bookings, an unknown export ID or a
' timeout. -1 means a missing column or a zero account length.
Imports System.IO
Imports obroLio

<Collection("SQL")>
Public Class DatevTests
    Private ReadOnly _Sql As SqlServerFixture

    Public Sub New(ByVal Sql As SqlServerFixture)
        _Sql = Sql
    End Sub

    Private Function Column(ByVal Statement As String) As List(Of String)
        ' Only each row's first column is kept, as a string, so bit columns come back as "True" or
        ' "False".
        Return _Sql.Query(Statement).Rows.Cast(Of DataRow).Select(Function(Row) Convert.ToString(Row(0))).ToList
    End Function

    Private Sub InsertBooking(ByVal ExportID As String, ByVal Creditor As Integer, ByVal Amount As String, ByVal Currency As String, ByVal Day As String)
        ' Amount goes in unquoted and must be a SQL numeric literal such as "119.00"; Day is a
        ' quoted yyyyMMdd string. Belegfeld1, Buchungstext and BelegLink derive from the creditor
        ' number, so each row can be found in the journal.
        _Sql.Execute("INSERT INTO tabBookings(ExportID, KreditorNR, Umsatz, WKZ, Aufwandskonto, BUSchluessel, Belegdatum, Belegfeld1, Buchungstext, UStIDNr, Kostenstelle, Leistungsdatum, BelegLink, BookingTransferredToDatev) " &
                     "VALUES ('" & ExportID & "', " & Creditor & ", " & Amount & ", '" & Currency & "', 4400, '0', '" & Day & "', 'RE-" & Creditor & "', 'Rechnung " & Creditor & "', '', 'KST1', '', 'BELEG-" & Creditor & "', 0)")
    End Sub

    <Fact>
    Public Sub GetBringsTheMasterDataToTheSqlServer()
        Dim Setup As New TransferSetup(_Sql)
        Assert.Equal(0, Setup.Transfer("GET"))
        Assert.Equal({"70001", "70002"}, Column("SELECT KreditorNr FROM tabCreditors ORDER BY KreditorNr"))
        Assert.Equal("Muster; GmbH", Column("SELECT Name FROM tabCreditors WHERE KreditorNr = 70001").Single)
        Assert.Equal({"4400", "4500"}, Column("SELECT KontoNr FROM Aufwandskonten ORDER BY KontoNr"))
        Assert.Equal({"USD"}, Column("SELECT WKZ FROM tabCurrencies"))
        Using Converter As New Converter(Date.Today)
            Converter.Init(Setup.DataFolder)
            ' Without HoldData the local tables stay empty after GET. The second GET, with
            ' HoldData saved, keeps both creditors locally.
            Assert.Equal(0, Converter.DataBase.tabCreditors.Count)
            Converter.SettingsRow.HoldData = True
            Converter.Save(False)
        End Using
        Assert.Equal(0, Setup.Transfer("GET"))
        Using Converter As New Converter(Date.Today)
            Converter.Init(Setup.DataFolder)
            Assert.Equal(2, Converter.DataBase.tabCreditors.Count)
            Assert.True(Converter.DataBase.tabImpersonalAccounts.All(Function(Row) Row.TransferToDatev))
        End Using
    End Sub

    <Fact>
    Public Sub GetStopsAtAMissingMappedColumn()
        Dim Setup As New TransferSetup(_Sql)
        ' The header lacks the Kurzbezeichnung column, which GET requires, so the run stops with
        ' -1.
        File.WriteAllLines(Path.Combine(Setup.DatevFolder, "Stammdaten_16.csv"), {"Konto;Name;PLZ;Ort;Land", "70001;Muster GmbH;12345;Musterstadt;DE"})
        Dim Protocol As New List(Of String)
        Assert.Equal(-1, Setup.Transfer("GET", Protocol:=Protocol))
        Assert.Contains(Protocol, Function(Text) Text.EndsWith("fehlt die Spalte Kurzbezeichnung."))
    End Sub

    <Fact>
    Public Sub SetHandsTheBookingsToDatevAndMarksThem()
        Dim Setup As New TransferSetup(_Sql)
        InsertBooking("SET-1", 70001, "119.00", "EUR", "20240304")
        InsertBooking("SET-1", 70002, "110.00", "USD", "20240304")
        Assert.Equal(0, Setup.Transfer("SET", "SET-1"))

        Dim Journal As String() = File.ReadAllLines(Setup.JournalFile)
        Assert.EndsWith(";1001;4711;2024;SET-1.csv", Journal(0))
        Assert.Contains("119.00;;;70001;4400;0;20240304;""RE-70001"";""Rechnung 70001"";"""";""KST1"";;""""""BELEG-70001""""""", Journal)
        ' The USD booking appears converted: 110.00 / 1.10 = 100.00, followed by the currency and
        ' rate. The EUR line leaves both fields empty.
        Assert.Contains(Journal, Function(Line) Line.StartsWith("100.00;USD;1.10;70002;"))
        Assert.Equal({"True", "True"}, Column("SELECT BookingTransferredToDatev FROM tabBookings WHERE ExportID = 'SET-1'"))
        Assert.True(File.Exists(Path.Combine(Setup.ArchiveFolder, "SET-1.csv")))
        Assert.False(File.Exists(Path.Combine(Setup.ExportFolder, "SET-1.csv")))

        ' After the flags are reset, the second run must report the export as already present and
        ' return 1. It must also mark the bookings again and add no second header line to the
        ' journal.
        _Sql.Execute("UPDATE tabBookings SET BookingTransferredToDatev = 0 WHERE ExportID = 'SET-1'")
        Dim Protocol As New List(Of String)
        Assert.Equal(1, Setup.Transfer("SET", "SET-1", Protocol))
        Assert.Contains(Protocol, Function(Text) Text.Contains("ist in Datev bereits vorhanden"))
        Assert.Equal({"True", "True"}, Column("SELECT BookingTransferredToDatev FROM tabBookings WHERE ExportID = 'SET-1'"))
        Assert.Single(File.ReadAllLines(Setup.JournalFile).Where(Function(Line) Line.StartsWith("#")))
    End Sub

    <Fact>
    Public Sub SetRefusesFaultyBookingsAndUnknownExports()
        Dim Setup As New TransferSetup(_Sql)
        InsertBooking("SET-2", 70001, "0", "EUR", "20240304")
        Dim Protocol As New List(Of String)
        ' One zero amount refuses the whole export: no journal is written and the flag stays
        ' False.
        Assert.Equal(2, Setup.Transfer("SET", "SET-2", Protocol))
        Assert.Contains(Protocol, Function(Text) Text.Contains("Der Betrag ist 0,00."))
        Assert.Contains("Wegen fehlerhafter Buchungssätze wurden keine Buchungen übertragen. Bitte überprüfen Sie das Fehlerprotokoll.", Protocol)
        Assert.False(File.Exists(Setup.JournalFile))
        Assert.Equal({"False"}, Column("SELECT BookingTransferredToDatev FROM tabBookings WHERE ExportID = 'SET-2'"))

        Protocol.Clear()
        Assert.Equal(2, Setup.Transfer("SET", "SET-UNBEKANNT", Protocol))
        Assert.Contains("Es wurden keine Buchungen zur ExportID: SET-UNBEKANNT aus der SQL-Tabelle abgerufen.", Protocol)
    End Sub

    <Fact>
    Public Sub SetEndsKrStapVAfterItsTimeout()
        Dim Setup As New TransferSetup(_Sql, Sub(Settings) Settings.DatevKrStapVTimeout = 1)
        InsertBooking("SET-3", 70001, "10.00", "EUR", "20240304")
        Dim Protocol As New List(Of String)
        ' With KrStapV.lock in the folder, the run is expected to hit the 1-second timeout and
        ' leave the booking unmarked.
        File.WriteAllText(Path.Combine(Setup.DatevFolder, "KrStapV.lock"), "")
        Assert.Equal(2, Setup.Transfer("SET", "SET-3", Protocol))
        Assert.Contains("KrStapV.exe wurde nach 1 Sekunden abgebrochen.", Protocol)
        Assert.Equal({"False"}, Column("SELECT BookingTransferredToDatev FROM tabBookings WHERE ExportID = 'SET-3'"))
    End Sub

    <Fact>
    Public Sub TransferDataReportsItsExitCodes()
        Dim Setup As New TransferSetup(_Sql, Sub(Settings) Settings.ImpersonalAccountsLength = 0)
        ' SET-4 has no bookings, which would give 2, so -1 shows that the zero account length is
        ' refused first.
        Assert.Equal(-1, Setup.Transfer("SET", "SET-4"))
        Assert.Equal(1, Setup.Transfer("NONE"))
        Dim Incomplete As New TransferSetup(_Sql, Sub(Settings) Settings.DatevBeraterNr = 0)
        Dim Protocol As New List(Of String)
        Assert.Equal(1, Incomplete.Transfer("GET", Protocol:=Protocol))
        Assert.Contains("Die Datev-Beraternummer muss angegeben werden. Öffnen Sie hierfür das Programm DK 11402-2.", Protocol)
        Assert.Equal(1, New TransferSetup(_Sql, Sub(Settings) Settings.SQLServerLogin = "").Transfer("GET"))
    End Sub
End Class
