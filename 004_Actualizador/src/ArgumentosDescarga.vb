''' <summary>
''' Lo que recibe la descarga en segundo plano: el manifiesto encontrado y los comandos de inicio
''' </summary>
Public Class ArgumentosDescarga
    Public Manifiesto As actsvc.actmanif
    Public Comandos() As String

    Public Sub New(ByVal manifiesto As actsvc.actmanif, ByVal comandos() As String)
        Me.Manifiesto = manifiesto
        Me.Comandos = comandos
    End Sub
End Class
