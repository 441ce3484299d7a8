<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdom
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents bt_add As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bt_hab As System.Windows.Forms.ToolStripButton
    Friend WithEvents bt_des As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bt_Edt As System.Windows.Forms.ToolStripButton
    Friend WithEvents bt_remv As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bt_ver As System.Windows.Forms.ToolStripButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.bt_add = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_hab = New System.Windows.Forms.ToolStripButton()
        Me.bt_des = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_Edt = New System.Windows.Forms.ToolStripButton()
        Me.bt_remv = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_ver = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader2})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(0, 25)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(502, 297)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Dominio"
        Me.ColumnHeader1.Width = 151
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Habilitado"
        Me.ColumnHeader3.Width = 83
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Clave API"
        Me.ColumnHeader2.Width = 236
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt_add, Me.ToolStripSeparator1, Me.bt_hab, Me.bt_des, Me.ToolStripSeparator2, Me.bt_Edt, Me.bt_remv, Me.ToolStripSeparator3, Me.bt_ver})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(502, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'bt_add
        '
        Me.bt_add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(23, 22)
        Me.bt_add.Text = "Añadir nuevo dominio"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'bt_hab
        '
        Me.bt_hab.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_hab.Enabled = False
        Me.bt_hab.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_hab.Name = "bt_hab"
        Me.bt_hab.Size = New System.Drawing.Size(23, 22)
        Me.bt_hab.ToolTipText = "Habilita la actualización automática"
        '
        'bt_des
        '
        Me.bt_des.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_des.Enabled = False
        Me.bt_des.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_des.Name = "bt_des"
        Me.bt_des.Size = New System.Drawing.Size(23, 22)
        Me.bt_des.Text = "Deshabilitar"
        Me.bt_des.ToolTipText = "Deshabilita la actualización automática"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'bt_Edt
        '
        Me.bt_Edt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_Edt.Enabled = False
        Me.bt_Edt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_Edt.Name = "bt_Edt"
        Me.bt_Edt.Size = New System.Drawing.Size(23, 22)
        Me.bt_Edt.Text = "Editar"
        Me.bt_Edt.ToolTipText = "Edita el dominio seleccionado"
        '
        'bt_remv
        '
        Me.bt_remv.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_remv.Enabled = False
        Me.bt_remv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_remv.Name = "bt_remv"
        Me.bt_remv.Size = New System.Drawing.Size(23, 22)
        Me.bt_remv.ToolTipText = "Elimina el dominio seleccionado"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'bt_ver
        '
        Me.bt_ver.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bt_ver.Enabled = False
        Me.bt_ver.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bt_ver.Name = "bt_ver"
        Me.bt_ver.Size = New System.Drawing.Size(23, 22)
        Me.bt_ver.Text = "Visita la web http:// :80 del dominio"
        Me.bt_ver.ToolTipText = "Visita la web http:// :80 del dominio"
        '
        'frmdom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 322)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmdom"
        Me.Text = "Mis dominios"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
