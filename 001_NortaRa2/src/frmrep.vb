''' <summary>
''' Dialog that sends the text box contents as an error report tagged with this assembly's name; it
''' closes only when sending succeeds, and a failure shows the exception message and stays open so
''' the text is kept.
''' </summary>
Public Class frmrep

    ''' <summary>
    ''' Envía el texto como informe de error
    ''' </summary>
    Sub Enviar()
        Try
            GarsaNor.Acciones.Reportar(TextBox1.Text, My.Application.Info.AssemblyName)
            Form1.MostrarMensaje("Informe de error enviado. Gracias")
            Close()
        Catch ex As Exception
            Form1.MostrarMensaje("No se ha podido enviar el informe" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Enviar()
    End Sub

    Private Sub frmrep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
    End Sub
End Class
