' Shows the stored API keys as rows of user name and key, and lets the user add or remove them. On
' load, the form translates its captions into the configured language, fills the list from the
' shared collection My.Application.MisClaves and hooks the toolbar buttons to Añadir and Quitar.
' Each change updates that collection, saves through aplicacion.GuardarDatos and then refreshes
' the list. The remove button is enabled only while a row is selected.
Imports GarsaNor
Imports GarsaNor.Objetos

Public Class frmclaves


    ''' Listar clave API
    Public Sub ListarClave(ByVal clave As GarsaNor.Objetos.ApiKey)
        ' The key object goes in Tag so that Quitar can match rows to stored keys by reference.
        Dim fila As New ListViewItem
        fila.Text = clave.UserName
        fila.SubItems.Add(clave.Clave)
        fila.Tag = clave
        ListView1.Items.Add(fila)
    End Sub

    ''' Añadir clave API
    Public Sub Añadir()
        Dim nueva As GarsaNor.Objetos.ApiKey = aplicacion.ObtenerCredenciales
        ' If either the user name or the key is empty, nothing is added or saved.
        If (String.IsNullOrEmpty(nueva.UserName) Or String.IsNullOrEmpty(nueva.Clave)) Then Exit Sub

        My.Application.MisClaves.Add(nueva)
        aplicacion.GuardarDatos()
        ' Only the new row is appended; the list is not rebuilt.
        ListarClave(nueva)

    End Sub

    Public Sub Listar()

        ' Elimina todos los elementos del ListView
        ListView1.Items.Clear()
        For Each clave As GarsaNor.Objetos.ApiKey In My.Application.MisClaves
            ListarClave(clave)
        Next

    End Sub

    Public Sub Quitar()
        Dim seleccion As New List(Of Objetos.ApiKey)
        Dim fila As ListViewItem

        ' Each row keeps its own stored key in Tag, so two keys with the same user name are told
        ' apart.
        For Each fila In ListView1.SelectedItems
            For Each clave As Objetos.ApiKey In My.Application.MisClaves
                If clave Is fila.Tag Then
                    seleccion.Add(clave)
                    Exit For
                End If
            Next
        Next

        ' Keys are removed only after matching ends, so MisClaves is not changed while the loop
        ' above walks it.
        For i As Integer = 0 To seleccion.Count - 1
            My.Application.MisClaves.Remove(seleccion.Item(i))
        Next

        ' Data is saved even when no row matched.
        aplicacion.GuardarDatos()
        Listar()
    End Sub


    Private Sub frmclaves_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Retranscripción de mensajes
        Dim idioma As String = My.Application.cfg.Idioma
        With MisFrases.frmclaves
            ColumnHeader1.Text = .Obtener("ColumnHeader1", idioma)
            ColumnHeader2.Text = .Obtener("ColumnHeader2", idioma)
            Me.Text = .Obtener("titulo", idioma)
            bt_remv.Text = .Obtener("bt_remv", idioma)
            bt_remv.ToolTipText = .Obtener("bt_remv", idioma)
            bt_add.Text = .Obtener("bt_add", idioma)
            bt_add.ToolTipText = .Obtener("bt_add", idioma)
        End With
        '-----------------------
        Me.Icon = Welronor.Recursos.ObtenerIcono
        bt_add.Image = Welronor.Recursos.imgAdd
        bt_remv.Image = Welronor.Recursos.imgDel


        Listar()
        ' The buttons are hooked up here, after the first fill of the list.
        AddHandler bt_remv.Click, AddressOf Quitar
        AddHandler bt_add.Click, AddressOf Añadir

    End Sub

    Public Sub ActivarBotones()
        ' For example, with 0 rows selected the remove button is disabled, and with 2 it is
        ' enabled.
        If ListView1.SelectedItems.Count > 0 Then
            bt_remv.Enabled = True
        Else
            bt_remv.Enabled = False
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ActivarBotones()
    End Sub

End Class
