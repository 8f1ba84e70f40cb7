Imports Miridor.Vat.Vies

Public Class CheckVatServiceTests
    ''' <summary>Makes the calls on a new client and waits for the checkVatCompleted event they raise.</summary>
    Private Shared Function CheckVatCompleted(calls As Action(Of checkVatService)) As checkVatCompletedEventArgs
        ' A new client per call keeps the completion handler limited to the calls made here.
        Dim service As New checkVatService
        Dim completed As New TaskCompletionSource(Of checkVatCompletedEventArgs)
        ' The handler is attached before the calls run, so a completion raised quickly is not
        ' missed.
        AddHandler service.checkVatCompleted, Sub(sender, e) completed.SetResult(e)
        calls(service)
        ' Wait returns False after 10000 ms, which fails the test instead of hanging when no
        ' completion is raised.
        Assert.True(completed.Task.Wait(10000))
        Return completed.Task.Result
    End Function

    <Fact>
    Public Sub CheckVatAsync_RaisesCompletedWithTheResponse()
        Dim args = CheckVatCompleted(Sub(service) service.checkVatAsync("nl", "854502130B01", "state"))
        Assert.Equal("state", args.UserState)
        Assert.Equal(Date.Today, args.Result)
        Assert.Equal("NL", args.countryCode)
        Assert.Equal("854502130B01", args.vatNumber)
        Assert.True(args.valid)
        Assert.Equal("Voorbeeld Levering B.V.", args.name)
        Assert.Equal("Kerkstraat 12, 1017 GA Amsterdam", args.address)
    End Sub

    <Fact>
    Public Sub CheckVatAsync_ReportsAFaultAsTheError()
        Dim args = CheckVatCompleted(Sub(service) service.checkVatAsync("XX", "123456789"))
        Assert.Equal("INVALID_INPUT", Assert.IsType(Of SoapException)(args.Error).Message)
        ' Reading a result property after an error throws, with the SoapException wrapped in a
        ' TargetInvocationException.
        Assert.Throws(Of Reflection.TargetInvocationException)(Function() args.valid)
    End Sub

    <Fact>
    Public Sub CancelAsync_ReportsTheCallCancelled()
        Dim args = CheckVatCompleted(Sub(service)
                                         service.checkVatAsync("DE", "123456789", "cancelled")
                                         ' The same user state passed to checkVatAsync identifies
                                         ' the pending call that is to be cancelled.
                                         service.CancelAsync("cancelled")
                                     End Sub)
        Assert.True(args.Cancelled)
        ' Result throws InvalidOperationException once Cancelled is True.
        Assert.Throws(Of InvalidOperationException)(Function() args.Result)
    End Sub

    <Fact>
    Public Sub CheckVatApprox_MatchesTheDetailsGiven()
        Dim traderName = " exemple COMMERCE sarl ", traderStreet = "1 Rue Fausse"
        Dim traderCompanyType As String = Nothing, traderPostcode As String = Nothing, traderCity As String = Nothing
        Dim valid As Boolean, traderAddress As String = Nothing, requestIdentifier As String = Nothing
        Dim nameMatch, companyTypeMatch, streetMatch, postcodeMatch, cityMatch As matchCode
        Dim nameSpecified, companyTypeSpecified, streetSpecified, postcodeSpecified, citySpecified As Boolean
        ' The trader details are passed ByRef and come back holding the registered values. The
        ' requester DE 123456789 is itself in the register, so there is no INVALID_REQUESTER_INFO
        ' fault and a request identifier is returned.
        Call New checkVatService().checkVatApprox("FR", "40303265045", traderName, traderCompanyType, traderStreet, traderPostcode, traderCity, "DE", "123456789",
            valid, traderAddress, nameMatch, nameSpecified, companyTypeMatch, companyTypeSpecified, streetMatch, streetSpecified,
            postcodeMatch, postcodeSpecified, cityMatch, citySpecified, requestIdentifier)
        Assert.True(valid)
        Assert.Equal("Exemple Commerce SARL", traderName)
        Assert.Equal("12 Rue de la Paix", traderStreet)
        Assert.Equal("75002", traderPostcode)
        Assert.Equal("12 Rue de la Paix, 75002 Paris", traderAddress)
        Assert.True(nameSpecified)
        Assert.Equal(matchCode.Item1, nameMatch)
        Assert.True(streetSpecified)
        Assert.Equal(matchCode.Item2, streetMatch)
        Assert.False(citySpecified)
        ' The identifier is a new random value on each call, so only its presence is checked.
        Assert.False(String.IsNullOrEmpty(requestIdentifier))
    End Sub

    <Fact>
    Public Sub CheckVatApproxAsync_RaisesCompletedWithTheResponse()
        Dim service As New checkVatService
        Dim completed As New TaskCompletionSource(Of checkVatApproxCompletedEventArgs)
        AddHandler service.checkVatApproxCompleted, Sub(sender, e) completed.SetResult(e)
        service.checkVatApproxAsync("el", "094014201", Nothing, "AE", Nothing, "99999", "athina", Nothing, Nothing)
        Assert.True(completed.Task.Wait(10000))
        Dim args = completed.Task.Result
        Assert.Equal(Date.Today, args.Result)
        Assert.Equal("EL", args.countryCode)
        Assert.True(args.valid)
        Assert.Equal("Paradeigma Emporiki AE", args.traderName)
        Assert.Equal("AE", args.traderCompanyType)
        Assert.Equal("Odos Ermou 5, 10563 Athina", args.traderAddress)
        Assert.False(args.traderNameMatchSpecified)
        Assert.True(args.traderCompanyTypeMatchSpecified)
        Assert.Equal(matchCode.Item1, args.traderCompanyTypeMatch)
        Assert.True(args.traderPostcodeMatchSpecified)
        Assert.Equal(matchCode.Item2, args.traderPostcodeMatch)
        Assert.True(args.traderCityMatchSpecified)
        Assert.Equal(matchCode.Item1, args.traderCityMatch)
        Assert.Null(args.requestIdentifier)
    End Sub

    <Fact>
    Public Sub Url_DropsDefaultCredentialsOnLeavingLocalhostUnlessSetExplicitly()
        Dim service As New checkVatService
        ' Only the property is set here, and no request is made, so the host under .invalid is
        ' never contacted. An explicit True survives the change of Url, as the second case checks.
        Assert.True(service.UseDefaultCredentials)
        service.Url = "http://vies.invalid/checkVatService"
        Assert.False(service.UseDefaultCredentials)

        service = New checkVatService With {.UseDefaultCredentials = True}
        service.Url = "http://vies.invalid/checkVatService"
        Assert.True(service.UseDefaultCredentials)
    End Sub
End Class
