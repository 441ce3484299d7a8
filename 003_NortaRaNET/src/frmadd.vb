Imports GarsaNor

Public Class frmadd

    ''' Lista las claves API guardadas por su nombre de usuario
    Public Sub ListarClaves()
        ' The items are the ApiKey objects themselves, so Añadir can cast SelectedItem straight
        ' back to ApiKey and the list shows each key's ToString.
        ComboBox1.Items.Clear()
        For Each k As Objetos.ApiKey In My.Application.MisClaves
            ComboBox1.Items.Add(k)
        Next
    End Sub

    ''' Añadir una nueva clave API, como frmclaves.Añadir, y elegirla
    Public Sub AñadirClave()
        Dim nueva As Objetos.ApiKey = aplicacion.ObtenerCredenciales
        ' An empty user name or key cancels the add, and nothing is stored or saved.
        If (String.IsNullOrEmpty(nueva.UserName) Or String.IsNullOrEmpty(nueva.Clave)) Then Exit Sub

        ' The key is stored and saved before the list is rebuilt, so ListarClaves already contains
        ' it.
        My.Application.MisClaves.Add(nueva)
        aplicacion.GuardarDatos()
        ListarClaves()
        ' Selecting works because the same instance that was just added is listed again.
        ComboBox1.SelectedItem = nueva
    End Sub

    ''' Añade el dominio con la clave elegida, habilitado, y cierra con OK
    Public Sub Añadir()
        Dim idioma As String = My.Application.cfg.Idioma
        Dim host As String = Trim(TextBox1.Text)
        ' Both checks show an error and return without setting DialogResult, so the modal dialog
        ' stays open for correction.
        If Not Funciones.Manipular.NombreDeHostValido(host) Then
            aplicacion.MostrarMensaje(MisFrases.frmadd.Obtener("nominc", idioma), Me.Text, ToolTipIcon.Error)
            Exit Sub
        End If
        If ComboBox1.SelectedItem Is Nothing Then
            aplicacion.MostrarMensaje(MisFrases.frmadd.Obtener("credunas", idioma), Me.Text, ToolTipIcon.Error)
            Exit Sub
        End If

        Dim dominio As New Objetos.Dominio(host)
        dominio.AsignarCredenciales(CType(ComboBox1.SelectedItem, Objetos.ApiKey))
        dominio.Habilitar(True)
        My.Application.MisDominios.Add(dominio)
        aplicacion.GuardarDatos()
        ' Setting DialogResult on a form shown with ShowDialog closes it and reports OK to the
        ' caller.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub frmadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim idioma As String = My.Application.cfg.Idioma
        With MisFrases.frmadd
            Me.Text = .Obtener("titulo", idioma)
            Label1.Text = .Obtener("Label1", idioma)
            Label2.Text = .Obtener("Label2", idioma)
            Label3.Text = .Obtener("", idioma)
            Button1.Text = .Obtener("Button1", idioma)
            Button3.Text = .Obtener("Button3", idioma)
        End With
        Me.Icon = Welronor.Recursos.ObtenerIcono
        Button2.Image = Welronor.Recursos.imgAdd

        ListarClaves()
        ' The first key is preselected, so the missing-key error in Añadir appears only when no
        ' keys are saved.
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
        ' Attached here rather than with Handles; relaxed delegate conversion lets the
        ' parameterless Añadir and AñadirClave receive Click, dropping sender and e.
        AddHandler Button1.Click, AddressOf Añadir
        AddHandler Button2.Click, AddressOf AñadirClave
    End Sub

End Class
