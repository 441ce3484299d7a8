<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmgest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RefrescarListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AñadirDominioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarDominiosSeleccionadosAXMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitarSitioWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuitarDominiosSeleccionadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RefrescarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.AñadirDominioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportarDominiosSeleccionadosAXMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VisitarSitioWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.QuitarDominiosSeleccionadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.BackgroundImage = Global.NortaRa2.My.Resources.Resources.sitebg
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(370, 300)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Dominio"
        Me.ColumnHeader1.Width = 144
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "IP"
        Me.ColumnHeader2.Width = 136
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Usuario"
        Me.ColumnHeader3.Width = 86
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefrescarListaToolStripMenuItem, Me.ToolStripSeparator3, Me.AñadirDominioToolStripMenuItem, Me.ToolStripSeparator1, Me.ExportarDominiosSeleccionadosAXMLToolStripMenuItem, Me.VisitarSitioWebToolStripMenuItem, Me.ToolStripSeparator2, Me.QuitarDominiosSeleccionadosToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(324, 132)
        '
        'RefrescarListaToolStripMenuItem
        '
        Me.RefrescarListaToolStripMenuItem.Name = "RefrescarListaToolStripMenuItem"
        Me.RefrescarListaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RefrescarListaToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.RefrescarListaToolStripMenuItem.Text = "Refrescar lista"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(320, 6)
        '
        'AñadirDominioToolStripMenuItem
        '
        Me.AñadirDominioToolStripMenuItem.Name = "AñadirDominioToolStripMenuItem"
        Me.AñadirDominioToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AñadirDominioToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.AñadirDominioToolStripMenuItem.Text = "Añadir dominio"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(320, 6)
        '
        'ExportarDominiosSeleccionadosAXMLToolStripMenuItem
        '
        Me.ExportarDominiosSeleccionadosAXMLToolStripMenuItem.Name = "ExportarDominiosSeleccionadosAXMLToolStripMenuItem"
        Me.ExportarDominiosSeleccionadosAXMLToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExportarDominiosSeleccionadosAXMLToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.ExportarDominiosSeleccionadosAXMLToolStripMenuItem.Text = "Exportar dominios seleccionados a XML"
        '
        'VisitarSitioWebToolStripMenuItem
        '
        Me.VisitarSitioWebToolStripMenuItem.Name = "VisitarSitioWebToolStripMenuItem"
        Me.VisitarSitioWebToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.VisitarSitioWebToolStripMenuItem.Text = "Visitar sitio web"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(320, 6)
        '
        'QuitarDominiosSeleccionadosToolStripMenuItem
        '
        Me.QuitarDominiosSeleccionadosToolStripMenuItem.Name = "QuitarDominiosSeleccionadosToolStripMenuItem"
        Me.QuitarDominiosSeleccionadosToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.QuitarDominiosSeleccionadosToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.QuitarDominiosSeleccionadosToolStripMenuItem.Text = "Quitar dominios seleccionados"
        '
        'frmgest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 300)
        Me.Controls.Add(Me.ListView1)
        Me.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmgest"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestionar dominios"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
End Class
