''' <summary>
''' Shows the application's shared domain collection in a list view and lets the user add, edit,
''' remove, enable, disable or open each entry. Actions on an existing row find its domain by
''' comparing each host with the selected row's first column text, change the shared collection,
''' then call Listar to rebuild every row. ListarDom writes the enabled state as "Si" or "No" in the
''' second column, and ActivarBotones reads that text back to decide which of the enable and disable
''' buttons to allow. Disabling or enabling also updates Button1 on Form1 to reflect whether any
''' domain is still enabled.
''' </summary>
Public Class frmdom
    Sub Añadir()
        Dim formulario As New frmadd

        ' The result is compared with MsgBoxResult.Ok, and the list is rebuilt only then, so a
        ' cancelled dialog leaves the rows as they were.
        Dim resultado As MsgBoxResult = formulario.ShowDialog

        If resultado = MsgBoxResult.Ok Then
            Listar()
        End If

    End Sub

    Sub Quitar()
        Dim dominio As GarsaNor.Objetos.Dominio = Nothing
        ' The loop stops at the first host match, so if two domains share a host only the first is
        ' removed.
        For Each x In My.Application.MisDominios
            If x.Host = ListView1.SelectedItems(0).Text Then
                dominio = x
                Exit For
            End If
        Next

        If Not dominio Is Nothing Then
            ' The removal is saved through GuardarDatos before the rows are rebuilt.
            My.Application.MisDominios.Remove(dominio)
            aplicacion.GuardarDatos()
            Listar()
        End If
    End Sub

    Sub Editar()
        Dim formulario As New frmadd
        ' The dialog opens prefilled with the selected host.
        formulario.TextBox1.Text = ListView1.SelectedItems(0).Text
        Dim dominio As GarsaNor.Objetos.Dominio = Nothing
        For Each x In My.Application.MisDominios
            If x.Host = ListView1.SelectedItems(0).Text Then
                dominio = x
                Exit For
            End If
        Next


        ' The entry leaves the collection before the dialog opens. On Ok the list is only rebuilt,
        ' and on any other result the same object is added back.
        My.Application.MisDominios.Remove(dominio)

        Dim resultado As MsgBoxResult = formulario.ShowDialog

        If resultado = MsgBoxResult.Ok Then
            Listar()
        Else

            My.Application.MisDominios.Add(dominio)
        End If

    End Sub

    ''' <summary>
    ''' Each of these handlers reads SelectedItems(0). ActivarBotones keeps the buttons disabled
    ''' while nothing is selected.
    ''' </summary>
    Sub Deshabilitar()
        ' Unlike Habilitar, this loop visits every domain without exiting early, because it must
        ' learn whether any domain is still enabled after the selected one is turned off. Example:
        ' with host a enabled and host b disabled, disabling a leaves hayHabilitado False, so
        ' Form1's Button1 is disabled.
        Dim hayHabilitado As Boolean = False
        For Each x In My.Application.MisDominios
            If x.Host = ListView1.SelectedItems(0).Text Then
                If x.Habilitado Then
                    x.Habilitar(False)
                End If
            End If
            If x.Habilitado Then
                hayHabilitado = True
            End If
        Next
        ' Form1 may be Nothing, and its button is touched only when it exists.
        If Not Form1 Is Nothing Then
            Form1.Button1.Enabled = hayHabilitado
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
                ' Exits after the first match, since turning one domain on is already enough to
                ' enable Form1's button.
                Exit For
            End If
        Next

        Listar()

    End Sub

    Sub ListarDom(ByVal dominio As GarsaNor.Objetos.Dominio)
        Dim fila As New ListViewItem
        fila.Text = dominio.Host
        ' ActivarBotones compares against this "Si" or "No" text.
        fila.SubItems.Add(IIf(dominio.Habilitado, "Si", "No"))
        fila.SubItems.Add(dominio.CredencialesID)
        ListView1.Items.Add(fila)
    End Sub


    Sub VerWeb()
        Dim dominio As String = ListView1.SelectedItems(0).Text
        Dim ok As Boolean = True
        Try
            ' An exception from the ping is treated like a failed ping, so in both cases the user
            ' sees the same message instead of an error.
            ok = My.Computer.Network.Ping(dominio)
            If ok Then
                Process.Start("http://" & dominio)
            End If
        Catch ex As Exception
            ok = False
        End Try
        If Not ok Then
            aplicacion.MostrarMensaje("No se puede acceder en este momento a la web " & dominio & vbNewLine, "Ping fallido", ToolTipIcon.Error, 3000)
        End If

    End Sub

    Sub Listar()
        ' Rows are rebuilt from scratch each time, so their order follows the collection's order.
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

        ' Each button uses the same localized phrase for its text and its tooltip.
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
        ActivarBotones()
        ' These click handlers take no parameters, and Visual Basic's relaxed delegate conversion
        ' lets AddressOf bind them to the Click event.
        AddHandler bt_remv.Click, AddressOf Quitar
        AddHandler bt_add.Click, AddressOf Añadir
        AddHandler bt_des.Click, AddressOf Deshabilitar
        AddHandler bt_hab.Click, AddressOf Habilitar
        AddHandler bt_Edt.Click, AddressOf Editar
        AddHandler bt_ver.Click, AddressOf VerWeb
    End Sub

    Sub ActivarBotones()
        If ListView1.SelectedItems.Count > 0 Then
            bt_Edt.Enabled = True
            bt_remv.Enabled = True
            bt_ver.Enabled = True
            ' Example: a row whose second column reads "Si" allows only disabling, and any other
            ' text allows only enabling.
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
        ActivarBotones()
    End Sub
End Class
