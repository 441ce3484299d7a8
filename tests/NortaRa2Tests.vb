Imports System.Windows.Forms
Imports NortaRa2

Public Class NortaRa2Tests
    Private Function Host(ByVal nombre As String, ByVal usuario As String, ByVal clave As String) As Hosti
        Dim h As New Hosti()
        h.CambiarHost(nombre) : h.CambiarIP("10.2.2.2")
        h.creed = New GarsaNor.Objetos.ApiKey(clave, usuario)
        Return h
    End Function

    <Fact>
    Public Sub LosHostsSeGuardanYSeCargan()
        Dim ruta As String = Path.Combine(Carpeta(), "mishosts.xml")
        Dim l As New hosts()
        l.Add(Host("luis.example.com", "luis", "claveluis"))
        l.Guardar(ruta)
        Dim c As New hosts(ruta)
        Assert.Equal("luis.example.com", c(0).host)
        Assert.Equal("10.2.2.2", c(0).IP)
        Assert.Equal("claveluis", c(0).creed.Clave)
        ' A file that does not exist loads as an empty list.
        Assert.Empty(New hosts(Path.Combine(Carpeta(), "no.xml")))
    End Sub

    <Fact>
    Public Sub UnHostSeActualizaEnElServicio()
        Servicio()
        HiloDeFormularios()
        Dim resultados As New List(Of Boolean)
        ' Both hosts share one name; the one with the wrong password must report failure, and the
        ' wait allows 30 seconds for both events.
        For Each h As Hosti In {Host("luis.example.com", "luis", "claveluis"), Host("luis.example.com", "luis", "mala")}
            AddHandler h.Actualizado, Sub(n As String, ok As Boolean, info As String) resultados.Add(ok)
            h.Actualizar()
        Next
        Esperar(Function() resultados.Count >= 2, 30)
        Assert.Contains(True, resultados)
        Assert.Contains(False, resultados)
        Assert.Contains("luis.example.com 127.0.0.1", Registro())
    End Sub

    <Fact>
    Public Sub ConElIntervaloEnNoNoHayTemporizadorYSeActualizaAMano()
        ' Points the settings of Form1's assembly at the service's address.
        Apuntar(GetType(Form1), Servicio())
        HiloDeFormularios()
        Using f As New Form1()
            NortaRa2.My.MySettings.Default.UltimaActualizacion = Date.Now
            f.MisHost = New hosts()
            f.MisHost.Add(Host("luis.example.com", "luis", "claveluis"))
            NortaRa2.My.MySettings.Default.TiempoActualizacion = 0
            f.Reanudar()
            ' With an interval of 0, Reanudar creates no timer.
            Assert.Null(f.tm)
            ' A timer is supplied by hand so Detener and Reanudar have one to act on; at 0 it must
            ' stay disabled.
            f.tm = New Timer()
            ' What the menu's "No" runs.
            f.Detener()
            f.Reanudar()
            Dim antes As String = Registro()
            f.Actualizar()
            Esperar(Function() Registro() <> antes)
            Assert.Equal(antes & "luis.example.com 127.0.0.1" & vbLf, Registro())
            Assert.False(f.tm.Enabled)
            NortaRa2.My.MySettings.Default.TiempoActualizacion = 15
            f.Reanudar()
            ' 15 minutes become 15 × 60 × 1000 = 900000 milliseconds.
            Assert.Equal(15 * 60 * 1000, f.tm.Interval)
            Assert.True(f.tm.Enabled)
            f.tm.Stop()
        End Using
    End Sub

    <Fact>
    Public Sub SinServicioLaIPEsUnTextoDeError()
        ' With the address on port 1, ObtenerIP is expected to return a text starting with "error
        ' : " instead of throwing; Finally points the settings back at the service.
        NortaRa2.My.MySettings.Default("UrlObtenerIP") = "http://127.0.0.1:1/"
        Try
            Assert.StartsWith("error : ", Acciones.ObtenerIP())
        Finally
            Apuntar(GetType(Form1), Servicio())
        End Try
    End Sub

    <Fact>
    Public Sub AlApagarWindowsLaVentanaSeCierra()
        Using f As New Form1()
            Dim e As New FormClosingEventArgs(CloseReason.WindowsShutDown, False)
            ' OnFormClosing is protected, so it is called through reflection; on a Windows
            ' shutdown the close must not be cancelled.
            GetType(Form).GetMethod("OnFormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {e})
            Assert.False(e.Cancel)
        End Using
    End Sub
End Class
