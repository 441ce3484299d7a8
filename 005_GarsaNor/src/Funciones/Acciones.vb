Imports Microsoft.Win32
Imports System.Net
Imports System.IO

Namespace Funciones
Public Module Acciones

    Public Sub Reportar(tx As String, usr As String, Optional dond As Boolean = False)
        Dim codigo As String = "518173"
        If dond Then codigo = "405452"
        Dim servicio As New reporsvc.reportar
        servicio.Reportar(codigo, tx, usr, reporsvc.Etema.Herramientas, "")
    End Sub

    ''' <summary>
    ''' Añade o quita NortaRa.NET al inicio al iniciar el equipo con windows.
    ''' </summary>
    ''' <param name="app">Nombre de la aplicación</param>
    ''' <param name="iniciar">True para Añadir. False para quitar.</param>
    ''' <remarks></remarks>
    Public Sub IWindows(app As String, iniciar As Boolean)
        ' Entries under this HKLM Run key start for every user at logon. Writing here needs
        ' administrator rights. The value name is app, so adding and removing must pass the same
        ' name.
        Dim clave As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        If iniciar Then
            ' The stored path is the application directory plus app and ".exe", so the executable
            ' must carry exactly that name.
            clave.SetValue(app, My.Application.Info.DirectoryPath + "\" + app + ".exe")
        Else
            ' Passing False means a missing value does not throw, so removing twice is harmless.
            clave.DeleteValue(app, False)
        End If
        clave.Close()
    End Sub

    ''' <summary>
    ''' Hace una peticion a una dirección uri.
    ''' </summary>
    ''' <param name="url">La uri a la que peticionar.</param>
    ''' <returns>Devuelve el resultado como tipo String.</returns>
    ''' <remarks></remarks>
    Public Function EnviarSolicitud(url As String) As String
        Dim req As HttpWebRequest = DirectCast(HttpWebRequest.Create(New Uri(url)), HttpWebRequest)
        req.UserAgent = "NortaRa.NET+GarsaNor/" + My.Application.Info.Version.ToString

        ' GetResponse throws a WebException on error status codes before the Try, so only read
        ' failures become the "error : " text below.
        Dim resp As HttpWebResponse = DirectCast(req.GetResponse, HttpWebResponse)

        Dim r As String = ""
        Try
            Dim s As Stream = resp.GetResponseStream
            Dim sr As StreamReader = New StreamReader(s)
            r = sr.ReadToEnd
            sr.Close()
            s.Close()
        Catch ex As Exception
            ' Read failures come back as text starting "error : " instead of an exception, so
            ' callers must check that prefix.
            r = "error : " & ex.Message
        End Try
        resp.Close()

        Return r
    End Function

    ''' <summary>
    ''' Devuelve un arreglo de string que contiene la IP pública y el código 
    ''' internacional del país en este orden.
    ''' </summary>
    ''' <returns>Devuelve un arreglo de string que contiene la IP pública y el código
    ''' internacional del país en este orden.</returns>
    ''' <remarks></remarks>
    Public Function ObtenerIP() As String()
        If My.Computer.Network.IsAvailable Then
            Dim miIP As New IP(True)
            Return {miIP.Direccion, miIP.Country}
        Else
            ' With no network the first element is a message, not an IP, and the country is empty.
            Return {"Sin conexión", ""}
        End If
    End Function

    ''' <summary>
    ''' Añade o elimina anotaciones de dominio en el archivo
    ''' hosts de Windows.
    ''' </summary>
    ''' <param name="host">El dominio que se modificará en el archivo hosts.</param>
    ''' <param name="añadir">True para añadir. False para quitar.</param>
    ''' <returns>Devuelve un mensaje de error en caso de existir
    ''' el fallo de accesibilidad al archivo hosts.</returns>
    ''' <remarks></remarks>
    Public Function AñadirAhostsWindows(host As String, añadir As Boolean) As String
        Dim ruta = "C:\Windows\System32\drivers\etc\hosts"
        Dim entrada As String = vbTab & "127.0.0.1" & vbTab & host
        Dim contenido = ""
        Dim fallo = False
        Dim res = ""
        Dim sr As New StreamReader(ruta)
        Try
            contenido = sr.ReadToEnd
        Catch ex As Exception
            res = "Error " & IIf(añadir, "añadiendo", "quitando") & "dominio del archivo hosts de Windows."
            fallo = True
        End Try
        sr.Close()
        If fallo Then
            Return res
        End If
        If Not añadir Then
            Dim lineas() As String = contenido.Split(New String() {vbCrLf}, StringSplitOptions.None)
            For Each linea As String In lineas
                If String.IsNullOrEmpty(Trim(linea)) Then
                    Continue For
                ElseIf linea(0) = "#" Then
                    Continue For
                ElseIf linea = entrada Then
                    ' Replace removes every occurrence of the entry text. The line break before it
                    ' stays, leaving an empty line.
                    contenido = contenido.Replace(entrada, "")
                    Exit For
                End If
            Next
        Else
            ' The Contains check keeps repeated adds from duplicating the entry.
            If Not contenido.Contains(entrada) Then
                contenido &= vbCrLf + entrada
            End If
        End If

        ' The whole file is rewritten with the edited text, which needs write access to the system
        ' folder.
        ' Opening it is inside the Try, so missing rights give the error message.
        Dim escritor As StreamWriter = Nothing
        Try
            escritor = New StreamWriter(ruta)
            escritor.Write(contenido)
        Catch ex As Exception
            res = "Error " & IIf(añadir, "añadiendo", "quitando") & "dominio del archivo hosts de Windows."
            fallo = True
        End Try
        If escritor IsNot Nothing Then escritor.Close()
        Return res
    End Function

    ''' <summary>
    ''' Renueva la ip en el dispositivo.
    ''' </summary>
    ''' <returns>Si es correcto retorna ok si no la exepción en string con info.</returns>
    ''' <remarks></remarks>
    Public Function RenovarIPLocal() As String
        Dim script As String = "@echo off" & vbCrLf &
            "ipconfig/release" & vbCrLf &
            "ipconfig/renew" & vbCrLf & "exit"

        Dim resp As String = "ok"

        ' A fixed name in the temp folder, overwritten on every call.
        Dim ruta = My.Computer.FileSystem.SpecialDirectories.Temp & "\iprenew.bat"

        Dim escritor As New StreamWriter(ruta, False)
        Try
            escritor.Write(script)
        Catch ex As Exception
            resp = "error : " & ex.Message
        End Try
        escritor.Close()

        If resp = "ok" Then
            Dim p As New Diagnostics.Process
            With p.StartInfo
                .FileName = ruta
                ' Shell execute must be off for standard output to be redirected.
                .UseShellExecute = False
                .RedirectStandardOutput = True
            End With
            p.Start()
            Dim salida As StreamReader = p.StandardOutput
            ' Output is read to the end before WaitForExit. A full output buffer would otherwise
            ' block both processes.
            resp = salida.ReadToEnd
            salida.Close()

            p.WaitForExit()
            p.Close()

        End If
        ' After a run this holds the ipconfig output, not "ok". The "error : " prefix means the
        ' script could not be written.
        Return resp
    End Function

    ''' <summary>
    ''' Abre la página de configuración del Ruter.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Configuracionrouter()
        Dim ipRouter = ""

        For Each nic As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            For Each puerta As System.Net.NetworkInformation.GatewayIPAddressInformation In nic.GetIPProperties().GatewayAddresses
                If puerta.Address.ToString().Replace(".", "") = "0000" Then
                    Continue For
                End If
                ipRouter = puerta.Address.ToString()
                ' This leaves only the inner loop. Later interfaces can still overwrite ipRouter, so
                ' the last interface with a gateway wins.
                Exit For
            Next
        Next

        If Not String.IsNullOrEmpty(ipRouter) Then
            MsgBox("Ha continuación se abrirá la página de configuración del router" & vbCrLf &
                   "Si no lo has modificado previamente, la contraseña y nombre de usuario pueden ser " & _
                   "'admin' o '1234' en distintas combinaciones." & vbCrLf &
                   "Ejemplo" & vbCrLf & "usuario: admin , pass: admin", vbOKOnly, "Información adicional.")
            Process.Start("http://" + ipRouter)
        End If

    End Sub

End Module
End Namespace
