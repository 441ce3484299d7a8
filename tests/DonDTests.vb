Imports System.Windows.Forms
Imports GarsaNor

Public Class DonDTests
    ''' <summary>
    ''' Clicks the update button and pumps messages until the status label leaves "Actualizando..",
    ''' giving up after ten seconds, then returns the label's final text.
    ''' </summary>
    Private Function Pulsar(ByVal d As DonD) As String
        Dim estado As Control = d.Controls.Find("lbEstado", True)(0)
        CType(d.Controls.Find("btActualizar", True)(0), Button).PerformClick()
        Esperar(Function() estado.Text <> "Actualizando..")
        Return estado.Text
    End Function

    <Fact>
    Public Sub ElControlActualizaSuDominio()
        Servicio()
        ' Completions are posted to this thread, which the waiting in Pulsar pumps.
        HiloDeFormularios()
        Using f As New Form()
            Dim d As New DonD("ana.example.com", "ana", "claveana")
            f.Controls.Add(d)
            f.Show()
            Assert.Equal("Actualizado", Pulsar(d))
            Assert.Contains("ana.example.com 127.0.0.1", Registro())
            ' With MostrarErrores on, the label shows the failure text; with it off, only "No
            ' actualizado".
            d.MostrarErrores = True
            d.ClaveApi = "mala"
            Assert.Equal(TelvoRo.Fallos.Clave_Invalida, Pulsar(d))
            d.MostrarErrores = False
            Assert.Equal("No actualizado", Pulsar(d))
        End Using
    End Sub
End Class
