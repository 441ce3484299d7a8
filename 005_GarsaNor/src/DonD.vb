''' <summary>
''' Control que actualiza un dominio de TelvoRo con su usuario y su clave API
''' </summary>
''' <remarks></remarks>
Public Class DonD

    Private mostrarErrores_ As Boolean

    Public Sub New()
        InitializeComponent()
        pbEstado.Image = My.Resources.Shield_Grey
    End Sub

    ''' <summary>
    ''' Crea el control con los datos de la cuenta
    ''' </summary>
    ''' <param name="host">Dominio a actualizar</param>
    ''' <param name="usuario">Nombre de usuario de TelvoRo</param>
    ''' <param name="claveApi">Clave API de TelvoRo</param>
    Public Sub New(ByVal host As String, ByVal usuario As String, ByVal claveApi As String)
        Me.New()
        Me.Host = host
        Me.Usuario = usuario
        Me.ClaveApi = claveApi
    End Sub

    ''' <summary>
    ''' Dominio que se actualiza
    ''' </summary>
    Public Property Host() As String
        Get
            Return txHost.Text
        End Get
        Set(ByVal value As String)
            txHost.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Nombre de usuario de TelvoRo
    ''' </summary>
    Public Property Usuario() As String
        Get
            Return txUsuario.Text
        End Get
        Set(ByVal value As String)
            txUsuario.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Clave API de TelvoRo
    ''' </summary>
    Public Property ClaveApi() As String
        Get
            Return txClave.Text
        End Get
        Set(ByVal value As String)
            txClave.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Muestra los campos para editar el dominio, el usuario y la clave
    ''' </summary>
    Public Property MostrarControles() As Boolean
        Get
            Return pnAccion.Top > 0
        End Get
        Set(ByVal value As Boolean)
            pnCampos.Visible = value
            pnAccion.Top = If(value, pnCampos.Height, 0)
        End Set
    End Property

    ''' <summary>
    ''' Muestra el mensaje del servicio cuando la actualización falla
    ''' </summary>
    Public Property MostrarErrores() As Boolean
        Get
            Return mostrarErrores_
        End Get
        Set(ByVal value As Boolean)
            mostrarErrores_ = value
        End Set
    End Property

    ''' <summary>
    ''' Envía la IP pública actual del dominio a TelvoRo
    ''' </summary>
    Private Sub Actualizar()
        btActualizar.Enabled = False
        lbEstado.Text = "Actualizando.."
        Dim act As New ActualizartHost(New Objetos.Dominio(Host), New Objetos.ApiKey(ClaveApi, Usuario))
        AddHandler act.Actualizado, AddressOf Actualizado
        act.Actualizar()
    End Sub

    Private Sub Actualizado(ByVal host As String, ByVal ok As Boolean, ByVal mensaje As String)
        btActualizar.Enabled = True
        pbEstado.Image = If(ok, My.Resources.Shield_Green, My.Resources.Shield_Grey)
        If ok Then
            lbEstado.Text = "Actualizado"
        ElseIf MostrarErrores Then
            lbEstado.Text = mensaje
        Else
            lbEstado.Text = "No actualizado"
        End If
    End Sub

    Private Sub btActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btActualizar.Click
        Actualizar()
    End Sub

End Class
