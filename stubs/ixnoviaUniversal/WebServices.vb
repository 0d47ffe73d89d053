' Stand-in for the maker's library ixnoviaUniversal: the licence web service. The licence server
' can't be had here, so this stand-in contacts nothing and always refuses.
Namespace Web

    Public Class WebServices
        Public Sub New(ByVal CustomerNo As Integer, ByVal SerialNo As String, ByVal Version As String, ByVal User As String,
                       ByVal Password As String, ByVal Proxy As System.Net.WebProxy, ByVal TimeOut As Integer)
        End Sub

        Public Function AuthentificateCustomer() As AuthentificateCustomerResult
            Throw New ApplicationException("Der Lizenzserver hat die Anfrage abgelehnt.")
        End Function

        Public Structure AuthentificateCustomerResult
            Public ServerDateTime As Date
            Public ValidToVersion As String
            Public UnKnown As Boolean
            Public ValidToDateExceeded As Boolean
            Public ValidToDate As Date
        End Structure
    End Class

End Namespace
