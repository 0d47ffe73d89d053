' Stand-in for the maker's library ixnoviaUniversal: exchange rates. The rate server can't be
' reached here, so a currency's daily rates are read from the file ExchangeRates_<code>.txt in the
' given folder, as if downloaded there: one line a day, "yyyy-MM-dd;rate;units" (units optional,
' default 1), the rate with a point as decimal separator.
Imports System.Globalization
Imports System.IO

Public Class ExchangeRates
    Private ReadOnly _CurrencyCode As String
    Private ReadOnly _Rates As New SortedDictionary(Of Date, GetCurrencyExChangeRateResult)

    Public Sub New(ByVal CurrencyCode As String, ByVal DataPath As String, ByVal Proxy As System.Net.WebProxy)
        _CurrencyCode = CurrencyCode.ToUpper.Trim
        Dim RateFile As String = Path.Combine(DataPath, "ExchangeRates_" & _CurrencyCode & ".txt")
        If Not File.Exists(RateFile) Then Exit Sub
        For Each Line As String In File.ReadAllLines(RateFile)
            Dim Fields As String() = Line.Split(";"c)
            If Fields.Length < 2 Then Continue For
            Dim Rate As New GetCurrencyExChangeRateResult With {
                .ExRate = Decimal.Parse(Fields(1).Trim, CultureInfo.InvariantCulture),
                .Dimension = If(Fields.Length > 2, Integer.Parse(Fields(2).Trim), 1)}
            _Rates(Date.ParseExact(Fields(0).Trim, "yyyy-MM-dd", CultureInfo.InvariantCulture)) = Rate
        Next
    End Sub

    ''' <summary>
    ''' The rate of the day, or of the last earlier day with a rate (weekends, holidays).
    ''' </summary>
    Public Function GetCurrencyExChangeRate(ByVal Day As Date) As GetCurrencyExChangeRateResult
        Dim Earlier = _Rates.Keys.Where(Function(RateDay) RateDay <= Day.Date).ToList
        If Earlier.Count = 0 Then Throw New ApplicationException("Für " & _CurrencyCode & " liegt zum " & Day.ToString("dd.MM.yyyy") & " kein Wechselkurs vor.")
        Return _Rates(Earlier.Max)
    End Function

    Public Structure GetCurrencyExChangeRateResult
        Public ExRate As Decimal
        Public Dimension As Integer
    End Structure
End Class
