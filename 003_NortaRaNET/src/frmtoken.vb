''' <summary>
''' Never visible: it is transparent, minimized, disabled, borderless and kept off the taskbar.
''' </summary>
Public Class frmtoken

    Public Sub New()

        ' Llamada necesaria para inicializar el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
End Class
