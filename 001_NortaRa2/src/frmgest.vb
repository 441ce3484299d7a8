Public Class frmgest
    Sub Refrescar()
        ' Clearing first stops repeated refreshes from duplicating rows. Subitems follow the
        ' Dominio, IP, Usuario column order.
        ListView1.Items.Clear()
        For Each host As Hosti In NortaRa2.Form1.MisHost
            Dim fila As New ListViewItem
            fila.Text = host.Host
            fila.SubItems.Add(host.IP)
            fila.SubItems.Add(host.creed.UserName)
            fila.Tag = host
            ListView1.Items.Add(fila)
        Next
    End Sub

    Sub Quitar()
        If (ListView1.SelectedItems.Count <= 0) Then
            Exit Sub
        End If
        ' Matches are collected first and removed afterwards, so MisHost is not changed while it
        ' is being enumerated.
        Dim seleccion As New hosts
        For Each selitm As ListViewItem In ListView1.SelectedItems
            For Each item As Hosti In NortaRa2.Form1.MisHost
                ' Each row keeps its own host in Tag, so two hosts with the same domain name are
                ' told apart.
                If item Is selitm.Tag Then
                    seleccion.Add(item)
                    Exit For
                End If
            Next
        Next

        For Each itm As Hosti In seleccion
            NortaRa2.Form1.QuitarHost(itm)
        Next
    End Sub

    Sub Exportar()
        If (ListView1.SelectedItems.Count <= 0) Then
            Exit Sub
        End If

        Dim seleccion As New hosts
        For Each selitm As ListViewItem In ListView1.SelectedItems
            For Each item As Hosti In NortaRa2.Form1.MisHost
                If item Is selitm.Tag Then
                    seleccion.Add(item)
                    Exit For
                End If
            Next
        Next

        Dim SaveDialog As New SaveFileDialog
        '' esto es para guardar el XML
        SaveDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveDialog.Filter = "Archivo XML|*.xml" '  que solo se pueda guardar como XML
        SaveDialog.FileName = ""

        Dim respuesta As DialogResult = SaveDialog.ShowDialog()

        If Not respuesta = Windows.Forms.DialogResult.Cancel Then
            seleccion.Guardar(SaveDialog.FileName)
        End If

    End Sub

    Sub Añadir()
        NortaRa2.Form1.AñadirHost(Nothing)
        Refrescar()
    End Sub

    Sub Visitar()
        '' visitar dominio en el navegador por defecto

        If ListView1.SelectedItems.Count > 0 Then
            System.Diagnostics.Process.Start("http://" & ListView1.SelectedItems.Item(0).Text)
        End If
    End Sub
    Private Sub frmgest_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmgest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These handlers take no sender or event arguments; VB's relaxed delegate conversion lets
        ' AddHandler attach them to Click.
        AddHandler AñadirDominioToolStripMenuItem.Click, AddressOf Añadir
        AddHandler QuitarDominiosSeleccionadosToolStripMenuItem.Click, AddressOf Quitar
        AddHandler ExportarDominiosSeleccionadosAXMLToolStripMenuItem.Click, AddressOf Exportar
        AddHandler VisitarSitioWebToolStripMenuItem.Click, AddressOf Visitar
        AddHandler RefrescarListaToolStripMenuItem.Click, AddressOf Refrescar

        Me.Icon = NortaRa2.Form1.Icon

        Me.Refrescar()
    End Sub
End Class
