Imports System.ComponentModel
Public Class Form1
    ''' <summary>
    ''' Cancelar is set by Button1 and reset by "Reanudar". bg_DoWork reads it only once, right
    ''' after the download. Setting it later has no effect on the run in progress.
    ''' </summary>
    Public Cancelar As Boolean = False
    ''' <summary>
    ''' Runs the download and install off the UI thread. Progress is reported only as the fixed
    ''' values 50, 65, 80 and 100, which bg_ProgressChanged turns into status texts.
    ''' </summary>
    Private WithEvents bg As New BackgroundWorker
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must be set before RunWorkerAsync, or every ReportProgress call in bg_DoWork throws
        ' InvalidOperationException.
        bg.WorkerReportsProgress = True
        ' With no network the process ends at once, before the command line is read or the form is
        ' shown.
        If (Not My.Computer.Network.IsAvailable) Then
            End
        End If
        iniciar()
    End Sub
    Sub iniciar()
        Dim manifiesto As actsvc.actmanif = buscar()
        If manifiesto IsNot Nothing AndAlso manifiesto.Version <> "0.0.0.0" Then
            ' info holds the same fields buscar used: 0 is the name, 1 is the folder for the
            ' previous version, 2 is the application root.
            Dim info() As String = comandos()
            Visible = True
            WindowState = FormWindowState.Normal
            ShowInTaskbar = True
            lb_nom.Text = info(0)
            lb_estado.Text = "Descargando componentes.."
            'd---- 
            Label8.Text = info(1)
            Label3.Text = manifiesto.Version
            ' The change notes are rendered as HTML, with each "-" turned into a break. For
            ' example, "-a-b" becomes "<br />a<br />b".
            WebBrowser1.DocumentText = manifiesto.Cambios.Replace("-", "<br />")
            Button1.Enabled = True
            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            'd---- 
            ' Under Mono, Visible = True inside Load raises Load again, which has already started the download.
            If Not bg.IsBusy Then bg.RunWorkerAsync(New ArgumentosDescarga(manifiesto, info))
        Else
            End
        End If
    End Sub
    ''' <summary>
    ''' Rejoins all arguments after the executable with single spaces, so a path split by the shell
    ''' is restored, then splits at "#". For example, "App#Old#C:\Program" and "Files" give
    ''' {"App","Old","C:\Program Files"}. Returns Nothing when there are no arguments or the first
    ''' has no "#".
    ''' </summary>
    Private Function comandos() As String()
        '0=nombre a buscar      >cmd1
        '1=nombre de carpeta    >cmd2
        '2=direccion raiz app   >cmd3
        Dim arg() As String = Environment.GetCommandLineArgs()
        If arg.Length > 1 Then
            If arg(1).Contains("#") Then
                Dim cmds As String = ""
                For i As Integer = 0 To arg.Length - 1
                    If i = 0 Then
                        ' Index 0 is the executable's own path.
                        Continue For
                    End If
                    cmds += arg(i) & " "
                Next
                ' Trim drops the space appended after the last argument.
                cmds = Trim(cmds)
                Return cmds.Split("#"c)
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the full path of root plus name only if it stays under root, compared
    ''' case-insensitively. A name such as "..\x.dll" that resolves outside gives Nothing, and
    ''' callers skip that file.
    ''' </summary>
    Private Function rutaDestino(ByVal raiz As String, ByVal nombre As String) As String
        Dim baseCompleta As String = IO.Path.GetFullPath(raiz & "\")
        ' Forcing a trailing separator keeps a sibling such as "C:\AppX" from matching the prefix
        ' "C:\App".
        If Not baseCompleta.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then
            baseCompleta &= IO.Path.DirectorySeparatorChar
        End If
        Dim destino As String = IO.Path.GetFullPath(raiz & "\" & nombre)
        If Not destino.StartsWith(baseCompleta, StringComparison.OrdinalIgnoreCase) Then
            Return Nothing
        End If
        Return destino
    End Function
    ''' <summary>
    ''' Chooses a mode from the split command line. A "file:" field installs a serialized package
    ''' from disk right away. Otherwise the service is asked for a manifest. With no command line
    ''' the placeholder is returned.
    ''' </summary>
    Public Function buscar(Optional ByVal auto As Boolean = True) As actsvc.actmanif
        Dim serv As New actsvc.actualizador
        Dim actual As New actsvc.actmanif
        actual.Cambios = ""
        actual.Nombre = ""
        actual.Version = "0.0.0.0"

        Dim comandosInicio() As String = comandos()
        If comandosInicio IsNot Nothing Then
            If comandosInicio(comandosInicio.Length - 2).Contains("file:") Then
                Dim paquete As New actsvc.Paquete
                ' Splits only at the first colon, so "file:C:\p.xml" yields "C:\p.xml" with its
                ' drive colon intact.
                Dim rutaPaquete As String = comandosInicio(comandosInicio.Length - 2).Split(New Char() {":"c}, 2)(1)
                Dim fs As New IO.FileStream(rutaPaquete, IO.FileMode.Open)
                Dim serializador As New Xml.Serialization.XmlSerializer(paquete.GetType)
                ' A package that cannot be deserialized closes the stream and returns Nothing, so
                ' iniciar ends the process.
                Try
                    paquete = DirectCast(serializador.Deserialize(fs), actsvc.Paquete)
                Catch ex As Exception
                    fs.Close()
                    Return Nothing
                End Try
                fs.Close()
                ' Running processes with the package's name are killed and awaited so their files
                ' are released before being moved or overwritten.
                Dim p() As Process = Process.GetProcessesByName(paquete.Manifiesto.Nombre)
                If p.Length > 0 Then
                    For i As Integer = 0 To p.Length - 1
                        p(i).Kill()
                        p(i).WaitForExit()
                    Next
                End If
                '---------------------
                Dim carpetaAnterior As String = comandosInicio(2) & "\" & comandosInicio(1)
                ' The previous-version folder is root\folder and is created on first use.
                If Not IO.Directory.Exists(carpetaAnterior) Then
                    IO.Directory.CreateDirectory(carpetaAnterior)
                End If
                '-----pasar anterior----
                Dim carpeta As New IO.DirectoryInfo(comandosInicio(2))
                Dim archivos As IO.FileInfo() = carpeta.GetFiles("*.*", IO.SearchOption.TopDirectoryOnly)
                For i As Integer = 0 To archivos.Length - 1
                    Dim archivo As IO.FileInfo = archivos(i)
                    ' In this mode only these two names move to the backup folder. bg_DoWork moves
                    ' every top-level file.
                    Dim aMover() As String = New String() {"NortaRa.NET.exe", "GarsaNor.dll"}
                    For Each nombre As String In aMover
                        If archivo.Name = nombre Then
                            Dim nuevaRuta As String = carpetaAnterior & "\" & archivo.Name
                            ' An older backup of the same name is deleted first, because MoveTo
                            ' fails when the target exists.
                            If IO.File.Exists(nuevaRuta) Then
                                IO.File.Delete(nuevaRuta)
                            End If
                            archivo.MoveTo(nuevaRuta)
                        End If
                    Next
                Next
                For Each archivoNuevo As actsvc.Archivo In paquete.Archivos
                    ' Entries without a name or content are skipped. The non-short-circuit Or
                    ' evaluates both tests.
                    If String.IsNullOrEmpty(archivoNuevo.Nombre) Or String.IsNullOrEmpty(archivoNuevo.Contenido) Then
                        Continue For
                    End If
                    Dim contenido As Byte() = Convert.FromBase64String(archivoNuevo.Contenido)
                    Dim destino As String = rutaDestino(comandosInicio(2), archivoNuevo.Nombre)
                    If destino Is Nothing Then
                        Continue For
                    End If
                    ' FileMode.Create replaces an existing file. Write errors here are swallowed,
                    ' unlike in bg_DoWork.
                    Dim salida As New IO.FileStream(destino, IO.FileMode.Create)
                    Try
                        salida.Write(contenido, 0, contenido.Length)
                    Catch ex As Exception

                    End Try
                    salida.Close()
                Next
                ' Returning Nothing makes iniciar end the process once the local install is done.
                Return Nothing
            End If
            '---------
            actual = serv.Buscar(comandosInicio(0), comandosInicio(1))
        End If

        Return actual
    End Function
    '->
    Private Sub bg_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bg.DoWork
        ' Runs on the worker thread, so it touches no controls; all UI changes go through
        ' ReportProgress.
        Dim serv As New actsvc.actualizador
        Dim arg As ArgumentosDescarga = e.Argument
        ' The download is one blocking call, so the bar jumps from 0 straight to 50.
        Dim paquete As actsvc.Paquete = serv.Descargar(arg.Manifiesto)

        CType(sender, BackgroundWorker).ReportProgress(50)
        ' Cancelar, pressed during the download, stops here, before anything is changed.
        If Cancelar Then Exit Sub
        Dim p() As Process = Process.GetProcessesByName(paquete.Manifiesto.Nombre)
        If p.Length > 0 Then
            For i As Integer = 0 To p.Length - 1
                p(i).Kill()
                p(i).WaitForExit()
            Next
        End If
        CType(sender, BackgroundWorker).ReportProgress(65)
        '---------------------
        Dim carpetaAnterior As String = arg.Comandos(2) & "\" & arg.Comandos(1)
        If Not IO.Directory.Exists(carpetaAnterior) Then
            IO.Directory.CreateDirectory(carpetaAnterior)
        End If
        '-----pasar anterior----
        Dim carpeta As New IO.DirectoryInfo(arg.Comandos(2))
        Dim archivos As IO.FileInfo() = carpeta.GetFiles("*.*", IO.SearchOption.TopDirectoryOnly)
        ' Every top-level file in the root is moved to the backup folder before the new files are
        ' written.
        For i As Integer = 0 To archivos.Length - 1
            Dim archivo As IO.FileInfo = archivos(i)
            Dim nuevaRuta As String = carpetaAnterior & "\" & archivo.Name
            If IO.File.Exists(nuevaRuta) Then
                IO.File.Delete(nuevaRuta)
            End If
            archivo.MoveTo(nuevaRuta)
        Next
        CType(sender, BackgroundWorker).ReportProgress(80)
        ' Files are written in package order. Each destination passes through rutaDestino, and
        ' base64 content is decoded first.
        For Each archivoNuevo As actsvc.Archivo In paquete.Archivos
            If String.IsNullOrEmpty(archivoNuevo.Nombre) Or String.IsNullOrEmpty(archivoNuevo.Contenido) Then
                Continue For
            End If
            Dim contenido As Byte() = Convert.FromBase64String(archivoNuevo.Contenido)
            Dim destino As String = rutaDestino(arg.Comandos(2), archivoNuevo.Nombre)
            If destino Is Nothing Then
                Continue For
            End If
            Dim salida As New IO.FileStream(destino, IO.FileMode.Create)
            Try
                salida.Write(contenido, 0, contenido.Length)
            Catch ex As Exception
                ' A file that could not be written ends the run as failed.
                salida.Close()
                Throw
            End Try
            salida.Close()
        Next
        CType(sender, BackgroundWorker).ReportProgress(100)
    End Sub
    Private Sub bg_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bg.ProgressChanged
        ' Unknown percentages leave the status text as it was, but the bar always follows the
        ' value.
        Select Case e.ProgressPercentage
            Case 50
                lb_estado.Text = "Deteniendo procesos relacionados.."
            Case 65
                lb_estado.Text = "Moviendo versión anterior.."
            Case 80
                lb_estado.Text = "Copiando nuevos archivos.."
            Case 100
                lb_estado.Text = "Completado"
        End Select
        ProgressBar1.Value = e.ProgressPercentage
    End Sub
    Private Sub bg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bg.RunWorkerCompleted
        ' Runs after success, failure and cancel alike, so the next click on Button1 ends the
        ' process. A cancelled run has no Error and keeps its last status.
        Button1.Text = "Salir"
        ' A failed run says so instead of keeping the last step's text.
        If e.Error IsNot Nothing Then lb_estado.Text = "Error: " & e.Error.Message
    End Sub
    ''' <summary>
    ''' Each link opens a fixed address through the shell's default handler.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Process.Start("http://soporte.example/reportar.aspx?app=actualizador")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://web.example")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("http://proyecto.example")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The button's text acts as its state. "Cancelar" requests a stop, "Salir" ends the
        ' process, and "Reanudar" clears the flag and starts over.
        If Button1.Text = "Cancelar" Then
            Cancelar = True
            Button1.Text = "Salir"
        ElseIf Button1.Text = "Salir" Then
            End
        ElseIf Button1.Text = "Reanudar" Then
            Cancelar = False
            ' iniciar queries again. Its IsBusy check prevents a second worker while one still
            ' runs.
            iniciar()

        End If
    End Sub
End Class
