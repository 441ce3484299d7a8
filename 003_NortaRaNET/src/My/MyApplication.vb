' Ties the application's lifetime events to the aplicacion object and keeps state shared through
' My.Application: startup calls Cargar, shutdown calls Salir, and an unhandled error shows a
' warning message, keeps the process running and calls Cargar again.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            aplicacion.Cargar()
        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            aplicacion.Salir()
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            aplicacion.MostrarMensaje("Ha ocurrido un error inesperado en la aplicación:" & vbNewLine & e.Exception.Message, "Error inesperado", ToolTipIcon.Warning, 3000)
            ' Setting ExitApplication to False stops the runtime from ending the application after
            ' this exception.
            e.ExitApplication = False
            aplicacion.Cargar()
        End Sub

        ' Las siguientes declaraciones son globales
        Public ReadOnly clickonce As Boolean = False
        ''' <summary>
        ''' Taken from Info.DirectoryPath when the instance is created.
        ''' </summary>
        Public midir As String = Me.Info.DirectoryPath
        Public minimizado As Boolean = True

        Public MisDominios As New GarsaNor.Objetos.AlmacenDominios
        Public MisClaves As New GarsaNor.Objetos.AlmacenClaves
        Public cfg As New GarsaNor.Config.Configuracion
        Public Temporizador As New Temporizador

        ''' <summary>
        ''' WithEvents lets methods in this class handle nfi's events with Handles clauses.
        ''' </summary>
        Public WithEvents nfi As New NotifyIcon

    End Class
End Namespace
