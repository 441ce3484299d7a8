' Main window of a tray-based updater: it shows the machine's IP, lets the user copy it or start
' an update, and maps menu choices onto settings. Settings live in My.Application.cfg; every
' handler that changes them calls aplicacion.GuardarConfig, and the language change also calls
' Cargarfrases. The constructor wires handlers, shows the IP and mirrors cfg into the menu checks.
' It then runs Cargarfrases to translate every text through MisFrases.Form1 and
' HayDominiosHabilitados to decide whether Button1 is enabled. lb_miip keeps two values: Text
' holds the translated caption, and Tag holds the bare IP used for copying.
Imports GarsaNor
Imports GarsaNor.Funciones

Public Class Form1

#Region "Events"

    ''' <summary>
    ''' The close request goes to aplicacion.Minimizar, and this handler does not set e.Cancel
    ''' itself.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Si cierran el programa lo minimizamos al tray.
        aplicacion.Minimizar()
    End Sub

    ''' <summary>
    ''' The interval items act as a radio group. The number passed is the item's Tag, in minutes.
    ''' </summary>
    Private Sub TiempoDeActualizaciónToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TiempoDeActualizaciónToolStripMenuItem.DropDownItemClicked
        Dim marcado As ToolStripMenuItem = Nothing
        Dim minutos As Integer = 0

        ' Every item is unchecked first and only the one whose Name matches the clicked item is
        ' checked again, so one interval remains checked.
        For Each item As ToolStripMenuItem In TiempoDeActualizaciónToolStripMenuItem.DropDownItems
            item.Checked = False
            If e.ClickedItem.Name = item.Name Then
                'elemento marcado
                marcado = item
                ' CInt converts the Tag, so an item whose Tag is "15" passes 15 to CambiarTiempo.
                minutos = CInt(item.Tag)
            End If
        Next
        ' The check is applied after the loop so the unchecking pass cannot clear it again.
        marcado.Checked = True

        aplicacion.CambiarTiempo(minutos)
    End Sub
    Private Sub AlInicioToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles AlInicioToolStripMenuItem.DropDownItemClicked
        ' Unlike the interval menu, each item here toggles on its own, so several can be checked
        ' at once. Items are matched by Name.
        For Each item As ToolStripMenuItem In AlInicioToolStripMenuItem.DropDownItems
            If item.Name = e.ClickedItem.Name Then
                If item.Checked = True Then
                    item.Checked = False
                Else
                    item.Checked = True
                End If

                ' The Tag selects the cfg flag. "win" also calls aplicacion.IniciarConWindows with
                ' the new state, while "min" and "act" only change cfg. An item with any other Tag
                ' still toggles and is still saved.
                Select Case item.Tag
                    Case "win"
                        My.Application.cfg.IniciarConWindows = item.Checked
                        aplicacion.IniciarConWindows(item.Checked)
                    Case "min"
                        My.Application.cfg.IniciarMinimizado = item.Checked
                    Case "act"
                        My.Application.cfg.ActualizarAlIniciar = item.Checked
                End Select
                ' Saving happens once per click, after cfg holds the new value.
                aplicacion.GuardarConfig()
            End If
        Next
    End Sub
    Private Sub IdiomaToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles IdiomaToolStripMenuItem.DropDownItemClicked
        ' The Tag is the language code. Cargarfrases knows "en", "de", "fr", "gl", "eu" and "ca",
        ' and any other code shows as Castellano.
        My.Application.cfg.Idioma = CStr(e.ClickedItem.Tag)
        aplicacion.GuardarConfig()
        ' Saving comes first, and Cargarfrases then rereads cfg.Idioma to reset the checks and
        ' texts.
        Cargarfrases()
    End Sub
#End Region


#Region "elementos"
    ''' <summary>
    ''' Muestra informacion de la versión.
    ''' </summary>
    Sub MostrarVersion()
        MsgBox( _
                  "v " & My.Application.Info.Version.ToString & vbNewLine & _
                  My.Application.Info.CompanyName & vbNewLine & _
                  My.Application.Info.Description & vbNewLine & vbNewLine & _
                  My.Application.Info.Copyright _
                  , MsgBoxStyle.OkOnly, My.Application.Info.ProductName)
    End Sub
    Public Sub CopiarIP()
        ' The Tag is copied, not the Text, because the Text also carries the translated prefix and
        ' the country.
        If Not String.IsNullOrEmpty(CStr(Me.lb_miip.Tag)) Then
            Clipboard.SetText(CStr(Me.lb_miip.Tag))
        Else
            'nada que copiar
        End If
    End Sub
    Public Sub ActualizarAhora()
        ' HayDominiosHabilitados can open the domain dialog, and it blocks the update unless at
        ' least one enabled domain exists.
        If HayDominiosHabilitados() Then
            ' The first element of the returned array is treated as the IP and the second as the
            ' country, so the array must have at least two entries.
            Dim miip As String() = Funciones.Acciones.ObtenerIP()
            Vermiip(miip(0), miip(1))
            ' The label shows the new IP before aplicacion.Actualizar runs.
            aplicacion.Actualizar()
        End If
    End Sub
    Public Sub Vermiip(ByVal ip As String, Optional ByVal country As String = "")
        lb_miip.Text = MisFrases.Form1.Obtener("lb_miip", My.Application.cfg.Idioma) & ip & IIf(country = "", "", "(" & country & ")")
        ' CopiarIP reads this Tag.
        lb_miip.Tag = ip
    End Sub
#End Region


#Region "Metodos"

    ''' <summary>
    ''' Three steps run in order: check the language item, translate every caption, then refresh the
    ''' last-update label and the IP.
    ''' </summary>
    Public Sub Cargarfrases()
        'Cargamos el idioma del programa.
        Dim idioma As String = My.Application.cfg.Idioma
        ' A missing language becomes "es". No Case matches "es", so it falls to Case Else like any
        ' unknown code.
        If String.IsNullOrEmpty(idioma) Then idioma = "es"
        ' Each branch checks one of the seven language items and unchecks the other six.
        Select Case idioma
            Case "en"
                Me.InglésToolStripMenuItem.Checked = True
                Me.CastellanoToolStripMenuItem.Checked = False
                Me.CatalánToolStripMenuItem.Checked = False
                Me.VascoToolStripMenuItem.Checked = False
                Me.GallegoToolStripMenuItem.Checked = False
                Me.FrancésToolStripMenuItem.Checked = False
                Me.AlemánToolStripMenuItem.Checked = False
            Case "de"
                Me.AlemánToolStripMenuItem.Checked = True
                Me.CastellanoToolStripMenuItem.Checked = False
                Me.InglésToolStripMenuItem.Checked = False
                Me.CatalánToolStripMenuItem.Checked = False
                Me.VascoToolStripMenuItem.Checked = False
                Me.GallegoToolStripMenuItem.Checked = False
                Me.FrancésToolStripMenuItem.Checked = False
            Case "fr"
                Me.FrancésToolStripMenuItem.Checked = True
                Me.CastellanoToolStripMenuItem.Checked = False
                Me.InglésToolStripMenuItem.Checked = False
                Me.CatalánToolStripMenuItem.Checked = False
                Me.VascoToolStripMenuItem.Checked = False
                Me.GallegoToolStripMenuItem.Checked = False
                Me.AlemánToolStripMenuItem.Checked = False
            Case "gl"
                Me.GallegoToolStripMenuItem.Checked = True
                Me.CastellanoToolStripMenuItem.Checked = False
                Me.InglésToolStripMenuItem.Checked = False
                Me.CatalánToolStripMenuItem.Checked = False
                Me.VascoToolStripMenuItem.Checked = False
                Me.FrancésToolStripMenuItem.Checked = False
                Me.AlemánToolStripMenuItem.Checked = False
            Case "eu"
                Me.VascoToolStripMenuItem.Checked = True
                Me.InglésToolStripMenuItem.Checked = False
                Me.CastellanoToolStripMenuItem.Checked = False
                Me.FrancésToolStripMenuItem.Checked = False
                Me.AlemánToolStripMenuItem.Checked = False
                Me.CatalánToolStripMenuItem.Checked = False
                Me.GallegoToolStripMenuItem.Checked = False
            Case "ca"
                Me.CatalánToolStripMenuItem.Checked = True
                Me.InglésToolStripMenuItem.Checked = False
                Me.CastellanoToolStripMenuItem.Checked = False
                Me.VascoToolStripMenuItem.Checked = False
                Me.GallegoToolStripMenuItem.Checked = False
                Me.FrancésToolStripMenuItem.Checked = False
                Me.AlemánToolStripMenuItem.Checked = False
            Case Else
                Me.CastellanoToolStripMenuItem.Checked = True
                Me.InglésToolStripMenuItem.Checked = False
                Me.CatalánToolStripMenuItem.Checked = False
                Me.VascoToolStripMenuItem.Checked = False
                Me.GallegoToolStripMenuItem.Checked = False
                Me.FrancésToolStripMenuItem.Checked = False
                Me.AlemánToolStripMenuItem.Checked = False
        End Select

        'Idioma de inicio.
        ' The phrase keys are the control names written as literals, so they do not follow a
        ' rename of the control.
        With MisFrases.Form1
            'Botones
            Me.Button1.Text = .Obtener("Button1", idioma)
            ' This sets only the prefix; Vermiip below appends the IP and country.
            Me.lb_miip.Text = .Obtener("lb_miip", idioma)

            'Menús
            Me.AplicaciónToolStripMenuItem.Text = .Obtener("AplicaciónToolStripMenuItem", idioma)
            Me.MinimizarToolStripMenuItem1.Text = .Obtener("MinimizarToolStripMenuItem1", idioma)
            Me.AyudaToolStripMenuItem.Text = .Obtener("AyudaToolStripMenuItem", idioma)
            Me.SalirToolStripMenuItem.Text = .Obtener("SalirToolStripMenuItem", idioma)
            Me.DocumentaciónToolStripMenuItem.Text = .Obtener("DocumentaciónToolStripMenuItem", idioma)
            Me.ReportarErrorToolStripMenuItem.Text = .Obtener("ReportarErrorToolStripMenuItem", idioma)
            Me.OpcionesToolStripMenuItem.Text = .Obtener("OpcionesToolStripMenuItem", idioma)
            Me.TiempoDeActualizaciónToolStripMenuItem.Text = .Obtener("TiempoDeActualizaciónToolStripMenuItem", idioma)
            Me.AlInicioToolStripMenuItem.Text = .Obtener("AlInicioToolStripMenuItem", idioma)
            Me.IdiomaToolStripMenuItem.Text = .Obtener("IdiomaToolStripMenuItem", idioma)

            Me.CastellanoToolStripMenuItem.Text = .Obtener("CastellanoToolStripMenuItem", idioma)
            Me.InglésToolStripMenuItem.Text = .Obtener("InglésToolStripMenuItem", idioma)
            Me.MinimizarToolStripMenuItem.Text = .Obtener("MinimizarToolStripMenuItem", idioma)
            Me.ActualizarDominiosToolStripMenuItem.Text = .Obtener("ActualizarDominiosToolStripMenuItem", idioma)
            Me.IniciarConWindowsToolStripMenuItem.Text = .Obtener("IniciarConWindowsToolStripMenuItem", idioma)
            Me.DesactivadoToolStripMenuItem.Text = .Obtener("DesactivadoToolStripMenuItem", idioma)
            Me.Cada5MinutosToolStripMenuItem.Text = .Obtener("Cada5MinutosToolStripMenuItem", idioma)
            Me.Cada15MinutosToolStripMenuItem.Text = .Obtener("Cada10MinutosToolStripMenuItem", idioma)
            Me.Cada30MinutosToolStripMenuItem.Text = .Obtener("CadaToolStripMenuItem", idioma)
            Me.Cada60MinutosToolStripMenuItem.Text = .Obtener("Cada60MinutosToolStripMenuItem", idioma)
            Me.DatosToolStripMenuItem.Text = .Obtener("DatosToolStripMenuItem", idioma)
            Me.ClavesAPIToolStripMenuItem.Text = .Obtener("ClavesAPIToolStripMenuItem", idioma)
            Me.DominiosToolStripMenuItem.Text = .Obtener("DominiosToolStripMenuItem", idioma)

            'Menu idioma
            Me.AlemánToolStripMenuItem.Text = .Obtener("aleman", idioma)
            Me.FrancésToolStripMenuItem.Text = .Obtener("frances", idioma)
            Me.GallegoToolStripMenuItem.Text = .Obtener("gallego", idioma)
            Me.CatalánToolStripMenuItem.Text = .Obtener("catalan", idioma)
            Me.VascoToolStripMenuItem.Text = .Obtener("vasco", idioma)
            'Menu info
            Me.VersiónToolStripMenuItem.Text = MisFrases.Form1.Obtener("versionn", idioma)
        End With

        ' Label1 is rewritten only when a last-update value is stored; otherwise it keeps its
        ' current text.
        Dim ultima As String = My.Application.cfg.UltimaActualizacionDeHosts
        If Not String.IsNullOrEmpty(ultima) Then
            Label1.Text = MisFrases.Form1.Obtener("Label1", My.Application.cfg.Idioma) & ultima
        End If

        ' The IP is fetched again so the label takes the new language's prefix. Each language
        ' change therefore makes a fresh ObtenerIP call.
        Dim miip As String() = Funciones.Acciones.ObtenerIP()
        Vermiip(miip(0), miip(1))

        ' Refresh forces an immediate repaint with the new texts.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Returns True only when at least one domain in MisDominios has Habilitado set. With an empty
    ''' list it first shows a message for 3000 ms and opens frmadd as a modal dialog.
    ''' Button1.Enabled is set to match the result.
    ''' </summary>
    Public Function HayDominiosHabilitados() As Boolean
        Dim habilitado = True
        If My.Application.MisDominios.Count <= 0 Then
            aplicacion.MostrarMensaje( _
                                      MisFrases.Form1.Obtener("msgsindoms", My.Application.cfg.Idioma), _
                                      MisFrases.Form1.Obtener("msgsindomstit", My.Application.cfg.Idioma), _
                                      ToolTipIcon.Error, 3000)
            ' If the dialog closes with OK, the check goes on; any other result leaves habilitado
            ' False and the loop below is skipped.
            Dim Result As MsgBoxResult = frmadd.ShowDialog()
            If Result = MsgBoxResult.Ok Then
                habilitado = True
            Else
                habilitado = False
            End If
        End If

        'comprobar que hay dominios habilitados.
        If habilitado Then
            ' The list is still scanned after an OK from the dialog, so if every domain is
            ' disabled the result stays False.
            Dim hay = False
            For Each dom As Objetos.Dominio In My.Application.MisDominios
                If dom.Habilitado = True Then
                    hay = True
                    Exit For
                End If
            Next
            'asignamos el resultado.
            habilitado = hay
        End If
        Button1.Enabled = habilitado
        Return habilitado
    End Function
#End Region

#Region "Form control"
    ''' <summary>
    ''' InitializeComponent must run before any control is touched. HayDominiosHabilitados runs
    ''' last, so with no domains the add-domain dialog can appear before this form is shown.
    ''' </summary>
    Public Sub New()

        ' The ordering and the dialog timing are described in the summary above.
        MyBase.New()
        'InicializarComponent
        InitializeComponent()

        'Establecer la imagen y el icono.
        PictureBox1.Image = Welronor.Recursos.ObtenerImagen()
        Me.Icon = Welronor.Recursos.ObtenerIcono()

        'Manejador de eventos.

        AddHandler lb_miip.Click, AddressOf CopiarIP
        AddHandler MinimizarToolStripMenuItem1.Click, AddressOf aplicacion.Minimizar
        AddHandler SalirToolStripMenuItem.Click, AddressOf aplicacion.Salir
        AddHandler DocumentaciónToolStripMenuItem.Click, AddressOf aplicacion.Documentacion
        AddHandler ReportarErrorToolStripMenuItem.Click, AddressOf aplicacion.Reportar
        AddHandler DominiosToolStripMenuItem.Click, AddressOf aplicacion.VerDominios
        AddHandler ClavesAPIToolStripMenuItem.Click, AddressOf aplicacion.VerClaves
        AddHandler PictureBox1.DoubleClick, AddressOf aplicacion.visitardond
        AddHandler VersiónToolStripMenuItem.Click, AddressOf MostrarVersion
        ' Button1 runs ActualizarAhora, which checks the domains first; F5 in Form1_KeyDown calls
        ' aplicacion.Actualizar directly.
        AddHandler Button1.Click, AddressOf ActualizarAhora

        'Mostrar IP.
        Dim miip As String() = Funciones.Acciones.ObtenerIP()
        ' The IP is shown here, and Cargarfrases fetches it again a few lines later.
        Vermiip(miip(0), miip(1))

        With My.Application.cfg
            ' Each TiempoActualizacion value checks one item: Desactivado, Minimo, Poco, Medio and
            ' Maximo map to the Desactivado, Cada5, Cada15, Cada30 and Cada60 items. A value
            ' outside these five changes no item, so the checks set in the designer stay.
            Select Case .TiempoActualizacion
                Case TiempoActualizacion.Desactivado
                    DesactivadoToolStripMenuItem.Checked = True
                    Cada5MinutosToolStripMenuItem.Checked = False
                    Cada15MinutosToolStripMenuItem.Checked = False
                    Cada30MinutosToolStripMenuItem.Checked = False
                    Cada60MinutosToolStripMenuItem.Checked = False
                Case TiempoActualizacion.Minimo
                    DesactivadoToolStripMenuItem.Checked = False
                    Cada5MinutosToolStripMenuItem.Checked = True
                    Cada15MinutosToolStripMenuItem.Checked = False
                    Cada30MinutosToolStripMenuItem.Checked = False
                    Cada60MinutosToolStripMenuItem.Checked = False
                Case TiempoActualizacion.Poco
                    DesactivadoToolStripMenuItem.Checked = False
                    Cada5MinutosToolStripMenuItem.Checked = False
                    Cada15MinutosToolStripMenuItem.Checked = True
                    Cada30MinutosToolStripMenuItem.Checked = False
                    Cada60MinutosToolStripMenuItem.Checked = False
                Case TiempoActualizacion.Medio
                    DesactivadoToolStripMenuItem.Checked = False
                    Cada5MinutosToolStripMenuItem.Checked = False
                    Cada15MinutosToolStripMenuItem.Checked = False
                    Cada30MinutosToolStripMenuItem.Checked = True
                    Cada60MinutosToolStripMenuItem.Checked = False
                Case TiempoActualizacion.Maximo
                    DesactivadoToolStripMenuItem.Checked = False
                    Cada5MinutosToolStripMenuItem.Checked = False
                    Cada15MinutosToolStripMenuItem.Checked = False
                    Cada30MinutosToolStripMenuItem.Checked = False
                    Cada60MinutosToolStripMenuItem.Checked = True
            End Select
            ' Setting Checked in code does not raise DropDownItemClicked, so nothing is saved here
            ' and IniciarConWindows is not called.
            IniciarConWindowsToolStripMenuItem.Checked = .IniciarConWindows
            MinimizarToolStripMenuItem.Checked = .IniciarMinimizado
            ActualizarDominiosToolStripMenuItem.Checked = .ActualizarAlIniciar
        End With
        'Traducir la aplicación.
        Cargarfrases()
        'Habilitar o desabilitar botones.
        HayDominiosHabilitados()
    End Sub

    Private Sub Form1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' A form-level KeyDown sees keys while a child control has focus only when the form's
        ' KeyPreview is enabled.
        If e.KeyCode = Keys.F5 Then
            aplicacion.Actualizar()
        End If
    End Sub

#End Region


End Class
