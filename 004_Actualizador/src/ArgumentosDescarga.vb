''' <summary>
''' Lo que recibe la descarga en segundo plano: el manifiesto encontrado y los comandos de inicio
''' </summary>
Public Class argus
    Public m As actsvc.actmanif
    Public comans() As String

    Public Sub New(ByVal manifiesto As actsvc.actmanif, ByVal comandos() As String)
        m = manifiesto
        comans = comandos
    End Sub
End Class
