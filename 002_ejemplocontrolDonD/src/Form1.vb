Imports GarsaNor
Public Class Form1
    Dim añadidoXCodigo As DonD = Nothing
    Public Sub New()
        InitializeComponent()
        ' Button1 exists only after InitializeComponent, so the handler must be wired here.
        AddHandler Button1.Click, AddressOf AñadirPorCodigo
    End Sub
    Public Sub AñadirPorCodigo()
        ' Remove and dispose of the earlier copy first, so repeated clicks leave only one
        ' code-added control in GroupBox3 and release the old one's window.
        If añadidoXCodigo IsNot Nothing Then GroupBox3.Controls.Remove(añadidoXCodigo) : añadidoXCodigo.Dispose()
        añadidoXCodigo = New DonD("midominio2.com", "minombre", "miclaveapidetelvoro")
        GroupBox3.Controls.Add(añadidoXCodigo)
    End Sub
    Public Sub funciones()
    End Sub
    Public Sub PonerDatos()
        'Cuando no le pasamos los datos en tiempo de ejecucion
        DonD1.Usuario = "minombre"
        DonD1.ClaveApi = "miclaveapidetelvoro"
        DonD1.Host = "midominio.com"
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PonerDatos()
    End Sub

End Class
