Imports System.Configuration
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the stand-in (stubs/Servicios) in this process on a free port with its own data folder,
''' and points the settings of GarsaNor (and of each program given) at it.
''' </summary>
Public Module Entorno
    Private iniciado As Boolean
    Public Puerto As Integer
    Public Datos As String

    Public Function Servicio() As String
        SyncLock GetType(Entorno)
            If Not iniciado Then
                Dim l As New TcpListener(IPAddress.Loopback, 0)
                l.Start()
                Puerto = CType(l.LocalEndpoint, IPEndPoint).Port
                l.Stop()
                Datos = Carpeta()
                File.WriteAllLines(Path.Combine(Datos, "cuentas.txt"), {"ana claveana ana.example.com otra.example.com", "luis claveluis luis.example.com"})
                Dim t As New Thread(Sub() Servicios.Servicios.Main({CStr(Puerto), Datos}))
                t.IsBackground = True
                t.Start()
                Thread.Sleep(500)
                iniciado = True
            End If
            Dim url As String = "http://127.0.0.1:" & Puerto & "/"
            Apuntar(GetType(GarsaNor.ActualizartHost), url)
            Return url
        End SyncLock
    End Function

    ''' <summary>Sets every address setting of that assembly's My.Settings to the stand-in.</summary>
    Public Sub Apuntar(ByVal tipo As Type, ByVal url As String)
        Dim ajustes = tipo.Assembly.GetTypes().First(Function(t) t.Name = "MySettings")
        Dim s As SettingsBase = CType(ajustes.GetProperty("Default").GetValue(Nothing), SettingsBase)
        For Each p As SettingsProperty In s.Properties
            Dim valor As String = TryCast(p.DefaultValue, String)
            If valor IsNot Nothing AndAlso valor.StartsWith("http") Then s(p.Name) = url & New Uri(valor).AbsolutePath.TrimStart("/"c)
        Next
    End Sub

    ''' <summary>Windows Forms completions are posted to this test's own thread, which Application.DoEvents pumps.</summary>
    Public Sub HiloDeFormularios()
        SynchronizationContext.SetSynchronizationContext(New Windows.Forms.WindowsFormsSynchronizationContext())
    End Sub

    ''' <summary>Pumps this thread's messages until the condition holds or the seconds run out.</summary>
    Public Sub Esperar(ByVal hasta As Func(Of Boolean), Optional ByVal segundos As Integer = 10)
        Dim fin As DateTime = DateTime.Now.AddSeconds(segundos)
        While Not hasta() AndAlso DateTime.Now < fin
            Windows.Forms.Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Public Function Carpeta() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "nortara-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Public Function Registro() As String
        Dim r As String = Path.Combine(Datos, "actualizaciones.txt")
        Return If(File.Exists(r), File.ReadAllText(r), "")
    End Function
End Module
