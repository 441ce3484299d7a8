Imports Microsoft.Win32
Imports System.Text.RegularExpressions
Imports System.ComponentModel

''' <summary>
''' Módulo con subrutinas y funciones generales.
''' </summary>
Public Module Acciones

    ''' <summary>
    ''' Devuelve el texto entre dos textos determinados
    ''' </summary>
    ''' <param name="texto">Texto donde buscar</param>
    ''' <param name="inicio">Texto de inicio</param>
    ''' <param name="fin">Texto de fin</param>
    ''' <param name="posicion">A partir de qué posición se buscará. Omitir este parámetro indicará que se debe buscar desde el principio del texto.</param>
    ''' <returns>Texto encontrado entre inicio y fin. Si uno de los textos buscados no se encuentra, se devolverá una cadena vacía.</returns>
    ''' <remarks>Opcionalmente se indicará una posición de inicio, para encontrar subcadenas entre etiquetas repetidas.<br></br><br></br>
    ''' Por ejemplo, para extraer el texto alineado a la izquierda se puede emplear el siguiente código:
    ''' <example>Entre("&lt;p align='left'&gt;Texto de prueba a extraer&lt;/p&gt; ","&lt;p align='left'&gt;","&lt;/p&gt;")</example></remarks>
    Public Function Entre(ByVal texto As String, ByVal inicio As String, ByVal fin As String, Optional ByVal posicion As Integer = 0) As String
        Dim tamanio As Integer = inicio.Length
        Dim pf As Integer
        Dim pi As Integer
        Dim cadena As String = ""
        pi = texto.IndexOf(inicio, posicion)
        If pi <> -1 Then
            ' The search for fin starts after the whole of inicio, so fin can never overlap
            ' inicio.
            pf = texto.IndexOf(fin, pi + tamanio)
        Else
            pf = -1
        End If
        ' An empty string is returned when either text is missing, and also when fin directly
        ' follows inicio.
        If pi <> -1 AndAlso pf <> -1 Then
            ' The result starts right after inicio and stops before fin. For example, with
            ' "<p>Hola</p>", "<p>" and "</p>", pi is 0, tamanio is 3 and pf is 7, so
            ' Substring(3, 4) returns "Hola".
            cadena = texto.Substring(pi + tamanio, pf - (pi + tamanio))
        End If
        Return cadena
    End Function

    ''' <summary>
    ''' Realiza una solicitud HTTP con la dirección indicada, leyendo la respuesta.
    ''' </summary>
    ''' <param name="url">Dirección de la página a acceder.</param>
    ''' <returns>Devuelve el texto de la respuesta cuando no hubo errores.<br></br>En caso de que hubiera errores, devuelve el texto de la excepción, en forma de:<br></br><b>error : Descripción del error</b></returns>
    ''' <remarks>No emplea cookies u otras zarandajas más modernas.</remarks>
    Public Function EnviarSolicitud(ByVal url As String) As String
        Dim respuesta As String
        Dim req As Net.HttpWebRequest = Net.WebRequest.Create(url)
        req.UserAgent = "NortaRa versión croket"
        Dim resp As Net.HttpWebResponse = Nothing
        Dim sread As IO.StreamReader

        respuesta = ""
        Try
            resp = req.GetResponse
            Dim stream As IO.Stream = resp.GetResponseStream()
            sread = New IO.StreamReader(stream)
            respuesta = sread.ReadToEnd()
            sread.Close()
            stream.Close()
        Catch ex As Exception
            ' Errors while connecting or reading the body come back as text starting with "error : ",
            ' so callers must check for that prefix.
            respuesta = "error : " & ex.Message
        End Try

        If resp IsNot Nothing Then resp.Close()
        Return respuesta

    End Function

    ''' <summary>
    ''' Devuelve la IP actual sin formato.
    ''' </summary>
    ''' <returns>Cadena en formato 0.0.0.0</returns>
    ''' <remarks>Emplea automation.whatismyip.com para obtener la IP.</remarks>
    Public Function ObtenerIP() As String
        'Obtenemos nuestra IP simple
        Dim url As String = My.Settings.UrlObtenerIP
        Dim IP As String = EnviarSolicitud(url)
        ' The response is trimmed because any surrounding whitespace or line breaks would break
        ' the IP string.
        Return Trim(IP)
    End Function

    ''' <summary>
    ''' Solicita un nombre de usuario y una clave de API que se devuelve por medio de la clase <b>Credenciales</b>.
    ''' </summary>
    ''' <returns>Objeto de la clase Credenciales. Tratar con <b>OC</b>.</returns>
    ''' <remarks>Ver clase Credenciales y Configuraciones.</remarks>
    Public Function ObtenerCredenciales() As GarsaNor.Objetos.ApiKey
        Dim nombre As String
        Dim clave As String
        nombre = InputBox("Introduce el nombre de usuario:", "Nombre de usuario")
        clave = InputBox("Introduce tu clave API:", "Clave API", "obtenla en https://www.telvoro.com/admin/account/apikey/")
        ' ApiKey takes the key first and the user name second. A cancelled InputBox gives an
        ' empty string.
        Return New GarsaNor.Objetos.ApiKey(clave, nombre)
    End Function

    ''' <summary>
    ''' Comprueba mediante una expresión regular si existe un nombre de host y un dominio en el
    ''' nombre de host indicado.
    ''' </summary>
    ''' <param name="host">Nombre de máquina con dominio.</param>
    ''' <returns>True si es reconocido. False si es incorrecta.</returns>
    Public Function NombreDeHostValido(ByVal host As String) As Boolean
        ' Any text containing at least one dot matches, even when a part on either side is empty.
        Dim patron As New Regex("^(.*)\.(.*)$")
        Return patron.IsMatch(host)
    End Function

    ''' <summary>
    ''' Introduce o elimina NortaRa del registro de Windows para que se inicie con Windows.
    ''' </summary>
    ''' <param name="iniciar">True para añadirlo y false para eliminarlo.</param>
    Public Sub IWindows(ByVal iniciar As Boolean)
        Dim clave As RegistryKey
        clave = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
        If iniciar Then
            clave.SetValue(My.Application.Info.AssemblyName, My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe")
        Else
            ' Passing False means no exception is raised when the value is not there, so turning
            ' it off twice does no harm.
            clave.DeleteValue(My.Application.Info.AssemblyName, False)
        End If
        clave.Close()
    End Sub

    ''' <summary>
    ''' Inicia la ayuda en formato CHM.
    ''' </summary>
    ''' <remarks>Extrae el archivo de ayuda a la carpeta temporal del sistema.</remarks>
    Public Sub ayuda()
        Dim datos() As Byte = My.Resources.nortara
        Dim bg As New System.ComponentModel.BackgroundWorker

        AddHandler bg.DoWork, AddressOf ayudado
        AddHandler bg.RunWorkerCompleted, AddressOf ayudadico

        ' The help bytes are passed as the argument, so the file is written and waited on away
        ' from the UI thread.
        bg.RunWorkerAsync(datos)

    End Sub
    ''' <summary>Trabajo del asistente</summary>
    ''' <param name="sender">object</param>
    ''' <param name="e">DoWorkEventArgs</param>
    ''' <remarks>Rutina de ayuda.</remarks>
    Private Sub ayudado(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim datos() As Byte = e.Argument
        Dim archivo As IO.FileStream
        Dim visor As Diagnostics.Process
        Dim ruta As String

        ruta = My.Computer.FileSystem.SpecialDirectories.Temp & "\NortaRa2.chm"
        ' FileMode.Create overwrites any copy left in the temp folder by an earlier run.
        archivo = New IO.FileStream(ruta, IO.FileMode.Create)
        archivo.Write(datos, 0, datos.Length)
        archivo.Close()

        visor = System.Diagnostics.Process.Start(ruta)
        ' The worker waits here until the help viewer closes, so the completed handler does not
        ' delete the file while it is open.
        visor.WaitForExit()

        ' The path goes to ayudadico through Result, and ayudadico deletes the temporary file.
        e.Result = ruta

    End Sub

    ''' <summary>Finaliza el asistente con éxito</summary>
    ''' <param name="sender">Object</param>
    ''' <param name="e">RunWorkerCompletedEventArgs</param>
    ''' <remarks>Rutina de ayuda</remarks>
    Private Sub ayudadico(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' A failed run has no Result to read: reading it would throw the worker's error here.
        If e.Error Is Nothing Then Kill(e.Result)
    End Sub

    ''' <summary>
    ''' Comprueba la memoria RAM que usa NortaRa.
    ''' </summary>
    ''' <returns>True si el uso de RAM es mayor que 200MB (muy poco probable). False si es normal.
    ''' <example>Muestra si la memoria muestra comportamientos anormales</example></returns>
    Public Function ComprobarRecursos() As Boolean
        Dim proceso As Process = Process.GetCurrentProcess()
        Dim miUso As Integer
        ' WorkingSet64 is in bytes and is converted to MB. CInt rounds, so 200.4 MB becomes 200
        ' and does not count as high.
        miUso = CInt(proceso.WorkingSet64 / 1024 / 1024)
        If miUso > 200 Then
            Return True
        Else
            Return False
        End If
    End Function

End Module
