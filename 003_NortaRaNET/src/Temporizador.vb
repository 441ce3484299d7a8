Public Class Temporizador

    Public Class Argumentos
        Public Dominios As GarsaNor.Objetos.AlmacenDominios
        Public Claves As GarsaNor.Objetos.AlmacenClaves
        Public Minutos As Integer
        Public Sub New()
        End Sub
        Public Sub New(ByVal dominios As GarsaNor.Objetos.AlmacenDominios, ByVal claves As GarsaNor.Objetos.AlmacenClaves, Optional ByVal minutos As Integer = 60)
            Me.Dominios = dominios
            Me.Claves = claves
            Me.Minutos = minutos
        End Sub
    End Class

    Public WithEvents bg As New ComponentModel.BackgroundWorker
    Public Event Actualizado()
    Public EnMarcha As Boolean

    ''' <summary>
    ''' The reference is dropped even while the old worker still runs. That worker's completion
    ''' handler stays attached.
    ''' </summary>
    Public Sub Detener()
        If bg IsNot Nothing Then
            If bg.IsBusy Then
                bg.CancelAsync()
            End If
            bg = Nothing
        End If
        EnMarcha = False
    End Sub

    Public Sub Comenzar()
        Detener()
        If My.Application.cfg.TiempoActualizacion <= 0 Or detente = True Then
            Exit Sub
        End If
        bg = New System.ComponentModel.BackgroundWorker
        AddHandler bg.RunWorkerCompleted, AddressOf bg_RunWorkerCompleted
        AddHandler bg.DoWork, AddressOf bg_DoWork
        bg.WorkerSupportsCancellation = True
        EnMarcha = True
        bg.RunWorkerAsync(New Temporizador.Argumentos(My.Application.MisDominios, My.Application.MisClaves, My.Application.cfg.TiempoActualizacion))

    End Sub
    Public Property detente() As Boolean
        Get
            ' With no worker this returns the Boolean default, False.
            If bg IsNot Nothing Then
                Return bg.CancellationPending
            End If
        End Get
        Set(ByVal value As Boolean)
            If value = True And bg IsNot Nothing Then
                bg.CancelAsync()
            End If
        End Set
    End Property
    Private Sub bg_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim arg As Argumentos = e.Argument
        Dim trabajador As System.ComponentModel.BackgroundWorker = sender
        Dim tiempo As Integer = arg.Minutos * 60
        ' Waits the chosen minutes in one-second sleeps so a cancel request is seen within about a second.
        ' Cancellation is not checked once host updates start.
        For i As Integer = 0 To tiempo - 1
            If trabajador.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            System.Threading.Thread.Sleep(1000)
            Console.WriteLine(i & " / " & tiempo)
        Next

        ' Hosts are updated one at a time. An exception from any host ends this run, skips the
        ' rest and reaches the completion handler as e.Error.
        For Each d In arg.Dominios
            Console.WriteLine(d.Host & " " & d.Habilitado.ToString)
            If d.Habilitado Then
                Dim apikey = arg.Claves.Obtener(d.CredencialesID)
                Dim act As New GarsaNor.ActualizartHost(d, apikey)
                act.Actualizar()
            End If
        Next

        e.Result = Nothing
    End Sub

    Private Sub bg_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' A cancelled run, or one whose worker Detener has dropped, was stopped by Detener, which
        ' already did the bookkeeping; it starts no other.
        If e.Cancelled OrElse sender IsNot bg Then
            Exit Sub
        End If
        EnMarcha = False
        ' Hosts are reported as updated only when the run neither failed nor was cancelled.
        If e.Error IsNot Nothing Or e.Cancelled Then
        Else
            aplicacion.HostsActualizados()
        End If
        ' Runs after every finished run, failed ones included, so the cycle repeats until the
        ' interval is zero or less.
        If My.Application.cfg.TiempoActualizacion <= 0 Then
            Detener()
        Else
            Comenzar()
        End If
    End Sub
End Class
