' Runs a tray-resident program that keeps a list of domains and keys and updates those hosts,
' either on demand or on a timer. Cargar wires the notify icon and timer events, loads data and
' settings from XML files in midir, builds the tray menu, runs any command-line arguments and
' registers a file association. Every method shares state kept on My.Application: nfi, cfg,
' Temporizador, MisDominios, MisClaves and minimizado. Actualizar runs one updater per enabled
' domain with its matching key, then reports through HostsActualizados, which records the time and
' saves the configuration. Minimizar and Maximizar switch between the tray icon and the main form,
' and Salir saves everything before ending the process.
Imports GarsaNor
Imports GarsaNor.Funciones
Imports System.IO

Module aplicacion

    ''' <summary>
    ''' Joins every argument after the program path with spaces, which rebuilds a path that the
    ''' shell split. For example, {exe, "C:\My", "a.xml"} becomes "C:\My a.xml". An existing file is
    ''' loaded only when its extension is xml. Any other text is run as one command, or as several
    ''' commands separated by '#'.
    ''' </summary>
    Sub ProcesarArgumentos()

        Dim args As String() = Environment.GetCommandLineArgs()
        ' Element 0 is the executable path, so arguments exist only when there is more than one
        ' element.
        If args.Length > 1 Then

            Dim argumentos As String = ""

            For i As Integer = 0 To args.Length - 1
                If i = 0 Then Continue For
                argumentos += args(i) & " "
            Next

            ' Trim drops the space appended after the last argument.
            argumentos = Trim(argumentos)
            If File.Exists(argumentos) Then
                Dim info As New FileInfo(argumentos)
                ' Extension keeps its dot and case, so ".XML" becomes "xml" here.
                Dim ext = info.Extension.Replace(".", "").ToLower
                Select Case ext
                    Case "nibiruUP"
                    Case "xml"
                        CargarArchivo(info.FullName)

                    Case Else
                        Exit Sub
                End Select
            Else
                If argumentos.Contains("#") Then
                    ' "tick 30#copiar ip" runs two commands in order. The pieces are not trimmed,
                    ' so "tick 30 # cerrar" gives "tick 30 ", which matches no case.
                    For Each comando As String In argumentos.Split("#"c)

                        ' Lower-casing lets "Cerrar" or "TICK 5" match the lower-case cases below.
                        ejecutarComando(comando.ToLower)

                    Next
                Else
                    ejecutarComando(argumentos.ToLower)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Text that matches no case does nothing. Through this route only the intervals 60, 30, 15 and
    ''' 5 can be chosen.
    ''' </summary>
    Private Sub ejecutarComando(ByVal cmd As String)
        Select Case cmd
            Case "exportar dominios"
                ExportarDominios()
            Case "iprenew"
                renovarIpLocal()

            Case "copiar ip"
                CopiarIP()
            Case "actualizar"
                Actualizar()

            Case "detener"
                My.Application.Temporizador.Detener()

            Case "tick 60"
                CambiarTiempo(60)

            Case "tick 30"
                CambiarTiempo(30)

            Case "tick 15"
                CambiarTiempo(15)

            Case "tick 5"
                CambiarTiempo(5)

            Case "cerrar"
                Salir()
        End Select
    End Sub

    ''' <summary>
    ''' Writes the extension key under the classes root with the dot-less name as its default value,
    ''' e.g. ".DonDNSNET" gives "DonDNSNET". That name's shell\open\command starts this executable
    ''' with the opened file as "%1". On that start ProcesarArgumentos receives the path.
    ''' </summary>
    Public Sub asociarextension()
        Dim input As String = ".DonDNSNET" 'el nombre de la extension
        Dim descripcion As String = input.Substring(1, input.Length - 1)
        'removemos la extension si la hay
        Try
            ' Deleting the old tree first leaves no stale values. DeleteSubKeyTree throws when the
            ' key is absent, and the empty Catch lets registration go on.
            My.Computer.Registry.ClassesRoot.DeleteSubKeyTree(input)
        Catch ex As Exception
        End Try

        ' Without rights to the classes root (a user who is not an administrator) the association
        ' is not written and the program starts all the same.
        Try
            'creamos la extension
            My.Computer.Registry.ClassesRoot.CreateSubKey(input).SetValue("", descripcion, _
            Microsoft.Win32.RegistryValueKind.String)

            'creamos la descripcion e icono asociado y guardamos los cambios
            My.Computer.Registry.ClassesRoot.CreateSubKey("DonDNSNET\shell\open\command").SetValue("", """" & My.Application.Info.DirectoryPath & _
            "\" & My.Application.Info.AssemblyName & ".exe"" ""%1"" ", Microsoft.Win32.RegistryValueKind.String)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The order matters. CargarConfig may call Actualizar, which walks MisDominios, so the data
    ''' must be loaded first. menuico reads cfg.Idioma, so the menu is built after the configuration
    ''' is loaded. ProcesarArgumentos runs last because loaded files merge into the existing stores
    ''' and commands change cfg.
    ''' </summary>
    Public Sub Cargar()
        AddHandler My.Application.nfi.DoubleClick, AddressOf Maximizar
        ' This attaches to the Temporizador that exists at this moment. CambiarTiempo, reached
        ' through CargarConfig, may create a new one and attaches its own handler.
        AddHandler My.Application.Temporizador.Actualizado, AddressOf HostsActualizados
        My.Application.nfi.BalloonTipIcon = ToolTipIcon.None
        My.Application.nfi.Text = "NortaRa.NET"

        My.Application.nfi.Icon = Welronor.Recursos.ObtenerIcono()
        AddHandler My.Application.nfi.MouseDown, AddressOf Mostrarinfo

        CargarDatos()
        CargarConfig()

        My.Application.nfi.ContextMenuStrip = menuico()

        ProcesarArgumentos()
        asociarextension()

    End Sub

    Public Sub Salir()

        ' Everything is saved and the tray icon hidden before End, because End stops the process
        ' at once.
        ' While minimized the form is disposed and Minimizar has already kept its position.
        If Not My.Application.minimizado Then My.Application.cfg.Posicion = Form1.Location
        GuardarConfig()
        GuardarDatos()

        My.Application.nfi.Visible = False
        End
    End Sub

    ''' <summary>
    ''' These are the same fixed file names that CargarDatos reads back.
    ''' </summary>
    Public Sub GuardarDatos()
        My.Application.MisClaves.Guardar(My.Application.midir & "\claves.xml")
        My.Application.MisDominios.Guardar(My.Application.midir & "\dominios.xml")
    End Sub

    Public Sub GuardarConfig()
        My.Application.cfg.Guardar(My.Application.midir & "\config.xml")
    End Sub

    Public Sub CargarDatos()
        My.Application.MisDominios = New Objetos.AlmacenDominios(My.Application.midir & "\dominios.xml")
        My.Application.MisClaves = New GarsaNor.Objetos.AlmacenClaves(My.Application.midir & "\claves.xml")
    End Sub

    ''' <summary>
    ''' Decides between showing the form and staying in the tray, may start an immediate update,
    ''' sets the timer interval, and then places the form.
    ''' </summary>
    Public Sub CargarConfig()
        My.Application.cfg = New Config.Configuracion(My.Application.midir & "\config.xml")

        If Not My.Application.cfg.IniciarMinimizado Then
            Maximizar()
        Else
            Minimizar()
        End If

        'si hay que actualizar al iniciar
        If My.Application.cfg.ActualizarAlIniciar Then
            Actualizar()
        End If

        ' CambiarTiempo validates the stored interval and starts the timer only when it is
        ' positive.
        CambiarTiempo(My.Application.cfg.TiempoActualizacion)

        ' Position (0,0) counts as "nothing saved", so the form is centered. A window that was
        ' really saved at the top-left corner is centered too.
        If My.Application.cfg.Posicion <> New Point(0, 0) Then
            Form1.StartPosition = FormStartPosition.Manual
            Form1.Location = My.Application.cfg.Posicion
        Else
            Form1.StartPosition = FormStartPosition.CenterScreen
        End If


        Console.WriteLine(My.Application.Temporizador.EnMarcha.ToString)
    End Sub

    ''' <summary>
    ''' Reacts only to the middle mouse button and builds a three-part balloon: the last update
    ''' time, the count of enabled domains, and the update interval.
    ''' </summary>
    Public Sub Mostrarinfo(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            Dim habilitados As Integer = 0
            For Each dominio As Objetos.Dominio In My.Application.MisDominios
                If dominio.Habilitado Then
                    habilitados += 1
                End If
            Next

            Dim idioma As String = My.Application.cfg.Idioma
            Dim frases As Cultura.Frases = MisFrases.Form1()
            ' With no enabled domains the "sindomsact" phrase is shown. Otherwise the count is
            ' prefixed to "domshab", e.g. 3 followed by that phrase.
            Dim bloqueinfo As String = IIf(habilitados <= 0, frases.Obtener("sindomsact", idioma), habilitados & frases.Obtener("domshab", idioma)) & vbNewLine
            ' The format is "{0}" plus either the every-minutes phrase or the disabled phrase. {0}
            ' receives "aact", and any {1} in the chosen phrase receives TiempoActualizacion.
            Dim bloqueactu As String = String.Format("{0}" & IIf(My.Application.cfg.TiempoActualizacion > 0, frases.Obtener("everymins", idioma), frases.Obtener("desact", idioma)), frases.Obtener("aact", idioma), My.Application.cfg.TiempoActualizacion)
            ' The last-update line appears only once a timestamp has been stored by
            ' HostsActualizados.
            Dim textomensaje As String = IIf(String.IsNullOrEmpty(My.Application.cfg.UltimaActualizacionDeHosts), "", frases.Obtener("lastupdt", idioma) + My.Application.cfg.UltimaActualizacionDeHosts & vbNewLine) & bloqueinfo & bloqueactu
            MostrarMensaje(textomensaje, "NortaRa.NET", ToolTipIcon.Info, 5000)
            frases = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The icon is made visible even while the form is showing. In that case closing or clicking
    ''' the balloon hides the icon again through mensajeoff. While minimized the handlers are
    ''' removed, so the icon stays as the way back to the form.
    ''' </summary>
    Public Sub MostrarMensaje(ByVal texto As String, ByVal titulo As String, Optional ByVal icono As System.Windows.Forms.ToolTipIcon = ToolTipIcon.None, Optional ByVal tiempo As Integer = 3000)
        With My.Application.nfi
            .Visible = True
            .BalloonTipIcon = icono
            .BalloonTipText = texto
            .BalloonTipTitle = titulo
            If Not My.Application.minimizado Then
                ' Removed first, so each balloon leaves one handler pair.
                RemoveHandler My.Application.nfi.BalloonTipClosed, AddressOf mensajeoff
                RemoveHandler My.Application.nfi.BalloonTipClicked, AddressOf mensajeoff
                AddHandler My.Application.nfi.BalloonTipClosed, AddressOf mensajeoff
                AddHandler My.Application.nfi.BalloonTipClicked, AddressOf mensajeoff
            Else
                ' RemoveHandler on a handler that is not attached does nothing, so this is
                ' harmless when no balloon was shown before.
                RemoveHandler My.Application.nfi.BalloonTipClicked, AddressOf mensajeoff
                RemoveHandler My.Application.nfi.BalloonTipClosed, AddressOf mensajeoff
            End If
            Try
                .ShowBalloonTip(tiempo)
            Catch ex As NullReferenceException
                ' Under Mono the first balloon after mensajeoff hid the icon fails once; the second try shows it.
                .ShowBalloonTip(tiempo)
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Hides the icon only while the form is open, because in the tray the icon is the only visible
    ''' entry point.
    ''' </summary>
    Public Sub mensajeoff(ByVal sender As Object, ByVal e As EventArgs)
        If Not My.Application.minimizado Then
            My.Application.nfi.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the tray menu with localized texts: update (F5), show, separator, documentation, copy
    ''' IP, separator, exit. The AddRange order sets the display order, not the declaration order.
    ''' </summary>
    Public Function menuico() As ContextMenuStrip
        Dim micontextmnu As New ContextMenuStrip
        Dim accion1 As New ToolStripMenuItem
        Dim separador1 As New ToolStripSeparator
        Dim accion2 As New ToolStripMenuItem
        Dim accion3 As New ToolStripMenuItem
        Dim separador2 As New ToolStripSeparator
        Dim accion4 As New ToolStripMenuItem
        Dim accion5 As New ToolStripMenuItem
        Dim idioma As String = My.Application.cfg.Idioma
        Dim frases As Cultura.Frases = MisFrases.icono()
        micontextmnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {accion5, accion1, separador1, accion2, accion3, separador2, accion4})
        micontextmnu.Name = "ContextMenuStrip1"
        micontextmnu.Size = New System.Drawing.Size(165, 104)

        accion1.Name = "MostrarToolStripMenuItem"
        accion1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        accion1.Size = New System.Drawing.Size(164, 22)
        accion1.Text = frases.Obtener("MostrarToolStripMenuItem", idioma)
        accion5.Name = "MostrarToolStripMenuItem"
        accion5.ShortcutKeys = System.Windows.Forms.Keys.F5
        accion5.Size = New System.Drawing.Size(164, 22)
        accion5.Text = frases.Obtener("ActualizarDominiosToolStripMenuItem", idioma)

        separador1.Name = "ToolStripSeparator2"
        separador1.Size = New System.Drawing.Size(161, 6)

        accion2.Name = "DocumentaciónToolStripMenuItem1"
        accion2.ShortcutKeys = System.Windows.Forms.Keys.F1
        accion2.Size = New System.Drawing.Size(164, 22)
        accion2.Text = frases.Obtener("DocumentaciónToolStripMenuItem1", idioma)

        accion3.Name = "CopiarIPToolStripMenuItem"
        accion3.Size = New System.Drawing.Size(164, 22)
        accion3.Text = frases.Obtener("CopiarIPToolStripMenuItem", idioma)

        separador2.Name = "ToolStripSeparator3"
        separador2.Size = New System.Drawing.Size(161, 6)
        accion4.Name = "SalirToolStripMenuItem1"
        accion4.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        accion4.Size = New System.Drawing.Size(164, 22)
        accion4.Text = frases.Obtener("SalirToolStripMenuItem1", idioma)
        frases = Nothing
        ' Parameterless Subs such as Actualizar and Salir can handle Click through Visual Basic
        ' relaxed delegate conversion.
        AddHandler accion5.Click, AddressOf Actualizar
        AddHandler accion4.Click, AddressOf Salir
        AddHandler accion1.Click, AddressOf Maximizar
        AddHandler accion3.Click, AddressOf CopiarIP
        AddHandler accion2.Click, AddressOf Documentacion

        Return micontextmnu
    End Function

    ''' <summary>
    ''' Runs when the timer raises Actualizado and also at the end of Actualizar. It writes the
    ''' current local time to the label and to cfg, then saves cfg so Mostrarinfo can show the time
    ''' after a restart.
    ''' </summary>
    Public Sub HostsActualizados()
        Dim frases As Cultura.Frases = MisFrases.Form1()
        Dim idioma As String = My.Application.cfg.Idioma
        MostrarMensaje(frases.Obtener("allhostup", idioma), frases.Obtener("domsactu", idioma))
        Form1.Label1.Text = frases.Obtener("lastupdt", idioma) & DateTime.Now.ToString
        frases = Nothing
        My.Application.cfg.UltimaActualizacionDeHosts = DateTime.Now.ToString
        GuardarConfig()
    End Sub


    ''' <summary>
    ''' Only failures produce a balloon. In "noupdt", {1} becomes the updater's message and {0}
    ''' becomes a line break, and the title's {0} becomes the host.
    ''' </summary>
    Public Sub HostActualizado(ByVal host As String, ByVal ok As Boolean, ByVal mensaje As String)
        If Not ok Then
            Dim idioma As String = My.Application.cfg.Idioma
            Dim frases As Cultura.Frases = MisFrases.Form1()
            MostrarMensaje(frases.Obtener("noupdt", idioma).Replace("{1}", mensaje).Replace("{0}", vbNewLine), frases.Obtener("noupdtit", idioma).Replace("{0}", host))
            frases = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Keeps the form position before disposing the form, saves the settings, and drops the process
    ''' to Idle priority while in the tray.
    ''' </summary>
    Public Sub Minimizar()
        My.Application.minimizado = True
        My.Application.nfi.Visible = True
        ' Testing the m_Form1 backing field avoids creating the default Form1 instance only to
        ' dispose it.
        If My.Forms.m_Form1 IsNot Nothing Then
            My.Application.cfg.Posicion = Form1.Location
            Form1.Dispose()
        End If
        GuardarConfig()
        Process.GetCurrentProcess.PriorityClass = ProcessPriorityClass.Idle

    End Sub

    ''' <summary>
    ''' Restores Normal priority, hides the tray icon and shows the form at the saved position.
    ''' TopMost and Focus bring the form in front of other windows.
    ''' </summary>
    Public Sub Maximizar()
        Process.GetCurrentProcess.PriorityClass = ProcessPriorityClass.Normal
        My.Application.minimizado = False
        My.Application.nfi.Visible = False
        Form1.StartPosition = FormStartPosition.Manual
        Form1.Location = My.Application.cfg.Posicion
        Form1.Show()
        Form1.TopMost = True
        Form1.Focus()
    End Sub

    Public Sub IniciarConWindows(ByVal si As Boolean)
        Funciones.Acciones.IWindows(My.Application.Info.AssemblyName, si)

    End Sub

    ''' <summary>
    ''' When the timer is already running with the requested interval, nothing changes, e.g. "tick
    ''' 30" while at 30. Otherwise the running timer is stopped. Only members of TiempoActualizacion
    ''' are stored, and any other value is saved as Desactivado.
    ''' </summary>
    Public Sub CambiarTiempo(ByVal tm As Integer)
        With My.Application
            If .Temporizador.EnMarcha Then
                If .cfg.TiempoActualizacion = tm Then
                    Return
                Else
                    .Temporizador.Detener()
                End If
            End If

            If tm = TiempoActualizacion.Desactivado OrElse tm = TiempoActualizacion.Minimo OrElse tm = TiempoActualizacion.Poco _
                OrElse tm = TiempoActualizacion.Medio OrElse tm = TiempoActualizacion.Maximo Then
                .cfg.TiempoActualizacion = tm
            Else
                .cfg.TiempoActualizacion = TiempoActualizacion.Desactivado
            End If
            GuardarConfig()

            ' A positive tm gets a fresh Temporizador with HostsActualizados attached. Zero or
            ' less leaves the timer stopped.
            If tm > 0 Then
                .Temporizador = New Temporizador
                AddHandler .Temporizador.Actualizado, AddressOf HostsActualizados
                .Temporizador.Comenzar()

            End If
        End With
    End Sub

    ''' <summary>
    ''' Asks first for the id and then for the key, with "addkey5" as the key's default text. A
    ''' cancelled InputBox returns an empty string, which is passed on unchanged. Note that the
    ''' ApiKey constructor takes the key first.
    ''' </summary>
    Public Function ObtenerCredenciales() As Objetos.ApiKey
        Dim idioma As String = My.Application.cfg.Idioma
        Dim id As String = InputBox(MisFrases.Form1().Obtener("addkey1", idioma), MisFrases.Form1().Obtener("addkey2", idioma))
        Dim key As String = InputBox(MisFrases.Form1().Obtener("addkey3", idioma), MisFrases.Form1().Obtener("addkey4", idioma), MisFrases.Form1().Obtener("addkey5", idioma))
        Return New Objetos.ApiKey(key, id)
    End Function

    ''' <summary>
    ''' Without a network only a warning balloon is shown. Otherwise each enabled domain is updated
    ''' with the key found by its CredencialesID.
    ''' </summary>
    Public Sub Actualizar()
        If Not My.Computer.Network.IsAvailable Then
            Dim idioma = My.Application.cfg.Idioma
            Dim frases As Cultura.Frases = MisFrases.icono()
            MostrarMensaje(frases.Obtener("sinconexion", idioma), frases.Obtener("sinconexiont", idioma), ToolTipIcon.Warning, 5000)
            frases = Nothing
        Else
            For Each dm As Objetos.Dominio In My.Application.MisDominios
                If dm.Habilitado Then
                    Dim actualizador As New GarsaNor.ActualizartHost(dm, My.Application.MisClaves.Obtener(dm.CredencialesID))
                    ' HostActualizado turns a failed result into a balloon that names the host.
                    AddHandler actualizador.Actualizado, AddressOf HostActualizado
                    actualizador.Actualizar()
                End If
            Next
            ' Runs once every enabled domain's updater has been called, whatever their individual
            ' results.
            HostsActualizados()
        End If
    End Sub

    ''' <summary>
    ''' The shell opens the default mail client for this mailto URI.
    ''' </summary>
    Public Sub Reportar()
        Process.Start("mailto:soporte@mail.example?subject=nortara")
    End Sub

    Public Sub Documentacion()
        Ayuda.ayuda()
    End Sub

    Public Sub VerClaves()
        frmclaves.Show()
    End Sub

    Public Sub VerDominios()
        frmdom.Show()
    End Sub

    Public Sub CopiarIP()
        ' Copies the first entry that ObtenerIP returns, so there must be at least one entry.
        Clipboard.SetText(Funciones.Acciones.ObtenerIP()(0))
    End Sub

    Public Sub visitardond()
        Process.Start("http://telvoro.com")
    End Sub

    ''' <summary>
    ''' The text returned by the renewal is shown as the balloon body for five seconds.
    ''' </summary>
    Public Sub renovarIpLocal()
        Dim resultado As String = Funciones.Acciones.RenovarIPLocal()
        MostrarMensaje(resultado, MisFrases.Form1().Obtener("iprentit", My.Application.cfg.Idioma), ToolTipIcon.None, 5000)
    End Sub

    ''' <summary>
    ''' Exports one host per line for every domain, enabled or not, to a text file the user chooses.
    ''' </summary>
    Public Sub ExportarDominios()
        Dim texto As String = ""
        For Each dm As Objetos.Dominio In My.Application.MisDominios
            texto += dm.Host & vbNewLine
        Next
        Dim idioma As String = My.Application.cfg.Idioma
        Dim save As New SaveFileDialog
        save.Filter = "TXT|*.txt"
        save.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        save.OverwritePrompt = True
        save.Title = MisFrases.Form1().Obtener("exportit", idioma)
        Dim respuesta As DialogResult = save.ShowDialog()
        If respuesta = DialogResult.OK Or respuesta = DialogResult.Yes Then
            ' StreamWriter replaces an existing file; OverwritePrompt has already asked the user.
            ' A write error becomes a balloon, and the writer is closed in both cases.
            Dim escritor As New StreamWriter(save.FileName)
            Try
                escritor.Write(texto)
            Catch ex As Exception
                MostrarMensaje("Error :" & ex.Message, MisFrases.Form1().Obtener("exportit", idioma), ToolTipIcon.Error)
            End Try
            escritor.Close()
        End If

    End Sub

    ''' <summary>
    ''' Tests the file in turn as configuration, then as a domain store, then as a key store, and
    ''' the first constructor that does not throw decides the type. A configuration replaces the
    ''' settings, while domains and keys are merged, skipping entries the stores already contain. A
    ''' missing file or a file that fits none of these changes nothing.
    ''' </summary>
    Public Sub CargarArchivo(ByVal ruta As String)
        If File.Exists(ruta) Then
            Dim esConfiguracion As Boolean = True
            Dim sonDominios As Boolean = True
            Dim sonClaves As Boolean = True
            Dim configuracion As New Config.Configuracion
            Dim dominios As New Objetos.AlmacenDominios
            Dim claves As New Objetos.AlmacenClaves
            Try
                configuracion = New Config.Configuracion(ruta)
            Catch ex As Exception
                esConfiguracion = False
            End Try

            If Not esConfiguracion Then
                Try
                    dominios = New Objetos.AlmacenDominios(ruta)
                Catch ex As Exception
                    sonDominios = False
                End Try

                If Not sonDominios Then
                    Try
                        claves = New Objetos.AlmacenClaves(ruta)
                    Catch ex As Exception
                        sonClaves = False
                    End Try

                    If Not sonClaves Then
                        Exit Sub
                    End If

                End If

            End If

            If esConfiguracion Then
                ' The parsed copy served only as a format test. The file is loaded again into the
                ' configuration object held by My.Application.
                My.Application.cfg.Cargar(ruta)
            ElseIf sonDominios Then
                For Each dominio As Objetos.Dominio In dominios
                    If Not My.Application.MisDominios.Contains(dominio) Then
                        My.Application.MisDominios.Add(dominio)
                    End If
                Next
            ElseIf sonClaves Then
                For Each clave As Objetos.ApiKey In claves
                    If Not My.Application.MisClaves.Contains(clave) Then
                        My.Application.MisClaves.Add(clave)
                    End If
                Next
            Else
                Exit Sub
            End If

        End If

    End Sub

End Module
