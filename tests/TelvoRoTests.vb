Imports GarsaNor

Public Class TelvoRoTests
    Private Function Dominio(ByVal host As String, ByVal ip As String) As Objetos.Dominio
        Dim d As New Objetos.Dominio()
        d.CambiarHost(host) : d.CambiarIP(ip)
        Return d
    End Function

    ''' <summary>
    ''' Records the last Actualizado result; it relies on ActualizarSync raising the event before
    ''' returning, and otherwise gives Nothing.
    ''' </summary>
    Private Function Actualizar(ByVal d As Objetos.Dominio, ByVal k As Objetos.ApiKey) As Tuple(Of Boolean, String)
        Dim r As Tuple(Of Boolean, String) = Nothing
        Dim a As New ActualizartHost(d, k)
        AddHandler a.Actualizado, Sub(h As String, ok As Boolean, m As String) r = Tuple.Create(ok, m)
        a.ActualizarSync()
        Return r
    End Function

    <Fact>
    Public Sub UnDominioSeActualizaEnElServicio()
        Servicio()
        Dim r = Actualizar(Dominio("ana.example.com", "10.9.8.7"), New Objetos.ApiKey("claveana", "ana"))
        Assert.True(r.Item1, r.Item2)
        Assert.Contains("ana.example.com 10.9.8.7", Registro())
    End Sub

    <Fact>
    Public Sub ActualizarTomaLaIPPublicaYAvisaAlTerminar()
        Servicio()
        Dim d As Objetos.Dominio = Dominio("otra.example.com", Nothing)
        ' The event may arrive on another thread, so the test blocks on the reset event for up to
        ' ten seconds.
        Dim hecho As New Threading.ManualResetEvent(False)
        Dim ok As Boolean
        Dim a As New ActualizartHost(d, New Objetos.ApiKey("claveana", "ana"))
        AddHandler a.Actualizado, Sub(h As String, o As Boolean, m As String)
                                      ok = o
                                      hecho.Set()
                                  End Sub
        a.Actualizar()
        Assert.True(hecho.WaitOne(10000))
        Assert.True(ok)
        Assert.Equal("127.0.0.1", d.IP)
        Assert.Contains("otra.example.com 127.0.0.1", Registro())
    End Sub

    <Fact>
    Public Sub LosDatosMalosSeRechazanSinEnviar()
        Servicio()
        Dim antes As String = Registro()
        ' A missing key, a bare name without a domain, or an IP that is an error text are each
        ' rejected with their failure text; Host_Invalido carries the name.
        Assert.Equal(Tuple.Create(False, TelvoRo.Fallos.Datos_Incompletos), Actualizar(Dominio("ana.example.com", "10.0.0.1"), Nothing))
        Assert.Equal(Tuple.Create(False, TelvoRo.Fallos.Host_Invalido & "ana"), Actualizar(Dominio("ana", "10.0.0.1"), New Objetos.ApiKey("claveana", "ana")))
        Assert.Equal(Tuple.Create(False, TelvoRo.Fallos.IP_Invalida), Actualizar(Dominio("ana.example.com", "Sin conexión"), New Objetos.ApiKey("claveana", "ana")))
        ' An unchanged registry shows that none of them reached the service.
        Assert.Equal(antes, Registro())
    End Sub

    <Fact>
    Public Sub ElServicioRechazaUnaClaveMala()
        Servicio()
        ' The service's accounts give ana only ana.example.com and otra.example.com, so a wrong
        ' key or luis's domain is refused.
        Assert.Equal(Tuple.Create(False, TelvoRo.Fallos.Clave_Invalida), Actualizar(Dominio("ana.example.com", "10.0.0.2"), New Objetos.ApiKey("otra", "ana")))
        Assert.Equal(Tuple.Create(False, TelvoRo.Fallos.Host_Invalido & "luis.example.com"), Actualizar(Dominio("luis.example.com", "10.0.0.2"), New Objetos.ApiKey("claveana", "ana")))
    End Sub

    <Fact>
    Public Sub LaIPPublicaSeConsulta()
        Servicio()
        ' Both the Funciones and the root ObtenerIP return the address the service reports.
        Assert.Equal("127.0.0.1", Funciones.Acciones.ObtenerIP()(0))
        Assert.Equal("127.0.0.1", Acciones.ObtenerIP())
    End Sub
End Class
