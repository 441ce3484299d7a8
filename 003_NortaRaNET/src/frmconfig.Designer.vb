<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmconfig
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cb_aad = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cb_lang = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ch_i_win = New System.Windows.Forms.CheckBox
        Me.ch_i_min = New System.Windows.Forms.CheckBox
        Me.ch_i_act = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cb_bact = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cb_sinc = New System.Windows.Forms.ComboBox
        Me.ch_s_gin = New System.Windows.Forms.CheckBox
        Me.ch_s_env = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'cb_aad
        '
        Me.cb_aad.FormattingEnabled = True
        Me.cb_aad.Items.AddRange(New Object() {"Desactivado", "Cada 5 minutos", "Cada 15 minutos", "Cada 30 minutos", "Cada 60 minutos"})
        Me.cb_aad.Location = New System.Drawing.Point(48, 29)
        Me.cb_aad.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_aad.Name = "cb_aad"
        Me.cb_aad.Size = New System.Drawing.Size(215, 24)
        Me.cb_aad.TabIndex = 0
        Me.cb_aad.Text = "Desactivado"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_aad)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 137)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(317, 61)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Actualización automática de dominios"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ch_s_env)
        Me.GroupBox2.Controls.Add(Me.ch_s_gin)
        Me.GroupBox2.Location = New System.Drawing.Point(347, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(317, 118)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Soporte"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cb_lang)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 205)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(317, 61)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Idioma"
        '
        'cb_lang
        '
        Me.cb_lang.FormattingEnabled = True
        Me.cb_lang.Items.AddRange(New Object() {"Castellano", "Inglés", "Alemán", "Francés", "Euskera", "Gallego", "Catalán"})
        Me.cb_lang.Location = New System.Drawing.Point(48, 23)
        Me.cb_lang.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_lang.Name = "cb_lang"
        Me.cb_lang.Size = New System.Drawing.Size(215, 24)
        Me.cb_lang.TabIndex = 1
        Me.cb_lang.Text = "Castellano"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ch_i_act)
        Me.GroupBox4.Controls.Add(Me.ch_i_min)
        Me.GroupBox4.Controls.Add(Me.ch_i_win)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(317, 118)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Opciones de inicio"
        '
        'ch_i_win
        '
        Me.ch_i_win.AutoSize = True
        Me.ch_i_win.Location = New System.Drawing.Point(48, 29)
        Me.ch_i_win.Name = "ch_i_win"
        Me.ch_i_win.Size = New System.Drawing.Size(142, 20)
        Me.ch_i_win.TabIndex = 0
        Me.ch_i_win.Text = "Iniciar con Windows"
        Me.ch_i_win.UseVisualStyleBackColor = True
        '
        'ch_i_min
        '
        Me.ch_i_min.AutoSize = True
        Me.ch_i_min.Location = New System.Drawing.Point(48, 55)
        Me.ch_i_min.Name = "ch_i_min"
        Me.ch_i_min.Size = New System.Drawing.Size(131, 20)
        Me.ch_i_min.TabIndex = 1
        Me.ch_i_min.Text = "Iniciar minimizado"
        Me.ch_i_min.UseVisualStyleBackColor = True
        '
        'ch_i_act
        '
        Me.ch_i_act.AutoSize = True
        Me.ch_i_act.Location = New System.Drawing.Point(48, 81)
        Me.ch_i_act.Name = "ch_i_act"
        Me.ch_i_act.Size = New System.Drawing.Size(138, 20)
        Me.ch_i_act.TabIndex = 2
        Me.ch_i_act.Text = "Actualizar dominios"
        Me.ch_i_act.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cb_bact)
        Me.GroupBox5.Location = New System.Drawing.Point(347, 138)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(317, 61)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Buscar actualizaciones"
        '
        'cb_bact
        '
        Me.cb_bact.FormattingEnabled = True
        Me.cb_bact.Items.AddRange(New Object() {"Desactivado", "Al iniciar la aplicación", "Al cerrar la aplicación", "Cada día"})
        Me.cb_bact.Location = New System.Drawing.Point(48, 23)
        Me.cb_bact.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_bact.Name = "cb_bact"
        Me.cb_bact.Size = New System.Drawing.Size(215, 24)
        Me.cb_bact.TabIndex = 1
        Me.cb_bact.Text = "Al cerrar la aplicación"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cb_sinc)
        Me.GroupBox6.Location = New System.Drawing.Point(347, 205)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(317, 61)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Sincronización"
        '
        'cb_sinc
        '
        Me.cb_sinc.FormattingEnabled = True
        Me.cb_sinc.Items.AddRange(New Object() {"Desactivado", "GuardarCopias", "EnLinea"})
        Me.cb_sinc.Location = New System.Drawing.Point(48, 23)
        Me.cb_sinc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_sinc.Name = "cb_sinc"
        Me.cb_sinc.Size = New System.Drawing.Size(215, 24)
        Me.cb_sinc.TabIndex = 1
        Me.cb_sinc.Text = "GuardarCopias"
        '
        'ch_s_gin
        '
        Me.ch_s_gin.AutoSize = True
        Me.ch_s_gin.Location = New System.Drawing.Point(48, 29)
        Me.ch_s_gin.Name = "ch_s_gin"
        Me.ch_s_gin.Size = New System.Drawing.Size(191, 20)
        Me.ch_s_gin.TabIndex = 1
        Me.ch_s_gin.Text = "Guardar informes de errores"
        Me.ch_s_gin.UseVisualStyleBackColor = True
        '
        'ch_s_env
        '
        Me.ch_s_env.Location = New System.Drawing.Point(48, 55)
        Me.ch_s_env.Name = "ch_s_env"
        Me.ch_s_env.Size = New System.Drawing.Size(191, 39)
        Me.ch_s_env.TabIndex = 2
        Me.ch_s_env.Text = "Enviar informes de errores a PellaNia"
        Me.ch_s_env.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ch_s_env.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(444, 289)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 48)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Guardar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(592, 300)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 37)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Cancelar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(344, 316)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(76, 16)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "TelvoRo"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(344, 284)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(79, 16)
        Me.LinkLabel2.TabIndex = 10
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "PellaNia"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(12, 316)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(141, 16)
        Me.LinkLabel3.TabIndex = 11
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Página de NortaRa.NET"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(12, 284)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(186, 16)
        Me.LinkLabel4.TabIndex = 12
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Solicitar archivos sincronizados"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(226, 284)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(103, 16)
        Me.LinkLabel5.TabIndex = 13
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Crear traducción"
        '
        'frmconfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 349)
        Me.Controls.Add(Me.LinkLabel5)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmconfig"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración NortaRa.NET"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb_aad As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_lang As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ch_i_act As System.Windows.Forms.CheckBox
    Friend WithEvents ch_i_min As System.Windows.Forms.CheckBox
    Friend WithEvents ch_i_win As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_bact As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_sinc As System.Windows.Forms.ComboBox
    Friend WithEvents ch_s_env As System.Windows.Forms.CheckBox
    Friend WithEvents ch_s_gin As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
End Class
