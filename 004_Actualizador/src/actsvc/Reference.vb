Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace actsvc

    ''' <summary>
    ''' SOAP client for the update service; its URL is read from application settings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="actualizadorSoap", [Namespace]:="http://act.pellania.example/actualizador.asmx")>  _
    Public Class actualizador
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New
            ' The endpoint is read from the application settings at construction, so the client
            ' can be repointed by that setting or by assigning Url afterwards.
            Me.Url = Global.Actualizador.My.MySettings.Default.Actualizador_actsvc_actualizador
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://act.pellania.example/actualizador.asmx/Buscar", RequestNamespace:="http://act.pellania.example/actualizador.asmx", ResponseNamespace:="http://act.pellania.example/actualizador.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Buscar(ByVal nombre As String, ByVal version As String) As actmanif
            ' Invoke sends the operation named in the SoapDocumentMethod attribute, serializes the
            ' arguments in this order as children of the wrapped request, and returns the
            ' deserialized result element as results(0).
            Dim results() As Object = Me.Invoke("Buscar", New Object() {nombre, version})
            Return CType(results(0),actmanif)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://act.pellania.example/actualizador.asmx/Descargar", RequestNamespace:="http://act.pellania.example/actualizador.asmx", ResponseNamespace:="http://act.pellania.example/actualizador.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Descargar(ByVal manifiesto As actmanif) As Paquete
            ' The manifest is sent back whole, and the service picks the package whose Nombre and
            ' Version both equal it, so a manifest from Buscar should be passed unchanged.
            Dim results() As Object = Me.Invoke("Descargar", New Object() {manifiesto})
            ' When no package matches, the local service returns an empty response element and
            ' this returns Nothing instead of raising.
            Return CType(results(0),Paquete)
        End Function
    End Class

    '''<comentarios/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://act.pellania.example/actualizador.asmx")>  _
    Public Class actmanif
        '''<comentarios/>
        Public Nombre As String
        '''<comentarios/>
        Public Version As String
        '''<comentarios/>
        Public Cambios As String
    End Class

    '''<comentarios/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://act.pellania.example/actualizador.asmx")>  _
    Public Class Paquete
        '''<comentarios/>
        Public Manifiesto As actmanif
        '''<comentarios/>
        Public Archivos() As Archivo
    End Class

    '''<comentarios/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://act.pellania.example/actualizador.asmx")>  _
    Public Class Archivo
        '''<comentarios/>
        Public Nombre As String
        ''' <summary>
        ''' The file's bytes in Base64.
        ''' </summary>
        Public Contenido As String
    End Class
End Namespace
