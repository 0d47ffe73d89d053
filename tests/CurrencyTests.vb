' Checks how ValidateBookings converts a foreign-currency booking to euros and when it refuses
' one. NewConverter gives each test a fresh folder with two known currencies but a rate file only
' for USD. AddBooking adds one fixed invoice in a chosen currency and on a chosen date.
' ValidateBookings returns False when it accepts and True when it logs a refusal.
Imports System.IO
Imports obroLio

Public Class CurrencyTests
    ''' <summary>
    ''' A converter with USD and JPY in tabCurrencies and USD rates for 29 Feb and 1 Mar 2024.
    ''' </summary>
    Private Shared Function NewConverter() As Converter
        Dim Converter As New Converter(New Date(2024, 1, 1))
        Dim Folder As String = NewFolder()
        Converter.Init(Folder)
        Converter.SettingsRow.ImpersonalAccountsLength = 4
        Converter.DataBase.tabCurrencies.AddtabCurrenciesRow("USD", "US-Dollar")
        Converter.DataBase.tabCurrencies.AddtabCurrenciesRow("JPY", "Yen")
        ' Only USD gets a rate file, so JPY is known but has no rate. There is also no rate after
        ' 1 Mar 2024, which the first test relies on.
        File.WriteAllLines(Path.Combine(Folder, "ExchangeRates_USD.txt"), {"2024-02-29;1.08", "2024-03-01;1.10"})
        Return Converter
    End Function

    Private Shared Function AddBooking(ByVal Converter As Converter, ByVal ID As Integer, ByVal Currency As String, ByVal Day As Date) As DataBase.tabBookingsRow
        Dim Booking As DataBase.tabBookingsRow = Converter.DataBase.tabBookings.NewtabBookingsRow
        Booking.ID = ID
        Booking.ExportID = "CUR-1"
        Booking.KreditorNR = 70001
        Booking.Aufwandskonto = 4400
        Booking.BUSchluessel = "0"
        Booking.Umsatz = 110.0D
        Booking.WKZ = Currency
        Booking.Belegdatum = Day
        Booking.Belegfeld1 = "RE-" & ID
        Booking.Buchungstext = "Rechnung"
        Booking.Kostenstelle = ""
        Converter.DataBase.tabBookings.AddtabBookingsRow(Booking)
        Return Booking
    End Function

    <Fact>
    Public Sub AForeignAmountIsConvertedAtTheRateOfItsDay()
        Using Converter As Converter = NewConverter()
            ' "usd" is lower case and 3 Mar 2024 has no rate line. The currency must still match,
            ' and the latest earlier rate, 1.10 of 1 Mar, is used: 110 / 1.10 = 100. The code
            ' stays as entered.
            Dim Booking As DataBase.tabBookingsRow = AddBooking(Converter, 1, "usd", New Date(2024, 3, 3))
            Assert.False(Converter.Validator.ValidateBookings())
            Assert.Equal(100D, Booking.ExchangedEURAmount)
            Assert.Equal("usd", Booking.ForeignCurrencyCode)
            Assert.Equal(1.1D, Booking.CurrencyExchangeRate)
        End Using
    End Sub

    <Theory>
    <InlineData("CHF", False, "Der Buchungssatz enthält eine unbekannte Währung: CHF")>
    <InlineData("USD", True, "Eine Rechnung mit Fremdwährung darf nicht vom aktuellen Tag stammen")>
    <InlineData("JPY", False, "Der Wechselkurs konnte nicht abgerufen werden.")>
    Public Sub BookingsWithoutUsableRatesAreRefused(ByVal Currency As String, ByVal ToDay As Boolean, ByVal Expected As String)
        Using Converter As Converter = NewConverter()
            ' Apart from the today row the date is 1 Mar 2024, which has a USD rate, so each row
            ' fails for one reason and the protocol holds a single entry.
            AddBooking(Converter, 1, Currency, If(ToDay, Date.Today, New Date(2024, 3, 1)))
            Assert.True(Converter.Validator.ValidateBookings())
            Assert.Contains(Expected, Converter.DataBase.tabProtocol.Single.Text)
        End Using
    End Sub
End Class
