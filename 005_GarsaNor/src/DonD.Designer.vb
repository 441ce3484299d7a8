<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DonD
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnCampos = New System.Windows.Forms.Panel
        Me.lbHost = New System.Windows.Forms.Label
        Me.txHost = New System.Windows.Forms.TextBox
        Me.lbUsuario = New System.Windows.Forms.Label
        Me.txUsuario = New System.Windows.Forms.TextBox
        Me.lbClave = New System.Windows.Forms.Label
        Me.txClave = New System.Windows.Forms.TextBox
        Me.pnAccion = New System.Windows.Forms.Panel
        Me.btActualizar = New System.Windows.Forms.Button
        Me.pbEstado = New System.Windows.Forms.PictureBox
        Me.lbEstado = New System.Windows.Forms.Label
        Me.pnCampos.SuspendLayout()
        Me.pnAccion.SuspendLayout()
        CType(Me.pbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnCampos
        '
        Me.pnCampos.Controls.Add(Me.lbHost)
        Me.pnCampos.Controls.Add(Me.txHost)
        Me.pnCampos.Controls.Add(Me.lbUsuario)
        Me.pnCampos.Controls.Add(Me.txUsuario)
        Me.pnCampos.Controls.Add(Me.lbClave)
        Me.pnCampos.Controls.Add(Me.txClave)
        Me.pnCampos.Location = New System.Drawing.Point(0, 0)
        Me.pnCampos.Name = "pnCampos"
        Me.pnCampos.Size = New System.Drawing.Size(253, 99)
        '
        'lbHost
        '
        Me.lbHost.Location = New System.Drawing.Point(3, 9)
        Me.lbHost.Name = "lbHost"
        Me.lbHost.Size = New System.Drawing.Size(70, 20)
        Me.lbHost.Text = "Dominio"
        '
        'txHost
        '
        Me.txHost.Location = New System.Drawing.Point(76, 6)
        Me.txHost.Name = "txHost"
        Me.txHost.Size = New System.Drawing.Size(172, 20)
        Me.txHost.TabIndex = 0
        '
        'lbUsuario
        '
        Me.lbUsuario.Location = New System.Drawing.Point(3, 40)
        Me.lbUsuario.Name = "lbUsuario"
        Me.lbUsuario.Size = New System.Drawing.Size(70, 20)
        Me.lbUsuario.Text = "Usuario"
        '
        'txUsuario
        '
        Me.txUsuario.Location = New System.Drawing.Point(76, 37)
        Me.txUsuario.Name = "txUsuario"
        Me.txUsuario.Size = New System.Drawing.Size(172, 20)
        Me.txUsuario.TabIndex = 1
        '
        'lbClave
        '
        Me.lbClave.Location = New System.Drawing.Point(3, 71)
        Me.lbClave.Name = "lbClave"
        Me.lbClave.Size = New System.Drawing.Size(70, 20)
        Me.lbClave.Text = "Clave API"
        '
        'txClave
        '
        Me.txClave.Location = New System.Drawing.Point(76, 68)
        Me.txClave.Name = "txClave"
        Me.txClave.Size = New System.Drawing.Size(172, 20)
        Me.txClave.TabIndex = 2
        Me.txClave.UseSystemPasswordChar = True
        '
        'pnAccion
        '
        Me.pnAccion.Controls.Add(Me.btActualizar)
        Me.pnAccion.Controls.Add(Me.pbEstado)
        Me.pnAccion.Controls.Add(Me.lbEstado)
        Me.pnAccion.Location = New System.Drawing.Point(0, 99)
        Me.pnAccion.Size = New System.Drawing.Size(253, 42)
        Me.pnAccion.Name = "pnAccion"
        '
        'btActualizar
        '
        Me.btActualizar.Location = New System.Drawing.Point(3, 6)
        Me.btActualizar.Name = "btActualizar"
        Me.btActualizar.Size = New System.Drawing.Size(70, 30)
        Me.btActualizar.TabIndex = 3
        Me.btActualizar.Text = "Actualizar"
        Me.btActualizar.UseVisualStyleBackColor = True
        '
        'pbEstado
        '
        Me.pbEstado.Location = New System.Drawing.Point(79, 13)
        Me.pbEstado.Name = "pbEstado"
        Me.pbEstado.Size = New System.Drawing.Size(16, 16)
        Me.pbEstado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lbEstado
        '
        Me.lbEstado.AutoEllipsis = True
        Me.lbEstado.Location = New System.Drawing.Point(99, 6)
        Me.lbEstado.Name = "lbEstado"
        Me.lbEstado.Size = New System.Drawing.Size(150, 30)
        Me.lbEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DonD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnAccion)
        Me.Controls.Add(Me.pnCampos)
        Me.MinimumSize = New System.Drawing.Size(253, 141)
        Me.Name = "DonD"
        Me.Size = New System.Drawing.Size(253, 141)
        Me.pnCampos.ResumeLayout(False)
        Me.pnCampos.PerformLayout()
        Me.pnAccion.ResumeLayout(False)
        CType(Me.pbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnCampos As System.Windows.Forms.Panel
    Friend WithEvents lbHost As System.Windows.Forms.Label
    Friend WithEvents txHost As System.Windows.Forms.TextBox
    Friend WithEvents lbUsuario As System.Windows.Forms.Label
    Friend WithEvents txUsuario As System.Windows.Forms.TextBox
    Friend WithEvents lbClave As System.Windows.Forms.Label
    Friend WithEvents txClave As System.Windows.Forms.TextBox
    Friend WithEvents pnAccion As System.Windows.Forms.Panel
    Friend WithEvents btActualizar As System.Windows.Forms.Button
    Friend WithEvents pbEstado As System.Windows.Forms.PictureBox
    Friend WithEvents lbEstado As System.Windows.Forms.Label

End Class
