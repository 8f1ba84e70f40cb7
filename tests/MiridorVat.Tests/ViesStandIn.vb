<Assembly: AssemblyFixture(GetType(Miridor.Vat.Tests.ViesStandIn))>

''' <summary>
''' Starts the VIES stand-in (stubs/Vies) on the URL that App.config gives the library, before the
''' tests, and ends it after them.
''' </summary>
Public NotInheritable Class ViesStandIn
    Implements IDisposable

    Private ReadOnly StandIn As Process

    Public Sub New()
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Vies.exe")
        Dim url = New Vies.checkVatService().Url
        StandIn = Process.Start(New ProcessStartInfo("mono", $"""{exe}"" {url}") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The stand-in writes its first line once it listens.
        StandIn.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StandIn.Kill()
        StandIn.Dispose()
    End Sub
End Class
