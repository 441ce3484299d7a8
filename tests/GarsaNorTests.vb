Imports GarsaNor

''' <summary>
''' Each store is written to a fresh temporary folder and read back through the path-taking
''' constructors, so the checks cover what the files hold rather than objects in memory.
''' </summary>
Public Class AlmacenesTests
    <Fact>
    Public Sub DominiosYClavesSeGuardanYCargan()
        Dim d As String = Carpeta()
        Dim clave As New Objetos.ApiKey("secreta", "ana")
        Dim dom As New Objetos.Dominio()
        dom.CambiarHost("ana.example.com") : dom.CambiarIP("10.1.2.3") : dom.Habilitar(True)
        ' The domain keeps only the key's identifier; the key itself is found again through the
        ' separate keys store.
        dom.AsignarCredenciales(clave)
        ' Call lets a New expression start a statement; the collection initializer adds the key
        ' before Guardar writes the file.
        Call New Objetos.AlmacenClaves() From {clave}.Guardar(Path.Combine(d, "claves.xml"))
        Call New Objetos.AlmacenDominios(dom).Guardar(Path.Combine(d, "dominios.xml"))

        Dim doms As New Objetos.AlmacenDominios(Path.Combine(d, "dominios.xml"))
        Dim claves As New Objetos.AlmacenClaves(Path.Combine(d, "claves.xml"))
        Dim leido As Objetos.Dominio = doms.Obtener("ana.example.com")
        Assert.Equal("10.1.2.3", leido.IP)
        Assert.True(leido.Habilitado)
        Assert.Equal("secreta", claves.Obtener(leido.CredencialesID).Clave)
        Assert.Equal("ana", claves.Obtener(leido.CredencialesID).UserName)
        ' Unknown host names and identifiers give Nothing rather than throwing.
        Assert.Null(doms.Obtener("otro.example.com"))
        Assert.Null(claves.Obtener("x"))
    End Sub

    ''' <summary>
    ''' The same round trip through the types of the GarsaNor root namespace.
    ''' </summary>
    <Fact>
    Public Sub LasClasesRaizSeGuardanYCargan()
        Dim d As String = Carpeta()
        Dim clave As New ApiKey("secreta", "luis")
        Dim dom As New Dominio()
        dom.CambiarHost("luis.example.com") : dom.AsignarCredenciales(clave)
        Call New AlmacenClaves() From {clave}.Guardar(Path.Combine(d, "claves.xml"))
        Call New AlmacenDominios(dom).Guardar(Path.Combine(d, "dominios.xml"))

        Dim leido As Dominio = New AlmacenDominios(Path.Combine(d, "dominios.xml")).Obtener("luis.example.com")
        Assert.Equal("secreta", New AlmacenClaves(Path.Combine(d, "claves.xml")).Obtener(leido.CredencialesID).Clave)
    End Sub
End Class

Public Class ConfiguracionTests
    <Fact>
    Public Sub SinArchivoDaLosValoresPorDefecto()
        Dim ruta As String = Path.Combine(Carpeta(), "config.xml")
        ' With no file the settings fall back to defaults, and loading alone does not create the
        ' file.
        Dim c As New Config.Configuracion(ruta)
        Assert.Equal("es", c.Idioma)
        Assert.Equal("Nunca", c.UltimaActualizacionDeHosts)
        Assert.False(File.Exists(ruta))
        ' Configuracion3 gives the same default for the last hosts update.
        Assert.Equal("Nunca", New Objetos.Configuracion3(ruta).UltimaActualizacionDeHosts)
    End Sub

    <Fact>
    Public Sub UnaVersion2SeActualizaConSuIdioma()
        Dim ruta As String = Path.Combine(Carpeta(), "config.xml")
        ' A version 2 file read by Configuracion keeps its language, turns Poco into 15 minutes
        ' and is rewritten with a Configuracion root element.
        Call New Config.Configuracion2(TiempoActualizacion.Poco, True, False, True, "de").Guardar(ruta)
        Dim c As New Config.Configuracion(ruta)
        Assert.Equal("de", c.Idioma)
        Assert.Equal(15, c.TiempoActualizacion)
        Assert.True(c.IniciarConWindows)
        Assert.Contains("<Configuracion ", File.ReadAllText(ruta))

        Dim ruta2 As String = Path.Combine(Carpeta(), "config.xml")
        ' Likewise a version 2 file from Objetos is rewritten as Configuracion3 on reading, with
        ' Medio giving 30 minutes.
        Call New Objetos.Configuracion2(TelvoRo.TiempoActualizacion.Medio, False, True, False, "fr").Guardar(ruta2)
        Dim c3 As New Objetos.Configuracion3(ruta2)
        Assert.Equal("fr", c3.Idioma)
        Assert.Equal(30, c3.TiempoActualizacion)
        Assert.Contains("<Configuracion3", File.ReadAllText(ruta2))
    End Sub

    <Fact>
    Public Sub UnaVersion1SeActualizaEnEspañol()
        Dim ruta As String = Path.Combine(Carpeta(), "config.xml")
        ' Version 1 has no language, so the upgrade sets "es"; Maximo gives 60 minutes.
        Call New Config.Configuracion1(TiempoActualizacion.Maximo, False, True, False).Guardar(ruta)
        Dim c As New Config.Configuracion(ruta)
        Assert.Equal(60, c.TiempoActualizacion)
        Assert.True(c.IniciarMinimizado)
        Assert.Equal("es", c.Idioma)
        ' A second load reads the rewritten file and must give the same interval.
        Assert.Equal(60, New Config.Configuracion(ruta).TiempoActualizacion)
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoEsConfiguracionNoDesbordaLaPila()
        ' Loading a domains store as configuration must return with an interval of 0 rather than
        ' overflowing the stack.
        Dim ruta As String = Path.Combine(Carpeta(), "dominios.xml")
        Call New Objetos.AlmacenDominios().Guardar(ruta)
        Dim c As New Config.Configuracion(ruta)
        Assert.Equal(0, c.TiempoActualizacion)
    End Sub

    <Fact>
    Public Sub SeGuardaYSeVuelveALeer()
        Dim ruta As String = Path.Combine(Carpeta(), "config.xml")
        ' The fourth argument is expected back as ActualizarAlIniciar, and the last two as the
        ' window position 40, 50.
        Dim c As New Config.Configuracion(TiempoActualizacion.Minimo, False, False, True, "eu", 40, 50)
        c.Guardar(ruta)
        Dim l As New Config.Configuracion(ruta)
        Assert.Equal("eu", l.Idioma)
        Assert.Equal(New Drawing.Point(40, 50), l.Posicion)
        Assert.True(l.ActualizarAlIniciar)
    End Sub
End Class

Public Class CulturaTests
    <Fact>
    Public Sub TraduccionSeGuardaYSeLeeEnOtroIdioma()
        Dim ruta As String = Path.Combine(Carpeta(), "frases.xml")
        Dim t As New Cultura.Traduccion()
        ' One phrase keyed "hola" with seven texts; the second comes back for "en" and the sixth
        ' for "eu".
        t.Add(New Cultura.Frases("Form1", {New Cultura.Frase("hola", "Hola", "Hello", "Hallo", "Bonjour", "Ola", "Kaixo", "Hola!")}))
        t.Guardar(ruta)
        Dim l As New Cultura.Traduccion(ruta)
        Assert.Equal("Hello", l(0).Obtener("hola", "en"))
        Assert.Equal("Kaixo", l(0).Obtener("hola", "eu"))
        ' An unknown language code falls back to the first text, and an unknown key gives an empty
        ' string.
        Assert.Equal("Hola", l(0).Obtener("hola", "xx"))
        Assert.Equal("", l(0).Obtener("adios", "en"))
    End Sub
End Class

Public Class AccionesTests
    <Fact>
    Public Sub UnaEntradaSeAñadeYSeQuitaDelArchivoHosts()
        Dim d As String = Carpeta()
        Dim previa As String = Directory.GetCurrentDirectory()
        Directory.CreateDirectory(Path.Combine(d, "C:/Windows/System32/drivers/etc"))
        Dim hosts As String = Path.Combine(d, "C:/Windows/System32/drivers/etc/hosts")
        File.WriteAllText(hosts, "# hosts" & vbCrLf & "127.0.0.1 localhost")
        ' The calls run with this folder as current directory; Finally restores the previous one
        ' so later tests resolve relative paths as before.
        Directory.SetCurrentDirectory(d)
        Try
            Assert.Equal("", Funciones.Acciones.AñadirAhostsWindows("ana.example.com", True))
            Assert.Contains(vbTab & "127.0.0.1" & vbTab & "ana.example.com", File.ReadAllText(hosts))
            Assert.Equal("", Funciones.Acciones.AñadirAhostsWindows("ana.example.com", False))
            Assert.DoesNotContain("ana.example.com", File.ReadAllText(hosts))
            Assert.Contains("localhost", File.ReadAllText(hosts))
            ' A hosts file that cannot be written gives the error message.
            Using abierto As New FileStream(hosts, FileMode.Open, FileAccess.Read, FileShare.Read)
                ' With the file held open for reading only, writing fails and the call returns a
                ' message starting with "Error" instead of throwing.
                Assert.StartsWith("Error", Funciones.Acciones.AñadirAhostsWindows("ana.example.com", True))
            End Using
        Finally
            Directory.SetCurrentDirectory(previa)
        End Try
    End Sub

    <Fact>
    Public Sub EntreYNombreDeHostValido()
        ' Entre returns the text between the two markers, or an empty string when either marker is
        ' missing or the input is empty; the Funciones and root versions are both checked.
        Assert.Equal("1.2.3.4", Funciones.Manipular.Entre("<ip>1.2.3.4</ip>", "<ip>", "</ip>"))
        Assert.Equal("", Funciones.Manipular.Entre("<ip>1.2.3.4", "<ip>", "</ip>"))
        Assert.Equal("", Manipular.Entre("sin nada", "<ip>", "</ip>"))
        ' An empty response, shorter than the start text.
        Assert.Equal("", Funciones.Manipular.Entre("", "<ip>", "</ip>"))
        Assert.Equal("", Manipular.Entre("", "<ip>", "</ip>"))
        Assert.True(Funciones.Manipular.NombreDeHostValido("ana.example.com"))
        ' localhost is rejected while a full domain name passes.
        Assert.False(Funciones.Manipular.NombreDeHostValido("localhost"))
    End Sub
End Class
