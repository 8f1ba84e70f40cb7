''' <summary>
''' Runs VatInfo.Check against the configured VIES service: a German number comes back normalised
''' with the trader's name and address, another is reported invalid, and a non-member country
''' surfaces the service's SOAP fault unchanged.
''' </summary>
Public Class VatInfoTests
    <Fact>
    Public Sub Check_EchoesTheNormalisedNumberWithTheTradersDetails()
        ' Expects "de" and "123 456789" to become "DE" and "123456789".
        Dim info = VatInfo.Check("de", "123 456789")
        Assert.Equal("DE", info.CountryCode)
        Assert.Equal("123456789", info.VatNumber)
        Assert.True(info.Valid)
        Assert.Equal("Beispiel Handel GmbH", info.Name)
        Assert.Equal("Hauptstrasse 1, 10115 Berlin", info.Address)

        Assert.False(VatInfo.Check("DE", "999999999").Valid)

        ' The same call made directly also returns the requestDate.
        Dim valid = True, name As String = Nothing, address As String = Nothing
        Assert.Equal(Date.Today, New Vies.checkVatService().checkVat("DE", "999999999", valid, name, address))
        Assert.False(valid)
        Assert.Equal("---", name)
    End Sub

    <Fact>
    Public Sub Check_OfACountryThatIsNoMemberState_ThrowsTheFault()
        Dim fault = Assert.Throws(Of SoapException)(Function() VatInfo.Check("XX", "123456789"))
        Assert.Equal("INVALID_INPUT", fault.Message)
    End Sub
End Class
