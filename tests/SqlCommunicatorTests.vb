' Checks the SQL side of Converter against the single server that SqlServerFixture shares across
' the "SQL" collection. Rows inserted by one test stay in the database for the others, so each
' test uses its own ExportID or clears the table it inspects. NewConverter gives each test a fresh
' data folder, a fixed date of 1 January 2024 and settings that point at the fixture's server.
' Most tests go through Converter.SQLCommunicator or Converter.Protocol; the last one runs
' obroLio.exe itself.
Imports obroLio

''' <summary>
''' xUnit injects the shared fixture into the constructor and does not run tests of the same
''' collection in parallel with each other.
''' </summary>
<Collection("SQL")>
Public Class SqlCommunicatorTests
    Private ReadOnly _Sql As SqlServerFixture

    Public Sub New(ByVal Sql As SqlServerFixture)
        _Sql = Sql
    End Sub

    ''' <summary>
    ''' A test can pass a wrong password here; Configure stores it encrypted in the settings.
    ''' </summary>
    Private Function NewConverter(Optional ByVal Password As String = SqlServerFixture.PASSWORD) As Converter
        Dim Converter As New Converter(New Date(2024, 1, 1))
        Converter.Init(NewFolder())
        _Sql.Configure(Converter, Password)
        Return Converter
    End Function

    <Fact>
    Public Sub ConnectSucceedsWithTheRightPasswordOnly()
        Using Converter As Converter = NewConverter()
            Assert.True(Converter.SQLCommunicator.IsSQLAvailable)
            ' A successful connection must leave no protocol row.
            Assert.Equal(0, Converter.DataBase.tabProtocol.Count)
        End Using
        Using Converter As Converter = NewConverter("falsch")
            Assert.False(Converter.SQLCommunicator.IsSQLAvailable)
            Dim Text As String = Converter.DataBase.tabProtocol(0).Text
            Assert.Contains("Login failed for user", Text)
            ' The logged error shows the password masked as "*****" and never the password itself.
            Assert.Contains("Password=*****;", Text)
            Assert.DoesNotContain("falsch", Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetAllBookingsReadsTheUntransferredBookingsOfAnExport()
        ' READ-1 gets three rows: a NULL currency with a compact date, 'USD' with the non-compact
        ' date '2024-3-1', and a row already marked as transferred.
        _Sql.Execute("INSERT INTO tabBookings(ExportID, KreditorNR, Umsatz, WKZ, Aufwandskonto, BUSchluessel, Belegdatum, Belegfeld1, Buchungstext, BookingTransferredToDatev) VALUES " &
                     "('READ-1', 70001, 12.34, NULL, 4400, '0', '20240301', 'RE-1', 'Text 1', 0), " &
                     "('READ-1', 70002, 5, 'USD', 4400, '9', '2024-3-1', 'RE-2', 'Text 2', 0), " &
                     "('READ-1', 70003, 7, 'EUR', 4400, '0', '20240302', 'RE-3', 'Text 3', 1)")
        Using Converter As Converter = NewConverter()
            ' False comes from the rejected date of the second row, yet both untransferred rows
            ' are loaded; the transferred third row is skipped.
            Assert.False(Converter.SQLCommunicator.GetAllBookings("READ-1"))
            Dim Bookings = Converter.DataBase.tabBookings.OrderBy(Function(Row) Row.KreditorNR).ToList
            Assert.Equal(2, Bookings.Count)
            ' The NULL currency is read as "EUR".
            Assert.Equal("EUR", Bookings(0).WKZ)
            Assert.Equal(12.34D, Bookings(0).Umsatz)
            ' '20240301' is parsed as 1 March 2024.
            Assert.Equal(New Date(2024, 3, 1), Bookings(0).Belegdatum)
            Assert.Equal("USD", Bookings(1).WKZ)
            Assert.Contains("kein gültiges Rechnungsdatum", Converter.DataBase.tabProtocol.Last.Text)

            ' An ExportID with no rows also returns False and logs its own message.
            Assert.False(Converter.SQLCommunicator.GetAllBookings("UNBEKANNT"))
            Assert.Contains("Es wurden keine Buchungen zur ExportID: UNBEKANNT", Converter.DataBase.tabProtocol.Last.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SetTransferredToDatevMarksTheLoadedBookings()
        _Sql.Execute("INSERT INTO tabBookings(ExportID, KreditorNR, Umsatz, Belegdatum, BookingTransferredToDatev) VALUES ('MARK-1', 70001, 1, '20240301', 0)")
        Using Converter As Converter = NewConverter()
            Assert.True(Converter.SQLCommunicator.GetAllBookings("MARK-1"))
            ' Marking works on the bookings loaded just before for the same ExportID.
            Assert.True(Converter.SQLCommunicator.SetTransferredToDatev("MARK-1"))
        End Using
        ' The flag is read after the converter is disposed, so the update has reached the database
        ' itself.
        Assert.True(CBool(_Sql.Query("SELECT BookingTransferredToDatev FROM tabBookings WHERE ExportID = 'MARK-1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub WriteSQLTablesReplacesTheGetTables()
        ' This old creditor must be gone afterwards; Single() proves the table was replaced rather
        ' than appended to.
        _Sql.Execute("INSERT INTO tabCreditors(KreditorNr, Name) VALUES (1, 'Alt')")
        Using Converter As Converter = NewConverter()
            Converter.DataBase.tabCurrencies.AddtabCurrenciesRow("USD", "US-Dollar")
            Converter.DataBase.tabCreditors.AddtabCreditorsRow(70001, "Muster GmbH", "12345", "Musterstadt", "DE", "DE123", "Muster", "30 Tage")
            Converter.DataBase.tabImpersonalAccounts.AddtabImpersonalAccountsRow(4400, "Wareneingang", True)
            ' Account 4500 has the flag False and must not reach Aufwandskonten, so only 4400 is
            ' left there.
            Converter.DataBase.tabImpersonalAccounts.AddtabImpersonalAccountsRow(4500, "Nicht übertragen", False)
            Converter.SQLCommunicator.WriteSQLTables()
        End Using
        Assert.Equal("Muster GmbH", _Sql.Query("SELECT Name FROM tabCreditors").Rows.Cast(Of DataRow).Single()(0))
        Assert.Equal(4400, CInt(_Sql.Query("SELECT KontoNr FROM Aufwandskonten").Rows.Cast(Of DataRow).Single()(0)))
        Assert.Equal("USD", _Sql.Query("SELECT WKZ FROM tabCurrencies").Rows.Cast(Of DataRow).Single()(0))
    End Sub

    <Fact>
    Public Sub TheProtocolReachesTabProtocolWithItsClosingRow()
        ' The table is emptied because other tests in the collection write protocol rows to it
        ' too.
        _Sql.Execute("DELETE FROM tabProtocol")
        Using Converter As Converter = NewConverter()
            Converter.Protocol.AddLogEntry(3, "GUID-P", ProtocolStatus.StatusError, "Fehler der Buchung")
            Converter.Protocol.AddLogEntry(ProtocolStatus.StatusOk, "Hinweis")
            ' With one error entry among those written, the result is StatusError.
            Assert.Equal(ProtocolStatus.StatusError, Converter.Protocol.WriteErrorLogToSqlServer("PROT-1"))
        End Using
        ' All rows of one write share a TransferTimestamp, and the ExportID passed in is stored as
        ' ELO_GUID, so this finds every row of this write.
        Dim Rows = _Sql.Query("SELECT Status, BookingID, ELO_GUID, Text FROM tabProtocol WHERE TransferTimestamp IN (SELECT TransferTimestamp FROM tabProtocol WHERE ELO_GUID = 'PROT-1')").Rows.Cast(Of DataRow).ToList
        ' A closing row "Bearbeitung beendet" follows the logged entries in their order.
        Assert.Equal({"Fehler der Buchung", "Hinweis", "Bearbeitung beendet"}, Rows.Select(Function(Row) CStr(Row("Text"))).ToArray())
        ' The closing row carries status 1.
        Assert.Equal(1, CInt(Rows(2)("Status")))
        Assert.Equal(3, CInt(Rows(0)("BookingID")))
    End Sub

    <Fact>
    Public Sub ObroLioWritesItsProtocolToTheSqlServer()
        Dim Folder As String = NewFolder()
        Using Converter As New Converter(Date.Today)
            Converter.Init(Folder)
            ' The settings are saved to the folder so that the separately started obroLio.exe
            ' reaches the fixture's server.
            _Sql.Configure(Converter)
            Converter.Save(False)
        End Using
        Dim Result = RunObroLio("GET 2024 " & Folder)
        Assert.Equal(0, Result.Item1)
        Dim Texts = _Sql.Query("SELECT Text FROM tabProtocol").Rows.Cast(Of DataRow).Select(Function(Row) CStr(Row(0))).ToList
        ' The licence is missing, yet the protocol including its closing row still reaches
        ' tabProtocol.
        Assert.Contains(Texts, Function(Text) Text.StartsWith("Die Lizenz ist leider ungültig."))
        Assert.Contains("Bearbeitung beendet", Texts)
    End Sub
End Class
