''' <summary>
''' Dialog that builds a Hosti from the trimmed domain name, the stored credentials and the current
''' IP, then hands it to Form1.AñadirHost; an invalid name only shows a message and leaves the
''' dialog open for correction.
''' </summary>
Public Class frmadd

    ''' <summary>
    ''' Crea el dominio con sus credenciales y la IP actual y se lo pasa a Form1
    ''' </summary>
    Sub Añadir()
        Dim nombre As String = Trim(TextBox1.Text)
        If Not Acciones.NombreDeHostValido(nombre) Then
            Form1.MostrarMensaje("Nombre de dominio incorrecto: " & nombre)
            Exit Sub
        End If
        Dim h As New Hosti
        h.CambiarHost(nombre)
        h.creed = Acciones.ObtenerCredenciales()
        h.CambiarIP(Acciones.ObtenerIP())
        Form1.AñadirHost(h)
        ' Reached only after a valid host was handed over, so cancelling goes through Button2
        ' alone.
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Añadir()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub frmadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
    End Sub
End Class
