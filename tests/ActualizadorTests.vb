Imports Actualizador.actsvc

Public Class ActualizadorTests
    Private Const Ns As String = "http://act.pellania.example/actualizador.asmx"

    ''' <summary>A package file in the form the updater reads with "file:".</summary>
    Private Function EscribirPaquete(ByVal ruta As String, ByVal nombre As String, ByVal version As String, ParamArray archivos As String()) As String
        ' Each listed file gets a Base64 Contenido of "nuevo " plus its name, except vacio.txt,
        ' which gets no Contenido element at all.
        Dim x As New XElement("Paquete",
            New XElement(XName.Get("Manifiesto", Ns), New XElement(XName.Get("Nombre", Ns), nombre), New XElement(XName.Get("Version", Ns), version), New XElement(XName.Get("Cambios", Ns), "- Arreglos")),
            New XElement(XName.Get("Archivos", Ns), archivos.Select(Function(a) New XElement(XName.Get("Archivo", Ns), New XElement(XName.Get("Nombre", Ns), a), If(a = "vacio.txt", Nothing, New XElement(XName.Get("Contenido", Ns), Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("nuevo " & a))))))))
        x.Save(ruta)
        Return ruta
    End Function

    <Fact>
    Public Sub ElClienteBuscaYDescargaLaVersionNueva()
        Dim url As String = Servicio()
        Entorno.Apuntar(GetType(Actualizador.actsvc.actualizador), url)
        Directory.CreateDirectory(Path.Combine(Datos, "paquetes"))
        EscribirPaquete(Path.Combine(Datos, "paquetes", "prueba-2.xml"), "Prueba", "2.0.0.0", "prueba.exe")
        EscribirPaquete(Path.Combine(Datos, "paquetes", "prueba-1.5.xml"), "Prueba", "1.5.0.0", "viejo.exe")
        Dim serv As New Actualizador.actsvc.actualizador()
        Dim m As actmanif = serv.Buscar("Prueba", "1.0.0.0")
        Assert.Equal("2.0.0.0", m.Version)
        Assert.Equal("- Arreglos", m.Cambios)
        Dim pq As Paquete = serv.Descargar(m)
        Assert.Equal("prueba.exe", pq.Archivos(0).Nombre)
        Assert.Equal("nuevo prueba.exe", Text.Encoding.UTF8.GetString(Convert.FromBase64String(pq.Archivos(0).Contenido)))
        Assert.Equal("0.0.0.0", serv.Buscar("Prueba", "2.0.0.0").Version)
    End Sub

    <Fact>
    Public Sub UnPaqueteDeArchivoSeInstalaDentroDeLaCarpeta()
        Dim raiz As String = Carpeta()
        Dim app As String = Path.Combine(raiz, "app")
        Directory.CreateDirectory(app)
        File.WriteAllText(Path.Combine(app, "GarsaNor.dll"), "viejo")
        File.Copy(GetType(Actualizador.actsvc.actualizador).Assembly.Location, Path.Combine(raiz, "Actualizador.exe"))
        ' The package holds an entry with no content, a replacement for a file already in app, and
        ' a name that climbs out of the app folder.
        Dim pq As String = EscribirPaquete(Path.Combine(raiz, "paquete.xml"), "Prueba", "2.0.0.0", "vacio.txt", "GarsaNor.dll", "../fuera.txt")
        ' The updater runs under mono and gets one argument of #-separated fields: name, current
        ' version, target folder and the package source with the file: prefix, then an empty last
        ' field.
        Dim p As Process = Process.Start("mono", """" & Path.Combine(raiz, "Actualizador.exe") & """ ""Prueba#1.0.0.0#" & app & "#file:" & pq & "#""")
        Assert.True(p.WaitForExit(60000))
        ' The replaced file is expected to be kept in a subfolder named after the old version,
        ' 1.0.0.0.
        Assert.Equal("viejo", File.ReadAllText(Path.Combine(app, "1.0.0.0", "GarsaNor.dll")))
        Assert.Equal("nuevo GarsaNor.dll", File.ReadAllText(Path.Combine(app, "GarsaNor.dll")))
        ' The ../ entry must not be written outside the app folder.
        Assert.False(File.Exists(Path.Combine(raiz, "fuera.txt")))
        ' An entry with no content is skipped.
        Assert.False(File.Exists(Path.Combine(app, "vacio.txt")))
    End Sub
End Class
