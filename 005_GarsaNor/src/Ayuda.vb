Option Strict On
Imports System.ComponentModel

Public Module Ayuda
    ''' <summary>
    ''' Extrae la ayuda en versión CHM en segundo plano
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ayuda()
        Dim datos() As Byte = My.Resources.dondnsnet

        Dim bg As New BackgroundWorker

        AddHandler bg.DoWork, AddressOf ayudado
        AddHandler bg.RunWorkerCompleted, AddressOf ayudadico
        bg.RunWorkerAsync(datos)

    End Sub

    Private Sub ayudado(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim datos() As Byte = DirectCast(e.Argument, Byte())
        Dim ruta As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\NortaRa.NET.chm"
        Dim archivo As New IO.FileStream(ruta, IO.FileMode.Create)
        archivo.Write(datos, 0, datos.Length)
        archivo.Close()

        Dim visor As Process = Process.Start(ruta)
        visor.WaitForExit()
        e.Result = ruta

    End Sub
    Private Sub ayudadico(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        ' A failed run has no Result to read: reading it would throw the worker's error here.
        If e.Error Is Nothing Then Kill(CStr(e.Result))
    End Sub

End Module
