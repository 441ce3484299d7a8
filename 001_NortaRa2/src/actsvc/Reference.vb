' Declares the delegate that handlers of the Comprobar call's completion event must match, taking
' the sender and a ComprobarCompletedEventArgs.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace actsvc

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub ComprobarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobarCompletedEventArgs)
End Namespace
