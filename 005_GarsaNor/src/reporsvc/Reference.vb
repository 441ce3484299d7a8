' SOAP client for a remote Reportar operation, built on SoapHttpClientProtocol. The synchronous
' Reportar sends five arguments and returns the first reply part as a String. ReportarAsync sends
' the same call in the background and, on completion, raises ReportarCompleted with a
' ReportarCompletedEventArgs whose Result holds the reply. The Url and UseDefaultCredentials
' wrappers track whether the caller chose credentials. Default credentials are switched on for a
' local test address and switched off again when the address moves elsewhere, unless the caller
' set them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace reporsvc
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="reportarSoap", [Namespace]:="http://welronor.pellania.eu/reportar.asmx")>  _
    Public Class reportar
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first async call and reused for later ones.
        ''' </summary>
        Private ReportarOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller, or the constructor for a non-local address, has settled the
        ''' credentials; while it is False, the Url setter may reset them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Me.Url goes through the setter below; the base Url is still empty at that moment, so
            ' the setter only stores the address.
            Me.Url = My.MySettings.Default.GarsaNor_reporsvc_reportar
            ' Example: a localhost address on port 8080 counts as local (8080 ≥ 1024) and gets
            ' default credentials, while localhost on port 80 does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Turns default credentials off only when moving from a local address to a
                ' non-local one and nobody has set them explicitly.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment marks the choice as explicit, so later Url changes leave it
                ' alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event ReportarCompleted As ReportarCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://welronor.pellania.eu/reportar.asmx/Reportar", RequestNamespace:="http://welronor.pellania.eu/reportar.asmx", ResponseNamespace:="http://welronor.pellania.eu/reportar.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Reportar(ByVal clave As String, ByVal tx As String, ByVal usr As String, ByVal tema As Etema, ByVal mas As String) As String
            ' Arguments go in the order the operation declares; Invoke returns the reply parts,
            ' and the first one is the string result.
            Dim results() As Object = Me.Invoke("Reportar", New Object() {clave, tx, usr, tema, mas})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReportarAsync(ByVal clave As String, ByVal tx As String, ByVal usr As String, ByVal tema As Etema, ByVal mas As String)
            Me.ReportarAsync(clave, tx, usr, tema, mas, Nothing)
        End Sub
        
        Public Overloads Sub ReportarAsync(ByVal clave As String, ByVal tx As String, ByVal usr As String, ByVal tema As Etema, ByVal mas As String, ByVal userState As Object)
            If (Me.ReportarOperationCompleted Is Nothing) Then
                Me.ReportarOperationCompleted = AddressOf Me.OnReportarOperationCompleted
            End If
            Me.InvokeAsync("Reportar", New Object() {clave, tx, usr, tema, mas}, Me.ReportarOperationCompleted, userState)
        End Sub
        
        Private Sub OnReportarOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached; otherwise the completion is
            ' ignored.
            If (Not (Me.ReportarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReportarCompleted(Me, New ReportarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Shared Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReportarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so Result can be read only after a
                ' successful completion.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
