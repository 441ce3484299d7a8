Public Class MelriZaTests
    <Fact>
    Public Sub SetDomainIPActualizaEnPowerShell()
        Dim url As String = Servicio()
        Dim dir As String = Path.GetFullPath("../../../../006_MelriZa/src/bin/Debug/net48")
        Dim cfg As String = Path.Combine(Carpeta(), "MelriZa.config")
        ' Replacing the fixed address sends the module to this run's port.
        File.WriteAllText(cfg, File.ReadAllText(Path.Combine(dir, "MelriZa.dll.config")).Replace("http://127.0.0.1:8095/", url))
        Dim p As New Process()
        p.StartInfo = New ProcessStartInfo("pwsh", "-NoProfile -Command ""[AppDomain]::CurrentDomain.SetData('APP_CONFIG_FILE', '" & cfg & "'); Import-Module '" & dir & "/MelriZa.dll'; " &
                                           "Set-DomainIP -Dominio otra.example.com -ApiKey claveana -UserName ana -Ip 10.4.4.4; Set-DomainIP -Dominio otra.example.com -UserName ana -Ip 10.5.5.5""")
        p.StartInfo.UseShellExecute = False
        p.StartInfo.RedirectStandardOutput = True
        p.StartInfo.RedirectStandardError = True
        p.Start()
        Dim salida As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
        p.WaitForExit()
        Assert.Contains("Se ha actualizado correctamente el dominio otra.example.com", salida)
        Assert.Contains("No has introducido la clave API", salida)
        Assert.Contains("otra.example.com 10.4.4.4", Registro())
        Assert.DoesNotContain("10.5.5.5", Registro())
    End Sub
End Class
