' Checks the VAT number given on the command line: CheckVat.exe <country code> <number>
Module Program
    Sub Main(args As String())
        Try
            Dim info = Miridor.Vat.VatInfo.Check(args(0), args(1))
            Console.WriteLine("CountryCode: " & info.CountryCode)
            Console.WriteLine("VatNumber:   " & info.VatNumber)
            Console.WriteLine("Valid:       " & info.Valid)
            Console.WriteLine("Name:        " & info.Name)
            Console.WriteLine("Address:     " & info.Address)
        Catch ex As Web.Services.Protocols.SoapException
            Console.WriteLine(ex.Message)
        End Try
    End Sub
End Module
