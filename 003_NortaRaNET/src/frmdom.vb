Public Class frmdom
    Sub Añadir()
        Dim mas As New frmadd

        Dim r As MsgBoxResult = mas.ShowDialog

        ' The dialog result is compared as MsgBoxResult. DialogResult.OK and MsgBoxResult.Ok share
        ' the value 1.
        If r = MsgBoxResult.Ok Then
            Listar()
        End If

    End Sub

    Sub Quitar()
        Dim domi As GarsaNor.Objetos.Dominio = Nothing
        For Each x In My.Application.MisDominios
            If x.Host = ListView1.SelectedItems(0).Text Then
                domi = x
                Exit For
            End If
        Next

        ' Nothing is saved or refreshed when no domain matches the selected host.
        If Not domi Is Nothing Then
            My.Application.MisDominios.Remove(domi)
            aplicacion.GuardarDatos()
            Listar()
        End If
    End Sub

    Sub Editar()
        Dim mas As New frmadd
        mas.TextBox1.Text = ListView1.SelectedItems(0).Text
        Dim domi As GarsaNor.Objetos.Dominio = Nothing
        For Each x In My.Application.MisDominios
            If x.Host = ListView1.SelectedItems(0).Text Then
                domi = x
                Exit For
            End If
        Next


        ' The entry is taken out before the dialog opens and is added back only on cancel, where
        ' it goes to the end of the list. On Ok the old entry stays removed.
        My.Application.MisDominios.Remove(domi)

        Dim r As MsgBoxResult = mas.ShowDialog

        If r = MsgBoxResult.Ok Then
            Listar()
        Else

            My.Application.MisDominios.Add(domi)
        End If

    End Sub

    ''' <summary>
    ''' Each of these handlers reads SelectedItems(0). botnoesactivos keeps the buttons disabled
    ''' while nothing is selected.
    ''' </summary>
    Sub Deshabilitar()
        Dim sidominio As Boolean = False
        ' There is no early exit because the loop also checks whether any domain is still enabled.
        ' That result sets Form1.Button1.
        For Each x In My.Application.MisDominios
            If x.Host = ListView1.SelectedItems(0).Text Then
                If x.Habilitado Then
                    x.Habilitar(False)
                End If
            End If
            If x.Habilitado Then
                sidominio = True
            End If
        Next
        If Not Form1 Is Nothing Then
            Form1.Button1.Enabled = sidominio
        End If
        Listar()
    End Sub

    Sub Habilitar()


        For Each x In My.Application.MisDominios
            If x.Host = ListView1.SelectedItems(0).Text Then
                If x.Habilitado = False Then
                    x.Habilitar(True)
                    If Not Form1 Is Nothing Then
                        Form1.Button1.Enabled = True
                    End If

                End If
                ' One enabled domain is enough to turn Form1.Button1 on, so the loop stops at the
                ' first host that matches.
                Exit For
            End If
        Next

        Listar()

    End Sub

    Sub ListarDom(ByVal domi As Object)
        Dim objocv = CType(domi, GarsaNor.Objetos.Dominio)
        Dim litem As New ListViewItem
        litem.Text = objocv.Host
        ' Subitems go in column order: enabled state, then CredencialesID under ColumnHeader2.
        litem.SubItems.Add(IIf(objocv.Habilitado, "Si", "No"))
        litem.SubItems.Add(objocv.CredencialesID)
        ListView1.Items.Add(litem)
    End Sub


    Sub verweb()
        Dim domi As String = ListView1.SelectedItems(0).Text
        Dim ok As Boolean = True
        Try
            ' A failed ping or an exception leaves ok False. The browser opens only after a ping
            ' succeeds.
            ok = My.Computer.Network.Ping(domi)
            If ok Then
                Process.Start("http://" & domi)
            End If
        Catch ex As Exception
            ok = False
        End Try
        If Not ok Then
            aplicacion.MostrarMensaje("No se puede acceder en este momento a la web " & domi & vbNewLine, "Ping fallido", ToolTipIcon.Error, 3000)
        End If

    End Sub

    Sub Listar()
        ListView1.Items.Clear()
        For Each x In My.Application.MisDominios
            ListarDom(x)
        Next

    End Sub

    Private Sub frmdom_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim idioma As String = My.Application.cfg.Idioma
        ColumnHeader1.Text = MisFrases.frmdom().Obtener("ColumnHeader1", idioma)
        ColumnHeader2.Text = MisFrases.frmdom().Obtener("ColumnHeader2", idioma)
        ColumnHeader3.Text = MisFrases.frmdom().Obtener("ColumnHeader3", idioma)
        Me.Text = MisFrases.frmdom().Obtener("titulo", idioma)

        bt_add.Text = MisFrases.frmdom().Obtener("bt_add", idioma)
        bt_add.ToolTipText = MisFrases.frmdom().Obtener("bt_add", idioma)
        bt_hab.Text = MisFrases.frmdom().Obtener("bt_hab", idioma)
        bt_hab.ToolTipText = MisFrases.frmdom().Obtener("bt_hab", idioma)
        bt_des.Text = MisFrases.frmdom().Obtener("bt_des", idioma)
        bt_des.ToolTipText = MisFrases.frmdom().Obtener("bt_des", idioma)
        bt_Edt.Text = MisFrases.frmdom().Obtener("bt_Edt", idioma)
        bt_Edt.ToolTipText = MisFrases.frmdom().Obtener("bt_Edt", idioma)
        bt_remv.Text = MisFrases.frmdom().Obtener("bt_remv", idioma)
        bt_remv.ToolTipText = MisFrases.frmdom().Obtener("bt_remv", idioma)
        bt_ver.Text = MisFrases.frmdom().Obtener("bt_ver", idioma)
        bt_ver.ToolTipText = MisFrases.frmdom().Obtener("bt_ver", idioma)
        Me.Icon = GarsaNor.Welronor.Recursos.ObtenerIcono
        bt_add.Image = GarsaNor.Welronor.Recursos.imgAdd
        bt_remv.Image = GarsaNor.Welronor.Recursos.imgDel
        bt_Edt.Image = GarsaNor.Welronor.Recursos.imgRes
        bt_ver.Image = GarsaNor.Welronor.Recursos.imgWeb
        bt_des.Image = GarsaNor.Welronor.Recursos.imgdes
        bt_hab.Image = GarsaNor.Welronor.Recursos.imghab

        Listar()
        ' Button states are set from the fresh list before the click handlers are attached.
        botnoesactivos()
        AddHandler bt_remv.Click, AddressOf Quitar
        AddHandler bt_add.Click, AddressOf Añadir
        AddHandler bt_des.Click, AddressOf Deshabilitar
        AddHandler bt_hab.Click, AddressOf Habilitar
        AddHandler bt_Edt.Click, AddressOf Editar
        AddHandler bt_ver.Click, AddressOf verweb
    End Sub

    Sub botnoesactivos()
        If ListView1.SelectedItems.Count > 0 Then
            bt_Edt.Enabled = True
            bt_remv.Enabled = True
            bt_ver.Enabled = True
            ' "Si" must match the text ListarDom writes. SubItems(1) is the Habilitado column,
            ' because the designer adds ColumnHeader3 second.
            If ListView1.SelectedItems(0).SubItems(1).Text = "Si" Then
                bt_des.Enabled = True
                bt_hab.Enabled = False
            Else
                bt_des.Enabled = False
                bt_hab.Enabled = True
            End If
        Else
            bt_Edt.Enabled = False
            bt_remv.Enabled = False
            bt_ver.Enabled = False
            bt_des.Enabled = False
            bt_hab.Enabled = False
        End If

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        botnoesactivos()
    End Sub
End Class
