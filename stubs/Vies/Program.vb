' Stand-in for the EU's VIES checkVat SOAP service, which can't be reached from here: a small HttpListener
' program that answers the checkVat and checkVatApprox requests sent by src/Vies/Reference.vb (SOAP 1.1,
' document/literal, wrapped) from the traders in register.txt beside it.
' Usage: mono Vies.exe [url]; it runs until it is ended.
Module Program
    ''' <summary>
    ''' Unlike the real service, every answer comes from register.txt, keyed by country code plus
    ''' number with spaces and dots removed. Requests are handled one at a time on the thread that
    ''' runs Main, so a slow caller holds up all the others.
    ''' </summary>
    ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ReadOnly Types As XNamespace = "urn:ec.europa.eu:taxud:vies:services:checkVat:types"
    ReadOnly MemberStates As String() = "AT BE BG CY CZ DE DK EE EL ES FI FR HR HU IE IT LT LU LV MT NL PL PT RO SE SI SK XI".Split(" "c)
    ReadOnly Register As New Dictionary(Of String, String())

    Sub Main(args As String())
        Dim url = If(args.Length > 0, args(0), "http://localhost:8733/checkVatService")
        For Each line In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "register.txt"))
            If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
            Dim trader = line.Split("|"c)
            Register(trader(0) & trader(1)) = trader
        Next
        Dim listener As New HttpListener
        listener.Prefixes.Add(url.TrimEnd("/"c) & "/")
        listener.Start()
        Console.WriteLine("VIES stand-in listening on " & url)
        Do
            Dim context = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                ' A caller that cancelled has closed its connection; the stand-in goes on.
                Console.Error.WriteLine(ex.Message)
            Finally
                context.Response.Close()
            End Try
        Loop
    End Sub

    Sub Answer(context As HttpListenerContext)
        Dim request = XDocument.Load(context.Request.InputStream).Root.Element(Soap + "Body").Elements().First()
        Dim value = Function(name As String) If(CStr(request.Element(Types + name)), "").Trim()
        Dim countryCode = value("countryCode").ToUpperInvariant()
        Dim vatNumber = Number(value("vatNumber"))
        Dim requester = value("requesterCountryCode").ToUpperInvariant() & Number(value("requesterVatNumber"))
        Dim trader As String() = Nothing
        Register.TryGetValue(countryCode & vatNumber, trader)
        Dim content As XElement
        Dim echoed = {New XElement(Types + "countryCode", countryCode), New XElement(Types + "vatNumber", vatNumber),
            New XElement(Types + "requestDate", Date.Today.ToString("yyyy-MM-dd")), New XElement(Types + "valid", trader IsNot Nothing)}
        If Not MemberStates.Contains(countryCode) OrElse Not Regex.IsMatch(vatNumber, "^[A-Za-z0-9]{2,12}$") Then
            content = Fault("INVALID_INPUT")
        ElseIf request.Name.LocalName = "checkVat" Then
            content = New XElement(Types + "checkVatResponse", echoed,
                New XElement(Types + "name", If(trader Is Nothing, "---", trader(2))),
                New XElement(Types + "address", If(trader Is Nothing, "---", Address(trader))))
        ElseIf requester <> "" AndAlso Not Register.ContainsKey(requester) Then
            content = Fault("INVALID_REQUESTER_INFO")
        Else
            Dim detail = Function(name As String, index As Integer) New XElement(Types + name, trader(index))
            Dim match = Function(name As String, index As Integer) If(value(name) = "", Nothing,
                New XElement(Types + (name & "Match"), If(String.Equals(value(name), trader(index).Trim(), StringComparison.OrdinalIgnoreCase), "1", "2")))
            content = New XElement(Types + "checkVatApproxResponse", echoed,
                If(trader Is Nothing, Nothing, {
                    detail("traderName", 2), detail("traderCompanyType", 3), New XElement(Types + "traderAddress", Address(trader)),
                    detail("traderStreet", 4), detail("traderPostcode", 5), detail("traderCity", 6),
                    match("traderName", 2), match("traderCompanyType", 3), match("traderStreet", 4), match("traderPostcode", 5), match("traderCity", 6)}),
                If(requester = "", Nothing, New XElement(Types + "requestIdentifier", Guid.NewGuid().ToString("N").ToUpperInvariant())))
        End If
        Dim envelope As New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName), New XElement(Soap + "Body", content))
        Dim bytes = New UTF8Encoding(False).GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.StatusCode = If(content.Name = Soap + "Fault", 500, 200)
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub

    Function Number(given As String) As String
        Return given.Replace(" ", "").Replace(".", "")
    End Function

    Function Address(trader As String()) As String
        Return trader(4) & ", " & trader(5) & " " & trader(6)
    End Function

    Function Fault(faultString As String) As XElement
        Return New XElement(Soap + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", faultString), New XElement("detail"))
    End Function
End Module
