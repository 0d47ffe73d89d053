Imports ixnoviaUniversal
Imports System.Net

''' <summary>
''' The currencies a booking may carry (tabCurrencies) and their exchange rates.
''' </summary>
Friend Class Currencies
    Private _Converter As Converter = Nothing

    Friend Sub New(ByVal Converter As Converter)
        _Converter = Converter
    End Sub

    ''' <summary>
    ''' The codes of tabCurrencies, upper case and trimmed.
    ''' </summary>
    Friend ReadOnly Property NeededCurrencyCodes As List(Of String)
        Get
            Return (From Row As DataBase.tabCurrenciesRow In _Converter.DataBase.tabCurrencies
                    Where Not Row.IsWKZNull
                    Select Row.WKZ.ToUpper.Trim).ToList
        End Get
    End Property

    ''' <summary>
    ''' Gets the rates of each code; Nothing when they can't be had.
    ''' </summary>
    Friend Function DownloadCurrencyExChangeRates(ByVal CurrencyCodes As List(Of String), ByVal DataPath As String, ByVal Proxy As WebProxy) As Dictionary(Of String, ExchangeRates)
        Dim Result As New Dictionary(Of String, ExchangeRates)
        Try
            For Each Code As String In CurrencyCodes
                Result(Code) = New ExchangeRates(Code, DataPath, Proxy)
            Next
        Catch ex As Exception
            _Converter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Die Wechselkurse konnten nicht abgerufen werden. Details: " & ex.Message)
            Return Nothing
        End Try
        Return Result
    End Function
End Class
