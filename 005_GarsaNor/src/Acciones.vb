Option Strict On
Imports System.Net
Imports System.IO
Imports GarsaNor.reporsvc
Imports Microsoft.Win32

''' <summary>
''' Funciones de la aplicación
''' </summary>
''' <remarks></remarks>
Public Module Acciones


    ''' <summary>
    ''' Cambia la clave de registro para iniciar con Windows
    ''' </summary>
    ''' <param name="app">Nombre de la clave</param>
    ''' <param name="iniciar">Añadir, (true), eliminar del registro (false)</param>
    ''' <remarks></remarks>
    Sub IWindows(ByVal app As String, ByVal iniciar As Boolean)
        Dim clave As RegistryKey

        clave = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        'Keep in mind that registry keys have to be linked to paths, not simple strings, otherwise windows wouldn't know where it's going to run
        If iniciar Then
            clave.SetValue(app, My.Application.Info.DirectoryPath & "\" & app & ".exe")
        Else
            clave.DeleteValue(app, False)
        End If
        clave.Close()
    End Sub

    ''' <summary>
    ''' Función genérica para enviar datos a una URL
    ''' </summary>
    ''' <param name="url">URL y parámetros de la solicitud</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EnviarSolicitud(ByVal url As String) As String
        Dim solicitud As HttpWebRequest = DirectCast(System.Net.WebRequest.Create(New Uri(url)), HttpWebRequest)
        solicitud.UserAgent = "NortaRa .NET/" & My.Application.Info.Version.ToString
        Dim respuesta As HttpWebResponse = DirectCast(solicitud.GetResponse(), HttpWebResponse)
        Dim texto As String = ""
        Try
            Dim flujo As Stream = respuesta.GetResponseStream
            Dim lector As New StreamReader(flujo)
            texto = lector.ReadToEnd
            lector.Close()
            flujo.Close()
        Catch ex As Exception
            texto = "error : " & ex.Message
        End Try
        respuesta.Close()

        Return texto
    End Function

    ''' <summary>
    ''' Obtener IP real
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ObtenerIP() As String

        If My.Computer.Network.IsAvailable Then
            Dim url As String = My.Settings.UrlObtenerIP
            Return Trim(EnviarSolicitud(url))
        Else
            Return "Sin conexión"
        End If

    End Function


    ''' <summary>
    ''' Obtiene credenciales del usuario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ObtenerCredenciales() As ApiKey
        Dim usuario, clave As String

        usuario = InputBox("Introduce el nombre de usuario:", "Nombre de usuario")
        clave = InputBox("Introduce tu clave API:", "Clave API", "obtenla en https://www.telvoro.com/admin/account/apikey/")
        Return New ApiKey(clave, usuario)

    End Function


    ''' <summary>
    ''' Permite reportar errores al autor
    ''' </summary>
    ''' <param name="tx">Mensaje a reportar</param>
    ''' <param name="usr">Correo del usuario, cadena satinizada</param>
    ''' <param name="dond">Si se va a notificar a donodmini, depreciado</param>
    ''' <remarks></remarks>
    Public Sub Reportar(ByVal tx As String, ByVal usr As String, Optional ByVal dond As Boolean = False)
        Dim idf As String = "REPORT_ID_PLACEHOLDER"

        If dond Then idf = "REPORT_ID_DOND_PLACEHOLDER"

        Dim servicio As New reportar()

        servicio.Reportar(idf, tx, usr, Etema.Herramientas, "")


    End Sub


    ''' <summary>
    ''' Añade un dominio al archivo HOSTS de windows
    ''' </summary>
    ''' <param name="host">Dominio a añadir</param>
    ''' <param name="añadir">Añadir (true), eliminar (false)</param>
    ''' <returns>Mensaje de error</returns>
    ''' <remarks>Necesita algunos permisos</remarks>
    Function AñadirAhostsWindows(ByVal host As String, ByVal añadir As Boolean) As String
        Dim ruta As String = "C:\Windows\System32\drivers\etc\hosts"
        Dim contenido As String = ""
        Dim hay_err As Boolean = False
        Dim descerr As String = ""
        Dim entrada As String = vbTab & "127.0.0.1" & vbTab & host

        Dim lector As New StreamReader(ruta)
        Try
            contenido = lector.ReadToEnd
        Catch ex As Exception
            descerr = "Error " & CStr(IIf(añadir, "añadiendo", "quitando")) & "dominio del archivo hosts de Windows."
            hay_err = True
        End Try
        lector.Close()

        If hay_err Then Return descerr

        If Not añadir Then
            For Each linea As String In contenido.Split(CChar(vbCrLf))
                If String.IsNullOrEmpty(Trim(linea)) Then Continue For
                If linea(0) = "#" Then Continue For
                If linea.TrimStart(CChar(vbLf)) = entrada Then
                    contenido = contenido.Replace(entrada, "")
                    Exit For
                End If
            Next
        Else
            If Not contenido.Contains(entrada) Then contenido &= vbCrLf & entrada
        End If


        Dim escritor As StreamWriter = Nothing
        Try
            escritor = New StreamWriter(ruta)
            escritor.Write(contenido)
        Catch ex As Exception
            descerr = "Error " & CStr(IIf(añadir, "añadiendo", "quitando")) & "dominio del archivo hosts de Windows."
            hay_err = True
        End Try
        If escritor IsNot Nothing Then escritor.Close()
        Return descerr

    End Function
End Module
