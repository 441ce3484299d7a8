Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Inicia el programa de nuevo y termina este
        ''' </summary>
        Public Sub reiniciar()
            Process.Start(Info.DirectoryPath & "\" & Info.AssemblyName & ".exe")
            End
        End Sub

    End Class
End Namespace
