' Lets the user write an error report and send it through GarsaNor.Funciones.Acciones.Reportar.
' The constructor fills control texts from the MisFrases.frmrep phrase set, and the Load and combo
' handlers set other labels from the same set. While the user types, a remaining-character counter
' appears near the limit. Clicking Button1 sends the report and closes the form.
Imports GarsaNor.Cultura

Public Class frmrep
    Private IdiomaElegido As String = My.Application.cfg.Idioma
    Public Sub New()

        ' Llamada necesaria para inicializar el Diseñador de Windows Forms.
        Me.InitializeComponent()
        Dim frases As GarsaNor.Cultura.Frases
        Dim Idioma As String = My.Application.cfg.Idioma
        ' An empty language setting falls back to "es". Any value other than "es" takes each
        ' phrase's EN text.
        If String.IsNullOrEmpty(Idioma) = True Then Idioma = "es"
        frases = MisFrases.frmrep
        For Each Frase As GarsaNor.Cultura.Frase In frases
            ' Only controls placed directly on the form are searched, and the loop stops at the
            ' first control whose Name equals the phrase Id.
            For Each ctrl As Control In Me.Controls
                If ctrl.Name = Frase.Id Then ctrl.Text = IIf(Idioma = "es", Frase.ES, Frase.EN) : Exit For
            Next
        Next
        ' The '&' access-key markers are stripped so they don't show in the title bar.
        Text = MisFrases.frmrep.Obtener("ReportarErrorToolStripMenuItem", Idioma).Replace("&", "")
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    Private Sub frmrep_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = GarsaNor.Welronor.Recursos.ObtenerIcono()
        Label3.Text = MisFrases.frmrep.Obtener("Label3", IdiomaElegido)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Dim numero As Integer = TextBox1.Text.Length
        ' At 1960 characters, Label2 shows 40 followed by the "charsres" phrase. At 1950 or fewer,
        ' the label is hidden.
        If numero > 1950 Then
            Label2.Text = (2000 - numero) & MisFrases.frmrep.Obtener("charsres", My.Application.cfg.Idioma)
            Label2.Visible = True
        Else
            Label2.Visible = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The user name comes from the first saved key when one exists, otherwise from the Windows
        ' account.
        Dim Usuario As String = If(My.Application.MisClaves.Count > 0, My.Application.MisClaves.Item(0).UserName, Environment.UserName)
        ' Only the exact text "TelvoRo" sends the report to the registrar. Any other combo
        ' text, including text the user types in, goes to the author.
        GarsaNor.Funciones.Acciones.Reportar(TextBox1.Text, Usuario, ComboBox1.Text = "TelvoRo")
        Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' This uses the same exact "TelvoRo" match as Button1_Click, so the label explains the
        ' destination that will be used.
        If ComboBox1.Text = "TelvoRo" Then
            Label1.Text = MisFrases.frmrep.Obtener("Label1_2", IdiomaElegido)
        Else
            Label1.Text = MisFrases.frmrep.Obtener("Label1", IdiomaElegido)
        End If
    End Sub
End Class
