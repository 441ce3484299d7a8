' PowerShell cmdlet Set-DomainIP that gathers an address, domain, API key and user name and hands
' them to ActualizartHost for an update. Each parameter property writes straight into the Dominio
' and ApiKey objects built in the constructor, so the cmdlet keeps no separate copies.
' ProcessRecord validates the values in order, stopping at the first missing one, then reports the
' update result through HostActualizado.
Imports System.Management.Automation
<System.Management.Automation.Cmdlet(System.Management.Automation.VerbsCommon.Set, "DomainIP")> Public Class SetDomainIP
    Inherits System.Management.Automation.Cmdlet

    Dim dom As GarsaNor.Objetos.Dominio
    Dim api As GarsaNor.Objetos.ApiKey
    ''' <summary>
    ''' Both objects are created before PowerShell binds parameters, since the property setters
    ''' write into them.
    ''' </summary>
    Sub New()
        dom = New GarsaNor.Objetos.Dominio()
        api = New GarsaNor.Objetos.ApiKey()
    End Sub

    <System.Management.Automation.Parameter()> _
    Public Property Ip() As String
        Get
            Return dom.IP
        End Get
        Set(ByVal value As String)
            dom.CambiarIP(value)
        End Set
    End Property

    <System.Management.Automation.Parameter()> _
    Public Property ApiKey() As String
        Get
            Return api.Clave
        End Get
        Set(ByVal value As String)
            api.CambiarClave(value)
        End Set
    End Property

    <System.Management.Automation.Parameter()> _
    Public Property UserName() As String
        Get
            Return api.UserName
        End Get
        Set(ByVal value As String)
            api.CambiarUsuario(value)
        End Set
    End Property

    <System.Management.Automation.Parameter()> _
    Public Property Dominio() As String
        Get
            Return dom.Host
        End Get
        Set(ByVal value As String)
            dom.CambiarHost(value)
        End Set
    End Property

    Protected Overrides Sub ProcessRecord()
        ' The IP is resolved before the other checks, so the lookup runs even when a later
        ' parameter is missing. Setting Ip stores the value in dom.
        If String.IsNullOrEmpty(Ip) Then
            Ip = Funciones.Acciones.ObtenerIP()(0)
        End If
        Me.WriteObject("Dirección IP: " & Ip)

        ' A missing domain, API key or user name each writes a non-terminating error and ends this
        ' record without creating the updater; lines already written stay in the output.
        If String.IsNullOrEmpty(Dominio) Then
            Dim er As New System.Management.Automation.ErrorRecord(New Exception("No has introducido el dominio"), _
                                                                   "null reference", _
                                                                   ErrorCategory.InvalidArgument, _
                                                                   Nothing)
            Me.WriteError(er)
            Return
        End If
        Me.WriteObject("Dominio: " & Dominio)

        If String.IsNullOrEmpty(ApiKey) Then
            Dim er As New System.Management.Automation.ErrorRecord(New Exception("No has introducido la clave API"), _
                                                                      "null reference", _
                                                                      ErrorCategory.InvalidArgument, _
                                                                      Nothing)
            Me.WriteError(er)
            Return
        End If
        Dim llaveSecreta As String = ""

        ' Builds a mask of the same length as the key so the key itself is not echoed, e.g. a
        ' 6-character key prints as ******.
        For x As Integer = 0 To ApiKey.Length - 1
            llaveSecreta &= "*"
        Next

        Me.WriteObject("APIKEY: " & llaveSecreta)

        If String.IsNullOrEmpty(UserName) Then
            Dim er As New System.Management.Automation.ErrorRecord(New Exception("No has introducido tu nombre de usuario"), _
                                                                      "null reference", _
                                                                      ErrorCategory.InvalidArgument, _
                                                                      Nothing)
            Me.WriteError(er)
            Return
        End If

        Me.WriteObject("Usuario: " & UserName)

        Me.WriteObject("Comenzando operación..")

        ' A new updater and handler are made per record, so handlers do not pile up across
        ' pipeline input; the handler is attached before ActualizarSync so results raised during
        ' that call are reported.
        Dim actualizador As New ActualizartHost(dom, api)

        AddHandler actualizador.Actualizado, AddressOf HostActualizado

        actualizador.ActualizarSync()
    End Sub

    ''' <summary>
    ''' Receives the updater's outcome: a failure becomes an error record carrying the message, and
    ''' success writes a confirmation naming the host.
    ''' </summary>
    Sub HostActualizado(ByVal host As String, ByVal ok As Boolean, ByVal mensaje As String)
        If Not ok Then
            Dim er As New System.Management.Automation.ErrorRecord(New System.Exception(mensaje), _
            "Exception", _
            ErrorCategory.NotSpecified, _
            Nothing)
            Me.WriteError(er)
        Else
            Me.WriteObject("Se ha actualizado correctamente el dominio " & host)
        End If
    End Sub
End Class
