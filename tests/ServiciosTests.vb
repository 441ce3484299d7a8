Imports GarsaNor

Public Class ServiciosTests
    <Fact>
    Public Sub UnInformeSeEnviaConSuClave()
        Servicio()
        ' Each report becomes a file under the informes folder, one field per line: a code, the
        ' contact, "Herramientas" and the text; passing True changes the code in the first line.
        Funciones.Acciones.Reportar("falla al iniciar", "ana@example.com")
        Funciones.Acciones.Reportar("falla del registrador", "luis@example.com", True)
        Dim informes = Directory.GetFiles(Path.Combine(Datos, "informes")).Select(Function(f) File.ReadAllLines(f)).ToList()
        Assert.Contains(informes, Function(i) i(0) = "518173" AndAlso i(1) = "ana@example.com" AndAlso i(2) = "Herramientas" AndAlso i(3) = "falla al iniciar")
        Assert.Contains(informes, Function(i) i(0) = "405452" AndAlso i(3) = "falla del registrador")
    End Sub

    <Fact>
    Public Sub LaConfiguracionSeSubeYSeBaja()
        Servicio()
        Dim d As String = Carpeta()
        Call New Objetos.Configuracion3(TelvoRo.TiempoActualizacion.Poco, True, False, False, "gl").Guardar(Path.Combine(d, "config.xml"))
        Call New Objetos.AlmacenClaves().Guardar(Path.Combine(d, "claves.xml"))
        ' Subir refuses before sending when the folder has no dominios.xml.
        Assert.Equal("ERROR : Archivo de dominios no encontrado.", Welronor.Sync.Subir("marta", "pss", d))
        Call New Objetos.AlmacenDominios().Guardar(Path.Combine(d, "dominios.xml"))

        Assert.False(Welronor.Sync.Registrado("marta"))
        Assert.Equal("OK", Welronor.Sync.Registrar("marta", "marta@example.com", "pss"))
        ' Registering an existing name fails, with a leading space in the message.
        Assert.Equal(" El usuario ya existe", Welronor.Sync.Registrar("marta", "otra@example.com", "x"))
        Assert.True(Welronor.Sync.Registrado("marta"))
        ' A wrong password is rejected for both upload and download, the latter giving Nothing.
        Assert.StartsWith("ERROR", Welronor.Sync.Subir("marta", "mala", d))
        Assert.Equal("OK", Welronor.Sync.Subir("marta", "pss", d))

        Assert.Null(Welronor.Sync.Bajar("marta", "mala"))
        Dim sp As syncsvc.SyncPack = Welronor.Sync.Bajar("marta", "pss")
        ' hosts holds the domains file's text as UTF-8 Base64, and the configuration comes back
        ' with Poco as 15 minutes.
        Assert.Equal(File.ReadAllText(Path.Combine(d, "dominios.xml")), Text.Encoding.UTF8.GetString(Convert.FromBase64String(sp.hosts)))
        Dim cfg As Objetos.Configuracion3 = Welronor.Sync.ObtenerCfg(sp)
        Assert.Equal("gl", cfg.Idioma)
        Assert.Equal(15, cfg.TiempoActualizacion)
        ' Putting the domains text in cfg makes ObtenerCfg return Nothing instead of throwing.
        sp.cfg = sp.hosts
        Assert.Null(Welronor.Sync.ObtenerCfg(sp))
    End Sub
End Class
