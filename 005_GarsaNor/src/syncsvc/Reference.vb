' Wraps a SOAP Sync service in a client class and defines the payload and event-argument types it
' exchanges. Sync inherits SoapHttpClientProtocol. Each operation packs its arguments into an
' object array for Invoke, and each synchronous call casts the first element of the returned
' array. Async variants go through InvokeAsync with a lazily bound callback, which raises a
' matching Completed event carrying a CompletedEventArgs object; that object's Result rethrows any
' error or cancellation before it reads the value. SyncPack carries three strings, cfg, hosts and
' keys, up through Subir and down through Bajar.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace syncsvc
    
    ''' <summary>
    ''' The binding namespace is shared by every operation's action and request namespace below, so
    ''' changing it alters every message sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17626"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SyncSoap", [Namespace]:="http://act.pellania.example/Sync.asmx")>  _
    Public Class Sync
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callbacks handed to InvokeAsync, one per async operation. Each stays Nothing until the
        ''' first async call of its kind and is then reused for every later call.
        ''' </summary>
        Private SubirOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegistrarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BajarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller chose UseDefaultCredentials, rather than the constructor
        ''' switching it on for a local endpoint. The Url setter reads this flag before clearing
        ''' default credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below, not the base property
            ' directly.
            Me.Url = Global.GarsaNor.My.MySettings.Default.GarsaNor_syncsvc_Sync
            ' For a localhost endpoint on port 1024 or above, the current user's default
            ' credentials are enabled. The shadowed setter marks that choice as explicit, so the
            ' next line must follow it to record that the switch was automatic.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so this logic runs only when the property is reached
        ''' through a Sync-typed reference.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when moving from a local endpoint, where
                ' they were switched on automatically, to a non-local one. For example, going from
                ' port 8080 on localhost to a remote host clears them, while going from localhost
                ' 8080 to localhost 9090 keeps them. The flag is untouched because MyBase is used.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment here, True or False, marks the credential choice as explicit, which stops
        ''' the Url setter from overriding it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SubirCompleted As SubirCompletedEventHandler
        
        '''<remarks/>
        Public Event RegistrarCompleted As RegistrarCompletedEventHandler
        
        '''<remarks/>
        Public Event BajarCompleted As BajarCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://act.pellania.example/Sync.asmx/Subir", RequestNamespace:="http://act.pellania.example/Sync.asmx", ResponseNamespace:="http://act.pellania.example/Sync.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Subir(ByVal usr As String, ByVal pass As String, ByVal sb As SyncPack) As String
            ' Invoke finds this method's SOAP metadata by the name string, which must equal the
            ' method name. In Wrapped style the parameter names usr, pass and sb and their order
            ' form the request elements, so renaming or reordering them changes the message.
            Dim results() As Object = Me.Invoke("Subir", New Object() {usr, pass, sb})
            ' The service's single return value is element 0 of the results array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SubirAsync(ByVal usr As String, ByVal pass As String, ByVal sb As SyncPack)
            ' Passes Nothing as userState, so a handler cannot tell this call apart from other
            ' calls made without state.
            Me.SubirAsync(usr, pass, sb, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SubirAsync(ByVal usr As String, ByVal pass As String, ByVal sb As SyncPack, ByVal userState As Object)
            If (Me.SubirOperationCompleted Is Nothing) Then
                Me.SubirOperationCompleted = AddressOf Me.OnSubirOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, OnSubirOperationCompleted receives
            ' an InvokeCompletedEventArgs, posted to the synchronization context that was current
            ' when this method ran.
            Me.InvokeAsync("Subir", New Object() {usr, pass, sb}, Me.SubirOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubirOperationCompleted(ByVal arg As Object)
            ' SubirCompletedEvent is the backing field Visual Basic declares for the
            ' SubirCompleted event. It is Nothing when no handler is attached, and then the
            ' outcome is dropped without building any arguments.
            If (Not (Me.SubirCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results may hold nothing usable when Error is set or the call was cancelled,
                ' which is why Result checks before it reads.
                RaiseEvent SubirCompleted(Me, New SubirCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://act.pellania.example/Sync.asmx/Registrar", RequestNamespace:="http://act.pellania.example/Sync.asmx", ResponseNamespace:="http://act.pellania.example/Sync.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Registrar(ByVal usr As String, ByVal mail As String, ByVal pss As String) As String
            ' Follows the same pattern as Subir, sending usr, mail and pss and returning the
            ' service's string reply.
            Dim results() As Object = Me.Invoke("Registrar", New Object() {usr, mail, pss})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RegistrarAsync(ByVal usr As String, ByVal mail As String, ByVal pss As String)
            Me.RegistrarAsync(usr, mail, pss, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegistrarAsync(ByVal usr As String, ByVal mail As String, ByVal pss As String, ByVal userState As Object)
            If (Me.RegistrarOperationCompleted Is Nothing) Then
                Me.RegistrarOperationCompleted = AddressOf Me.OnRegistrarOperationCompleted
            End If
            Me.InvokeAsync("Registrar", New Object() {usr, mail, pss}, Me.RegistrarOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegistrarOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegistrarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegistrarCompleted(Me, New RegistrarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://act.pellania.example/Sync.asmx/Registrado", RequestNamespace:="http://act.pellania.example/Sync.asmx", ResponseNamespace:="http://act.pellania.example/Sync.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Registrado(ByVal usr As String) As Boolean
            ' Registrado has only a synchronous form, with no async overload or Completed event.
            Dim results() As Object = Me.Invoke("Registrado", New Object() {usr})
            ' With Option Strict Off, converting a Nothing element to Boolean yields False instead
            ' of throwing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://act.pellania.example/Sync.asmx/Bajar", RequestNamespace:="http://act.pellania.example/Sync.asmx", ResponseNamespace:="http://act.pellania.example/Sync.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Bajar(ByVal usr As String, ByVal pass As String) As SyncPack
            ' XmlSerializer rebuilds the SyncPack from the response, so its property names must
            ' match the response's element names.
            Dim results() As Object = Me.Invoke("Bajar", New Object() {usr, pass})
            Return CType(results(0),SyncPack)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BajarAsync(ByVal usr As String, ByVal pass As String)
            Me.BajarAsync(usr, pass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BajarAsync(ByVal usr As String, ByVal pass As String, ByVal userState As Object)
            If (Me.BajarOperationCompleted Is Nothing) Then
                Me.BajarOperationCompleted = AddressOf Me.OnBajarOperationCompleted
            End If
            Me.InvokeAsync("Bajar", New Object() {usr, pass}, Me.BajarOperationCompleted, userState)
        End Sub
        
        Private Sub OnBajarOperationCompleted(ByVal arg As Object)
            If (Not (Me.BajarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BajarCompleted(Me, New BajarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call started with the same userState. Its Completed event then
            ' reports Cancelled, and reading Result throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException, so a
            ' bad settings value fails during construction.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17626"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://act.pellania.example/Sync.asmx")>  _
    Public Class SyncPack
        
        ''' <summary>
        ''' Backing fields for the three payload strings. XmlSerializer fills them through the
        ''' public properties, which therefore need both Get and Set, and whose lowercase names
        ''' become the element names.
        ''' </summary>
        Private cfgField As String
        
        Private hostsField As String
        
        Private keysField As String
        
        '''<comentarios/>
        Public Property cfg() As String
            Get
                Return Me.cfgField
            End Get
            Set
                Me.cfgField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property hosts() As String
            Get
                Return Me.hostsField
            End Get
            Set
                Me.hostsField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property keys() As String
            Get
                Return Me.keysField
            End Get
            Set
                Me.keysField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17626")>  _
    Public Delegate Sub SubirCompletedEventHandler(ByVal sender As Object, ByVal e As SubirCompletedEventArgs)
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17626"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SubirCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results array from InvokeAsync; element 0 holds the return value after a
        ''' successful call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so outside code cannot build these arguments; the proxy's completion handler
        ''' supplies them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<comentarios/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. Results is
                ' therefore read only after success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17626")>  _
    Public Delegate Sub RegistrarCompletedEventHandler(ByVal sender As Object, ByVal e As RegistrarCompletedEventArgs)
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17626"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegistrarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<comentarios/>
        Public ReadOnly Property Result() As String
            Get
                ' Uses the same guard as SubirCompletedEventArgs: reading Result after a failed or
                ' cancelled Registrar call throws instead of returning.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17626")>  _
    Public Delegate Sub BajarCompletedEventHandler(ByVal sender As Object, ByVal e As BajarCompletedEventArgs)
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17626"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BajarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<comentarios/>
        Public ReadOnly Property Result() As SyncPack
            Get
                ' Throws on failure or cancellation. On success it returns the downloaded
                ' SyncPack, which is Nothing if the response element was empty.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SyncPack)
            End Get
        End Property
    End Class
End Namespace
