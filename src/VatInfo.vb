''' <summary>
''' Checks a VAT number against the remote checkVat service. The shared Check function builds an
''' instance from the country code and number, then calls the private Check, which passes the
''' properties ByRef to the service proxy. The proxy's answer overwrites CountryCode and VatNumber
''' and fills Valid, Name and Address, and the request date it returns is discarded.
''' </summary>
Public Class VatInfo
    Public Property CountryCode As String
    Public Property VatNumber As String
    Public Property Valid As Boolean = False
    Public Property Name As String
    Public Property Address As String
    Private Svc As New Vies.checkVatService
    
    Private Sub New(countryCode As String, vatNumber As String)
        Me.CountryCode = countryCode
        Me.VatNumber = vatNumber
    End Sub
    
    Public Shared Function Check(countryCode As String, vatNumber As String) As VatInfo
        Dim CheckedVatInfo As VatInfo
        CheckedVatInfo = New VatInfo(countryCode, vatNumber)
        CheckedVatInfo.Check()
        Return CheckedVatInfo
    End Function
    
    Private Sub Check()
        Svc.checkVat(Me.CountryCode, Me.VatNumber, Me.Valid, Me.Name, Me.Address)
    End Sub
End Class
