' Runs obroLio.exe as a separate process and drives Converter directly to check start-up
' behaviour. The tests cover rejected arguments, a run without a licence, creating and reopening
' the application database, the lock that keeps a second Converter out, the licence check and the
' console layout of the protocol. Each test works in its own folder from NewFolder, so no state
' carries over between tests.
Imports System.IO
Imports obroLio

Public Class ObroLioStartTests
    <Fact>
    Public Sub WrongArgumentsShowTheUsage()
        ' An empty argument string and an unknown mode "FOO" (with a valid year and folder) must
        ' both be refused.
        For Each Arguments As String In {"", "FOO 2024 " & NewFolder()}
            Dim Result = RunObroLio(Arguments)
            ' Item1 is the process exit code and Item2 is the captured standard output from
            ' RunObroLio.
            Assert.Equal(255, Result.Item1)
            Assert.Contains("Die von Ihnen eingegebenen Parameter sind ungültig.", Result.Item2)
        Next
    End Sub

    <Fact>
    Public Sub StartWithoutLicenceCreatesTheDatabaseAndStops()
        Dim Folder As String = NewFolder()
        Dim Result = RunObroLio("GET 2024 " & Folder)
        Assert.Equal(0, Result.Item1)
        Assert.Contains("Die Lizenz ist leider ungültig.", Result.Item2)
        ' The database file already exists after a run that stopped at the licence check, so it is
        ' created before that check.
        Assert.True(File.Exists(Path.Combine(Folder, "DK11402-2-Database.xml")))
        ' This second file must be absent, because the run ends before it is written.
        Assert.False(File.Exists(Path.Combine(Folder, "DK11402-2.xml")))
    End Sub

    <Fact>
    Public Sub InitCreatesAUsableDatabaseAndReopensIt()
        Dim Folder As String = NewFolder()
        ' The first Init on an empty folder creates the database with default settings;
        ' Save(False) persists MandantenNr so the second Init can read it back.
        Using First As New Converter(Date.Today)
            First.Init(Folder)
            Assert.True(First.DataBaseCreated)
            Assert.Equal("", First.SettingsRow.SQLServerName)
            Assert.Equal(0, First.SettingsRow.DatevBeraterNr)
            Assert.False(First.SettingsRow.HoldData)
            First.SettingsRow.MandantenNr = 4711
            First.Save(False)
        End Using
        Using Second As New Converter(Date.Today)
            Second.Init(Folder)
            Assert.False(Second.DataBaseCreated)
            Assert.Equal(4711, Second.SettingsRow.MandantenNr)
        End Using
    End Sub

    <Fact>
    Public Sub ALockedDatabaseIsNotOpened()
        Dim Folder As String = NewFolder()
        ' Both converters are declared in one Using, so First still holds its lock while Second
        ' calls Init.
        Using First As New Converter(Date.Today), Second As New Converter(Date.Today)
            First.Init(Folder)
            Second.Init(Folder)
            ' The failed lock is written as the first protocol row instead of being thrown.
            Assert.Contains("Die Anwendungsdatenbank konnte nicht gesperrt werden.", Second.DataBase.tabProtocol(0).Text)
            ' The settings table stays empty in this case, so reading SettingsRow fails on its
            ' missing row.
            Assert.Throws(Of IndexOutOfRangeException)(Function() Second.SettingsRow)
        End Using
    End Sub

    <Fact>
    Public Sub CheckLicenceWithoutLicenceFails()
        Using Converter As New Converter(Date.Today)
            Converter.Init(NewFolder())
            Assert.False(Converter.CheckLicence())
            Dim Texts = Converter.DataBase.tabProtocol.Select(Function(Row) Row.Text).ToList
            ' StartsWith is used because the protocol rows can carry more text after these
            ' messages.
            Assert.Contains(Texts, Function(Text) Text.StartsWith("Es sind keine Lizenzinformationen vorhanden."))
            Assert.Contains(Texts, Function(Text) Text.StartsWith("Die Lizenz ist leider ungültig."))
        End Using
    End Sub

    <Fact>
    Public Sub ProtocolPrintsInItsLayout()
        Using Converter As New Converter(Date.Today)
            Converter.Init(NewFolder())
            ' This overload takes a booking id and a GUID; the call below has neither and prints 0
            ' in the id column.
            Converter.Protocol.AddLogEntry(17, "GUID-1", ProtocolStatus.StatusError, "Fehlertext")
            Converter.Protocol.AddLogEntry(ProtocolStatus.StatusOk, "Alles gut")
            Dim Output As New StringWriter
            Dim Before As TextWriter = Console.Out
            ' Output is redirected and then restored in Finally, so a failing assertion cannot
            ' leave Console.Out pointing at the StringWriter.
            Console.SetOut(Output)
            Try
                ' The return value is the number of entries written, here 2.
                Assert.Equal(2, Converter.Protocol.WriteErrorLogToConsole())
            Finally
                Console.SetOut(Before)
            End Try
            Dim Lines As String() = Output.ToString.Split({Environment.NewLine}, StringSplitOptions.None)
            ' The header columns are padded to fixed widths, so the assertion includes the
            ' trailing spaces.
            Assert.Equal("Typ     ELO_GUID            TabBookingID  ", Lines(0))
            Assert.Equal("Fehler  GUID-1              17", Lines(1))
            ' An entry's text goes on its own line below its type/GUID/id line.
            Assert.Equal("Fehlertext", Lines(2))
            ' The second entry's header only appears at index 6, so three lines lie between the
            ' first entry's text and it.
            Assert.Equal("OK                          0", Lines(6))
        End Using
    End Sub
End Class
