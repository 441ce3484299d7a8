Imports System.Windows.Forms
Imports GarsaNor
Imports App = NortaRa.NET.My.MyProject

Public Class NortaRaNETTests
    ''' <summary>The program's stores in a folder of the test's own, with one key of the stand-in's account.</summary>
    Private Function Preparar() As Objetos.ApiKey
        Servicio()
        HiloDeFormularios()
        App.Application.midir = Carpeta()
        App.Application.cfg = New Config.Configuracion()
        App.Application.MisDominios = New Objetos.AlmacenDominios()
        App.Application.MisClaves = New Objetos.AlmacenClaves()
        Dim k As New Objetos.ApiKey("claveana", "ana")
        App.Application.MisClaves.Add(k)
        Return k
    End Function

    <Fact>
    Public Sub FrmaddAñadeUnDominioSoloConNombreYClave()
        Preparar()
        Using f As New NortaRa.NET.frmadd()
            f.Show()
            ' A name that is not a valid host adds nothing.
            f.TextBox1.Text = "malo"
            f.Añadir()
            Assert.Empty(App.Application.MisDominios)
            f.TextBox1.Text = "ana.example.com"
            ' With no key chosen nothing is added and the dialog does not close with OK.
            f.ComboBox1.SelectedIndex = -1
            f.Añadir()
            Assert.Empty(App.Application.MisDominios)
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
            f.ComboBox1.SelectedIndex = 0
            ' With the first key chosen the domain is added and saved; the reading of dominios.xml
            ' below shows it enabled and tied to ana's key.
            f.Añadir()
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Dim d As Objetos.Dominio = New Objetos.AlmacenDominios(Path.Combine(App.Application.midir, "dominios.xml")).Obtener("ana.example.com")
        Assert.True(d.Habilitado)
        Assert.Equal("ana", App.Application.MisClaves.Obtener(d.CredencialesID).UserName)
    End Sub

    <Fact>
    Public Sub ActualizarEnviaLosDominiosHabilitados()
        Dim k As Objetos.ApiKey = Preparar()
        For Each h As String In {"otra.example.com", "luis.example.com"}
            Dim d As New Objetos.Dominio()
            ' Only otra.example.com is enabled.
            d.CambiarHost(h) : d.AsignarCredenciales(k) : d.Habilitar(h.StartsWith("otra"))
            App.Application.MisDominios.Add(d)
        Next
        ' The registry's line count is taken first, so the wait ends once a line is added.
        Dim antes As Integer = Registro().Split(ChrW(10)).Length
        NortaRa.NET.aplicacion.Actualizar()
        Esperar(Function() Registro().Split(ChrW(10)).Length <> antes)
        ' The last line is otra's, sent with the IP the service reports.
        Assert.EndsWith("otra.example.com 127.0.0.1" & vbLf, Registro())
        Assert.NotEqual("Nunca", App.Application.cfg.UltimaActualizacionDeHosts)
    End Sub

    <Fact>
    Public Sub CambiarTiempoSoloAceptaLosIntervalosDelMenu()
        Preparar()
        NortaRa.NET.aplicacion.CambiarTiempo(5)
        ' viejo keeps the timer in place before the change to 15, which must replace it.
        Dim viejo As NortaRa.NET.Temporizador = App.Application.Temporizador
        NortaRa.NET.aplicacion.CambiarTiempo(15)
        Assert.Equal(15, App.Application.cfg.TiempoActualizacion)
        ' The cancelled run of the old timer ends within a second and starts no other.
        Esperar(Function() False, 3)
        Assert.False(viejo.EnMarcha)
        Assert.True(App.Application.Temporizador.EnMarcha)
        ' 7 is not a menu interval, so the setting becomes 0, the timer stops and config.xml in
        ' midir is saved with 0.
        NortaRa.NET.aplicacion.CambiarTiempo(7)
        Assert.Equal(0, App.Application.cfg.TiempoActualizacion)
        Assert.False(App.Application.Temporizador.EnMarcha)
        Assert.Contains("<TiempoActualizacion>0<", File.ReadAllText(Path.Combine(App.Application.midir, "config.xml")))
    End Sub

    <Fact>
    Public Sub LosDatosSeGuardanYUnaConfiguracionSeCargaDeArchivo()
        Preparar()
        NortaRa.NET.aplicacion.GuardarDatos()
        ' Clearing the keys shows that CargarDatos reads them back from the files GuardarDatos
        ' wrote in midir.
        App.Application.MisClaves = Nothing
        NortaRa.NET.aplicacion.CargarDatos()
        Assert.Equal("ana", App.Application.MisClaves(0).UserName)

        Dim ruta As String = Path.Combine(Carpeta(), "otra.xml")
        Call New Config.Configuracion(TiempoActualizacion.Medio, False, False, False, "ca").Guardar(ruta)
        NortaRa.NET.aplicacion.CargarArchivo(ruta)
        Assert.Equal("ca", App.Application.cfg.Idioma)
        ' A file that does not exist leaves the loaded configuration as it was.
        NortaRa.NET.aplicacion.CargarArchivo(Path.Combine(Carpeta(), "no.xml"))
        Assert.Equal("ca", App.Application.cfg.Idioma)
    End Sub

    <Fact>
    Public Sub FrmclavesQuitaLaClaveDeLaFilaElegida()
        Dim k As Objetos.ApiKey = Preparar()
        App.Application.MisClaves.Add(New Objetos.ApiKey("otraclave", "ana"))
        Using f As New NortaRa.NET.frmclaves()
            f.Show()
            ' Row 1 is the second key, so Quitar removes "otraclave" and the first key instance
            ' stays.
            f.ListView1.Items(1).Selected = True
            f.Quitar()
        End Using
        Assert.Same(k, Assert.Single(App.Application.MisClaves))
    End Sub

    <Fact>
    Public Sub FrmrepSinClavesEnviaConElUsuarioDelSistema()
        Preparar()
        App.Application.MisClaves.Clear()
        Using f As New NortaRa.NET.frmrep()
            f.Show()
            f.TextBox1.Text = "falla sin claves"
            f.Button1.PerformClick()
        End Using
        Dim informes = Directory.GetFiles(Path.Combine(Datos, "informes")).Select(Function(a) File.ReadAllLines(a))
        ' The service keeps each report as a file under Datos/informes, one field per line; with
        ' no keys the user field is the system user name.
        Assert.Contains(informes, Function(i) i(1) = Environment.UserName AndAlso i(3) = "falla sin claves")
    End Sub
End Class
