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
        Dim reg As RegistryKey

        reg = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        'Keep in mind that registry keys have to be linked to paths, not simple strings, otherwise windows wouldn't know where it's going to run
        If iniciar Then
            reg.SetValue(app, My.Application.Info.DirectoryPath & "\" & app & ".exe")
        Else
            reg.DeleteValue(app, False)
        End If
        reg.Close()
    End Sub

    ''' <summary>
    ''' Función genérica para enviar datos a una URL
    ''' </summary>
    ''' <param name="url">URL y parámetros de la solicitud</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EnviarSolicitud(ByVal url As String) As String
        Dim sol As HttpWebRequest = DirectCast(System.Net.WebRequest.Create(New Uri(url)), HttpWebRequest)
        sol.UserAgent = "NortaRa .NET/" & My.Application.Info.Version.ToString
        Dim res As HttpWebResponse = DirectCast(sol.GetResponse(), HttpWebResponse)
        Dim rtn As String = ""
        Try
            Dim flujo As Stream = res.GetResponseStream
            Dim leer As New StreamReader(flujo)
            rtn = leer.ReadToEnd
            leer.Close()
            flujo.Close()
        Catch ex As Exception
            rtn = "error : " & ex.Message
        End Try
        res.Close()

        Return rtn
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
        Dim aKey As New ApiKey
        Dim eUser, eKey As String

        eUser = InputBox("Introduce el nombre de usuario:", "Nombre de usuario")
        eKey = InputBox("Introduce tu clave API:", "Clave API", "obtenla en https://www.telvoro.com/admin/account/apikey/")
        aKey = New ApiKey(eKey, eUser)

        Return aKey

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

        Dim xxp As New reportar()

        xxp.Reportar(idf, tx, usr, Etema.Herramientas, "")


    End Sub


    ''' <summary>
    ''' Añade un dominio al archivo HOSTS de windows
    ''' </summary>
    ''' <param name="host">Dominio a añadir</param>
    ''' <param name="añadir">Añadir (true), eliminar (false)</param>
    ''' <returns>Mensaje de error</returns>
    ''' <remarks>Necesita algunos permisos</remarks>
    Function AñadirAhostsWindows(ByVal host As String, ByVal añadir As Boolean) As String
        Dim arch As String = "C:\Windows\System32\drivers\etc\hosts"
        Dim cont As String = ""
        Dim hay_err As Boolean = False
        Dim descerr As String = ""
        Dim hostline As String = vbTab & "127.0.0.1" & vbTab & host

        Dim reader_f As New StreamReader(arch)
        Try
            cont = reader_f.ReadToEnd
        Catch ex As Exception
            descerr = "Error " & CStr(IIf(añadir, "añadiendo", "quitando")) & "dominio del archivo hosts de Windows."
            hay_err = True
        End Try
        reader_f.Close()

        If hay_err Then Return descerr

        If Not añadir Then
            For Each lnh As String In cont.Split(CChar(vbCrLf))
                If String.IsNullOrEmpty(Trim(lnh)) Then Continue For
                If lnh(0) = "#" Then Continue For
                If lnh.TrimStart(CChar(vbLf)) = hostline Then
                    cont = cont.Replace(hostline, "")
                    Exit For
                End If
            Next
        Else
            If Not cont.Contains(hostline) Then cont &= vbCrLf & hostline
        End If


        Dim sw As StreamWriter = Nothing
        Try
            sw = New StreamWriter(arch)
            sw.Write(cont)
        Catch ex As Exception
            descerr = "Error " & CStr(IIf(añadir, "añadiendo", "quitando")) & "dominio del archivo hosts de Windows."
            hay_err = True
        End Try
        If sw IsNot Nothing Then sw.Close()
        Return descerr

    End Function
End Module
