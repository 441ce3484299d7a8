' Declares the completion delegate for the CallReportar call and the ETema enumeration that XML
' serialization exchanges with the Reportar service.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace reporsvc

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub CallReportarCompletedEventHandler(ByVal sender As Object, ByVal e As CallReportarCompletedEventArgs)

    ''' <summary>
    ''' Members are numbered from zero in declaration order, so Ninguno is 0 and DesGes is 8. XML
    ''' serialization writes member names, so renaming a member changes the value sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.225"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://services.example/Reportar.asmx")> _
    Public Enum ETema

        Ninguno

        Web

        Nibiru

        RtveDown

        NortaRa

        ZeppelinWeb

        Arcilla

        Enlaces

        DesGes
    End Enum
End Namespace
