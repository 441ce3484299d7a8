' Runs a periodic host-update loop from a tray-capable window. Iniciar wires the menus and
' buttons, loads the host list from mishosts.xml beside the executable, and arms a WinForms Timer
' whose interval comes from the TiempoActualizacion minutes setting. Each tick calls Actualizar,
' which pauses or resumes on network availability, asks every Hosti to update and reports failures
' in a tray balloon; the tick then restarts the application or rebuilds the timer through
' Reanudar. Detenido gates updates and minimizado suppresses label refreshes while hidden. Closing
' the window only hides it, and Salir is the exit path.
Imports NortaRa2.Acciones
Public Class Form1
    ''' <summary>
    ''' Cargarhosts loads this file, and AñadirHost and QuitarHost rewrite it after every change.
    ''' </summary>
    Private dirhosts As String = My.Application.Info.DirectoryPath & "\mishosts.xml"
    ''' <summary>
    ''' True while updates are paused; Actualizar skips the hosts while it is set, and its network
    ''' check flips it through Detener and Reanudar.
    ''' </summary>
    Public Detenido As Boolean = False
    Public MisHost As hosts
    ''' <summary>
    ''' Set by Minimizar and cleared by Maximizar; while True, Actualizar leaves the IP and time
    ''' labels untouched.
    ''' </summary>
    Private minimizado As Boolean = False
#Region "METODOS DE ACCION"
    ''' <summary>
    ''' Reanudar replaces this with a new Timer each time, so the Tick handler is attached there as
    ''' well as in Iniciar.
    ''' </summary>
    Public tm As Timer
    ''' <summary>
    ''' Network state is checked first, so a stop made by Detener for any reason is undone here
    ''' whenever the network is available again.
    ''' </summary>
    Public Sub Actualizar()
        If My.Computer.Network.IsAvailable = False And Detenido = False Then
            Me.Detener("Has perdido la conexión a internet")
        ElseIf My.Computer.Network.IsAvailable = True And Detenido = True Then
            Me.Reanudar()
        End If

        If Detenido = False Then
            For Each miHost As Hosti In MisHost
                ' Removed first, so each pass leaves one handler and reports a failure once.
                RemoveHandler miHost.Actualizado, AddressOf HostActualizado
                AddHandler miHost.Actualizado, AddressOf HostActualizado
                miHost.Actualizar()
            Next
        End If

        ' The setting is in minutes and Interval is in milliseconds, so 15 becomes 15 * 60 * 1000
        ' = 900000.
        ' An interval of 0 ("No") leaves the timer as it is: Interval must be above 0.
        If My.Settings.TiempoActualizacion > 0 Then tm.Interval = My.Settings.TiempoActualizacion * 60 * 1000
        ' While hidden in the tray, the IP lookup and the label update are skipped.
        If minimizado = False Then
            lb_miip.Text = ObtenerIP()
            Label3.Text = "Última actualización :  " & Date.Now.ToShortTimeString
        End If

        ' Days truncates the difference, so 23h59m since UltimaActualizacion gives 0 and
        ' ActualizarPrograma does not run.
        If Date.Now.Subtract(My.Settings.UltimaActualizacion).Days >= 1 Then
            ActualizarPrograma()
        End If
    End Sub
    ''' <summary>
    ''' Called on network loss, when the menu interval is "No", and from Salir; the reason goes on a
    ''' second line of the balloon.
    ''' </summary>
    Public Sub Detener(Optional ByVal extrainfo As String = "")
        tm.Enabled = False
        tm.Stop()
        Me.MostrarMensaje("Actualización de hosts detenida" & vbCrLf & extrainfo)
        Detenido = True
    End Sub
    ''' <summary>
    ''' Each call stops the current timer and builds a new one wired to tm_Tick, so the countdown
    ''' restarts from the full interval.
    ''' </summary>
    Public Sub Reanudar()
        If tm IsNot Nothing Then
            tm.Stop()
        End If
        Detenido = False
        ' With the interval at 0 ("No") no timer runs, but updates are no longer stopped.
        If My.Settings.TiempoActualizacion <= 0 Then Exit Sub
        tm = New Timer
        AddHandler tm.Tick, AddressOf tm_Tick
        tm.Interval = My.Settings.TiempoActualizacion * 60 * 1000
        tm.Enabled = True
        tm.Start()
    End Sub
    ''' <summary>
    ''' With a host it appends it and saves the whole list; with none it opens frmadd for the user
    ''' to enter one.
    ''' </summary>
    Public Sub AñadirHost(Optional ByVal h As Hosti = Nothing)
        If h IsNot Nothing Then
            MisHost.Add(h)
            MisHost.Guardar(dirhosts)
        Else
            frmadd.Show()
        End If
    End Sub
    Public Sub QuitarHost(ByVal h As Hosti)
        MisHost.Remove(h)
        MisHost.Guardar(dirhosts)
    End Sub
    ''' <summary>
    ''' An empty file gives Count 0, which opens the add form so the list never stays empty
    ''' unnoticed.
    ''' </summary>
    Public Sub Cargarhosts()
        MisHost = New hosts(dirhosts)
        If MisHost.Count <= 0 Then
            AñadirHost()
        End If
    End Sub
    ''' <summary>
    ''' Handler for Hosti.Actualizado; only failures show a balloon, and successes stay silent.
    ''' </summary>
    Public Sub HostActualizado(ByVal host As String, ByVal ok As Boolean, ByVal info As String)
        If ok = False Then
            Me.MostrarMensaje("No se ha podido actualizar el host " & host & vbCrLf & info)
        End If
    End Sub
    ''' <summary>
    ''' A True result from ComprobarRecursos restarts the application instead of rearming the timer.
    ''' </summary>
    Private Sub tm_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The update runs before the resource check, so it happens even on a tick that ends in a
        ' restart.
        Me.Actualizar()
        If ComprobarRecursos() = True Then
            My.Application.reiniciar()
        Else
            Me.Reanudar()
        End If
    End Sub
    Public Sub Ayudar()
        ayuda()
    End Sub
    ''' <summary>
    ''' Sets one bit, number ProcessorCount - 1, to pin the process to the last logical processor.
    ''' With 4 processors the case is 3, giving 8 (binary 1000), which is CPU 3. With more than 8
    ''' processors no case matches and mascara stays 1, which is CPU 0.
    ''' </summary>
    Public Sub Afinidad()
        Dim mascara As Integer = 1
        Select Case Environment.ProcessorCount - 1
            Case 0
                mascara = 1
            Case 1
                mascara = 2
            Case 2
                mascara = 4
            Case 3
                mascara = 8
            Case 4
                mascara = 16
            Case 5
                mascara = 32
            Case 6
                mascara = 64
            Case 7
                mascara = 128
        End Select
        Dim p As Process = Process.GetCurrentProcess()
        p.ProcessorAffinity = New IntPtr(mascara)
    End Sub
    ''' <summary>
    ''' The time is stored and saved before the update call, so the daily check in Actualizar
    ''' measures from this call.
    ''' </summary>
    Public Sub ActualizarPrograma()
        My.Settings.UltimaActualizacion = Date.Now
        My.Settings.Save()
        actualizacion.Actualizar()
    End Sub
    ''' <summary>
    ''' The balloon is shown for 5000 ms on the nfi tray icon.
    ''' </summary>
    Public Sub MostrarMensaje(ByVal tx As String, Optional ByVal titulo As String = "NortaRa2")
        nfi.BalloonTipIcon = ToolTipIcon.None
        nfi.BalloonTipText = tx
        nfi.BalloonTipTitle = titulo
        nfi.ShowBalloonTip(5000)
    End Sub
    ''' <summary>
    ''' Hides to the tray and drops the process to Idle priority; Maximizar restores Normal.
    ''' </summary>
    Public Sub Minimizar()
        minimizado = True
        Me.ShowInTaskbar = False
        Me.WindowState = FormWindowState.Minimized
        Me.Visible = False
        nfi.Visible = True
        If Not Detenido Then
            Me.MostrarMensaje("NortaRa seguirá actualizando tus hosts cada " & My.Settings.TiempoActualizacion & " minutos")
        End If
        Dim p As Process = Process.GetCurrentProcess()
        p.PriorityClass = ProcessPriorityClass.Idle
    End Sub
    Public Sub Maximizar()
        Dim p As Process = Process.GetCurrentProcess()
        p.PriorityClass = ProcessPriorityClass.Normal
        minimizado = False
        Me.ShowInTaskbar = True
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        nfi.Visible = False
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Called once from Load. The timer is created disabled here; Reanudar later replaces it when
    ''' the interval is positive.
    ''' </summary>
    Public Sub Iniciar()
        Afinidad()
        tm = New Timer
        tm.Enabled = False
        If My.Settings.TiempoActualizacion > 0 Then tm.Interval = My.Settings.TiempoActualizacion * 60 * 1000
        nfi.Icon = Me.Icon

        AddHandler ReportarErrorToolStripMenuItem.Click, AddressOf Reportar
        AddHandler GestionarToolStripMenuItem1.Click, AddressOf gestionar
        AddHandler GestionarToolStripMenuItem.Click, AddressOf gestionar
        ' These subs take no sender or e; VB relaxed delegate conversion lets them serve as Click
        ' handlers.
        AddHandler MostrarToolStripMenuItem.Click, AddressOf Maximizar
        AddHandler ActualizarToolStripMenuItem.Click, AddressOf Actualizar
        AddHandler SalirToolStripMenuItem1.Click, AddressOf Salir
        AddHandler Button1.Click, AddressOf Me.Actualizar
        AddHandler tm.Tick, AddressOf Me.tm_Tick
        AddHandler MinimizarToolStripMenuItem.Click, AddressOf Minimizar
        AddHandler SalirToolStripMenuItem.Click, AddressOf Salir
        AddHandler nfi.DoubleClick, AddressOf Maximizar
        AddHandler lb_miip.Click, AddressOf CopiarIP
        AddHandler IniciarConWindowsToolStripMenuItem.Click, AddressOf CambiarIniciarConWindows
        AddHandler IniciarMinimizadoToolStripMenuItem.Click, AddressOf CambiarIniciarMinimizado
        AddHandler ActualizarAlIniciarToolStripMenuItem.Click, AddressOf CambiarActualizarAlIniciar
        AddHandler PictureBox1.Click, AddressOf visitar
        AddHandler DocumentaciónToolStripMenuItem.Click, AddressOf Ayudar
        If My.Settings.IniciarMinimizado = True Then
            Minimizar()
        End If
        IniciarMinimizadoToolStripMenuItem.Checked = My.Settings.IniciarMinimizado
        IniciarConWindowsToolStripMenuItem.Checked = My.Settings.IniciarConWindows
        ActualizarAlIniciarToolStripMenuItem.Checked = My.Settings.ActualizarAlIniciar
        lb_miip.Text = ObtenerIP()
        Dim minutos As Integer = My.Settings.TiempoActualizacion
        ' Checks the menu item whose Tag equals the saved minutes; if none matches, no item is
        ' checked.
        For Each trmi As ToolStripMenuItem In ActToolStripMenuItem.DropDownItems
            If CInt(trmi.Tag) = minutos Then
                trmi.Checked = True
                Exit For
            End If
        Next
        Cargarhosts()
        ' With an interval of 0 or less no timer is started, and Detenido stays False.
        If minutos > 0 Then
            Reanudar()
        End If
        If My.Settings.ActualizarAlIniciar = True Then
            ' Detenido is cleared for one call so the start-up update runs even while stopped.
            If Detenido = True Then
                Detenido = False
                Actualizar()
                Detenido = True
            Else
                Actualizar()
            End If

        End If

    End Sub
    ''' <summary>
    ''' The order matters: stop the timer, save settings, hide to the tray, run ActualizarPrograma,
    ''' then End. End is needed because FormClosing cancels a close by the user.
    ''' </summary>
    Public Sub Salir()
        Me.Detener("Cerrando aplicación")
        My.Settings.Save()
        Minimizar()
        ActualizarPrograma()
        End
    End Sub
    ''' <summary>
    ''' Copies whatever the label currently shows, including the text set by ObtenerIP.
    ''' </summary>
    Public Sub CopiarIP()
        Clipboard.SetText(lb_miip.Text)
    End Sub
    Public Sub CambiarIniciarConWindows()
        ' Reads the item's Checked state as it stands when Click fires, stores it, and passes it
        ' to Acciones.IWindows.
        My.Settings.IniciarConWindows = IniciarConWindowsToolStripMenuItem.Checked
        Acciones.IWindows(My.Settings.IniciarConWindows)
        My.Settings.Save()
    End Sub
    Public Sub CambiarIniciarMinimizado()
        My.Settings.IniciarMinimizado = IniciarMinimizadoToolStripMenuItem.Checked
        My.Settings.Save()
    End Sub
    Public Sub CambiarActualizarAlIniciar()
        My.Settings.ActualizarAlIniciar = ActualizarAlIniciarToolStripMenuItem.Checked
        My.Settings.Save()
    End Sub
    Public Sub visitar()
        Process.Start("http://www.telvoro.com/")
    End Sub
    Public Sub gestionar()
        frmgest.Show()
    End Sub
    Public Sub Reportar()
        frmrep.Show()
    End Sub
#End Region
#Region "Control de ventana"
    ''' <summary>
    ''' Closing the window only hides it to the tray and cancels the close. The process ends
    ''' through Salir, or when Windows logs off or shuts down.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.WindowsShutDown Then Exit Sub
        Me.Minimizar()
        e.Cancel = True
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mono raises Load again when Minimizar recreates the window; Iniciar runs once.
        RemoveHandler Me.Load, AddressOf Form1_Load
        Me.Iniciar()
    End Sub
    Private Sub ActToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ActToolStripMenuItem.DropDownItemClicked
        For Each trmi As ToolStripMenuItem In ActToolStripMenuItem.DropDownItems

            trmi.Checked = False
        Next
        ' The chosen interval in minutes comes from the clicked item's Tag.
        Dim minutos As Integer = CInt(e.ClickedItem.Tag)
        Select Case minutos
            ' Only the four named intervals are accepted; any other Tag stores Desactivado and
            ' stops updates.
            Case GarsaNor.TiempoActualizacion.Minimo, GarsaNor.TiempoActualizacion.Poco, _
                 GarsaNor.TiempoActualizacion.Medio, GarsaNor.TiempoActualizacion.Maximo
                My.Settings.TiempoActualizacion = minutos
                My.Settings.Save()
                If Detenido = True Then
                    Reanudar()
                End If
            Case Else
                My.Settings.TiempoActualizacion = GarsaNor.TiempoActualizacion.Desactivado
                My.Settings.Save()
                Detener()
        End Select
        Dim tr As ToolStripMenuItem = CType(e.ClickedItem, ToolStripMenuItem)

        tr.Checked = True
        ' This runs for every choice, so a new interval takes effect at once. After the Case Else
        ' it clears Detenido again, and starts a timer only if Desactivado is above 0.
        Reanudar()

    End Sub
#End Region
End Class
