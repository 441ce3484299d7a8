Option Strict On
Imports System.ComponentModel

Public Module Ayuda
    ''' <summary>
    ''' Extrae la ayuda en versión CHM en segundo plano
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ayuda()
        Dim ayud() As Byte = My.Resources.dondnsnet

        Dim bg As New BackgroundWorker

        AddHandler bg.DoWork, AddressOf ayudado
        AddHandler bg.RunWorkerCompleted, AddressOf ayudadico
        bg.RunWorkerAsync(ayud)

    End Sub

    Private Sub ayudado(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim ayud() As Byte = DirectCast(e.Argument, Byte())
        Dim ay As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\NortaRa.NET.chm"
        Dim warr As New IO.FileStream(ay, IO.FileMode.Create)
        warr.Write(ayud, 0, ayud.Length)
        warr.Close()

        Dim z As Process = Process.Start(ay)
        z.WaitForExit()
        e.Result = ay

    End Sub
    Private Sub ayudadico(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        ' A failed run has no Result to read: reading it would throw the worker's error here.
        If e.Error Is Nothing Then Kill(CStr(e.Result))
    End Sub

End Module
