Imports GarsaNor
Imports GarsaNor.Objetos

Public Class frmclaves


    ''' Listar clave API
    Public Sub ListarClave(ByVal key As Object)
        Dim nx As GarsaNor.Objetos.ApiKey = key
        Dim li As New ListViewItem
        li.Text = nx.UserName
        ' The sub-item order must match the columns: user name first, then API key.
        li.SubItems.Add(nx.Clave)
        li.Tag = nx
        ListView1.Items.Add(li)
    End Sub

    ''' Añadir clave API
    Public Sub Añadir()
        Dim ac As GarsaNor.Objetos.ApiKey = aplicacion.ObtenerCredenciales
        ' An empty user name or key cancels the add, and nothing is stored or saved.
        If (String.IsNullOrEmpty(ac.UserName) Or String.IsNullOrEmpty(ac.Clave)) Then Exit Sub

        My.Application.MisClaves.Add(ac)
        aplicacion.GuardarDatos()
        ListarClave(ac)

    End Sub

    Public Sub Listar()

        ' Elimina todos los elementos del ListView
        ListView1.Items.Clear()
        Dim nx As GarsaNor.Objetos.ApiKey
        For Each nx In My.Application.MisClaves
            ListarClave(nx)
        Next

    End Sub

    Public Sub Quitar()
        Dim ls As New List(Of Objetos.ApiKey)
        Dim li As ListViewItem

        ' Each row keeps its own stored key in Tag, so two keys with the same user name are told
        ' apart.
        For Each li In ListView1.SelectedItems
            For Each nx As Objetos.ApiKey In My.Application.MisClaves
                If nx Is li.Tag Then
                    ls.Add(nx)
                    Exit For
                End If
            Next
        Next

        ' Removal is kept out of the scan above so that MisClaves is not changed while it is being
        ' enumerated.
        For i As Integer = 0 To ls.Count - 1
            My.Application.MisClaves.Remove(ls.Item(i))
        Next

        aplicacion.GuardarDatos()
        ' The whole list is rebuilt from MisClaves rather than deleting rows, so the view matches
        ' what was just saved.
        Listar()
    End Sub


    Private Sub frmclaves_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Retranscripción de mensajes
        Dim alng As String = My.Application.cfg.Idioma
        With MisFrases.frmclaves
            ColumnHeader1.Text = .Obtener("ColumnHeader1", alng)
            ColumnHeader2.Text = .Obtener("ColumnHeader2", alng)
            Me.Text = .Obtener("titulo", alng)
            bt_remv.Text = .Obtener("bt_remv", alng)
            bt_remv.ToolTipText = .Obtener("bt_remv", alng)
            bt_add.Text = .Obtener("bt_add", alng)
            bt_add.ToolTipText = .Obtener("bt_add", alng)
        End With
        '-----------------------
        Me.Icon = Welronor.Recursos.ObtenerIcono
        bt_add.Image = Welronor.Recursos.imgAdd
        bt_remv.Image = Welronor.Recursos.imgDel


        Listar()
        AddHandler bt_remv.Click, AddressOf Quitar
        AddHandler bt_add.Click, AddressOf Añadir

    End Sub

    Public Sub botnoesactivos()
        ' Remove stays enabled only while at least one row is selected. It starts disabled in the
        ' designer.
        If ListView1.SelectedItems.Count > 0 Then
            bt_remv.Enabled = True
        Else
            bt_remv.Enabled = False
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        botnoesactivos()
    End Sub

End Class
