Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace reporsvc
    
    ''' <summary>
    ''' XmlTypeAttribute places Etema in the service's XML namespace. XmlSerializer writes each
    ''' member by its name, not its number, so renaming a member such as Autentificación changes the
    ''' value the service receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://welronor.pellania.example/reportar.asmx")>  _
    Public Enum Etema
        
        '''<comentarios/>
        Ninguno = 0
        
        '''<comentarios/>
        AplicacionWeb = 1
        
        '''<comentarios/>
        SitioWeb = 2
        
        '''<comentarios/>
        Aplicacion = 3
        
        '''<comentarios/>
        ServicioWeb = 4
        
        '''<comentarios/>
        Librerias = 5
        
        '''<comentarios/>
        Controles = 6
        
        '''<comentarios/>
        Herramientas = 7
        
        '''<comentarios/>
        Autentificación = 8
        
        '''<comentarios/>
        Descargas = 9
        
        '''<comentarios/>
        Multimedia = 10
        
        '''<comentarios/>
        Otro = 11
        
        '''<comentarios/>
        Todos = 12
    End Enum
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub ReportarCompletedEventHandler(ByVal sender As Object, ByVal e As ReportarCompletedEventArgs)
    
End Namespace
