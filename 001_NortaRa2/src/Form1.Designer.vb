<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.AplicaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinimizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DocumentaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportarErrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IniciarConWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IniciarMinimizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActualizarAlIniciarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Cada5MinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Cada15MinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Cada30MinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Cada60MinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DominiosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GestionarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lb_miip = New System.Windows.Forms.Label
        Me.nfi = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ActualizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MostrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GestionarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SalirToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.Font = New System.Drawing.Font("Palatino Linotype", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplicaciónToolStripMenuItem, Me.OpcionesToolStripMenuItem, Me.DominiosToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 274)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(11, 5, 0, 5)
        Me.MenuStrip1.Size = New System.Drawing.Size(381, 36)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "Menú"
        '
        'AplicaciónToolStripMenuItem
        '
        Me.AplicaciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinimizarToolStripMenuItem, Me.ToolStripSeparator1, Me.DocumentaciónToolStripMenuItem, Me.ReportarErrorToolStripMenuItem, Me.ToolStripSeparator4, Me.SalirToolStripMenuItem})
        Me.AplicaciónToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.AplicaciónToolStripMenuItem.Name = "AplicaciónToolStripMenuItem"
        Me.AplicaciónToolStripMenuItem.Size = New System.Drawing.Size(93, 26)
        Me.AplicaciónToolStripMenuItem.Text = "&Aplicación"
        '
        'MinimizarToolStripMenuItem
        '
        Me.MinimizarToolStripMenuItem.Name = "MinimizarToolStripMenuItem"
        Me.MinimizarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.MinimizarToolStripMenuItem.Size = New System.Drawing.Size(237, 26)
        Me.MinimizarToolStripMenuItem.Text = "&Minimizar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(234, 6)
        '
        'DocumentaciónToolStripMenuItem
        '
        Me.DocumentaciónToolStripMenuItem.Name = "DocumentaciónToolStripMenuItem"
        Me.DocumentaciónToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.DocumentaciónToolStripMenuItem.Size = New System.Drawing.Size(237, 26)
        Me.DocumentaciónToolStripMenuItem.Text = "&Documentación"
        '
        'ReportarErrorToolStripMenuItem
        '
        Me.ReportarErrorToolStripMenuItem.Name = "ReportarErrorToolStripMenuItem"
        Me.ReportarErrorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ReportarErrorToolStripMenuItem.Size = New System.Drawing.Size(237, 26)
        Me.ReportarErrorToolStripMenuItem.Text = "&Reportar error"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(237, 26)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IniciarConWindowsToolStripMenuItem, Me.IniciarMinimizadoToolStripMenuItem, Me.ActualizarAlIniciarToolStripMenuItem, Me.ToolStripSeparator5, Me.ActToolStripMenuItem})
        Me.OpcionesToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.OpcionesToolStripMenuItem.Margin = New System.Windows.Forms.Padding(42, 0, 42, 0)
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(85, 26)
        Me.OpcionesToolStripMenuItem.Text = "&Opciones"
        '
        'IniciarConWindowsToolStripMenuItem
        '
        Me.IniciarConWindowsToolStripMenuItem.CheckOnClick = True
        Me.IniciarConWindowsToolStripMenuItem.Name = "IniciarConWindowsToolStripMenuItem"
        Me.IniciarConWindowsToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.IniciarConWindowsToolStripMenuItem.Text = "Iniciar con Windows"
        '
        'IniciarMinimizadoToolStripMenuItem
        '
        Me.IniciarMinimizadoToolStripMenuItem.CheckOnClick = True
        Me.IniciarMinimizadoToolStripMenuItem.Name = "IniciarMinimizadoToolStripMenuItem"
        Me.IniciarMinimizadoToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.IniciarMinimizadoToolStripMenuItem.Text = "Iniciar Minimizado"
        '
        'ActualizarAlIniciarToolStripMenuItem
        '
        Me.ActualizarAlIniciarToolStripMenuItem.CheckOnClick = True
        Me.ActualizarAlIniciarToolStripMenuItem.Name = "ActualizarAlIniciarToolStripMenuItem"
        Me.ActualizarAlIniciarToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.ActualizarAlIniciarToolStripMenuItem.Text = "Actualizar al iniciar"
        '
        'ActToolStripMenuItem
        '
        Me.ActToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoToolStripMenuItem, Me.Cada5MinutosToolStripMenuItem, Me.Cada15MinutosToolStripMenuItem, Me.Cada30MinutosToolStripMenuItem, Me.Cada60MinutosToolStripMenuItem})
        Me.ActToolStripMenuItem.Name = "ActToolStripMenuItem"
        Me.ActToolStripMenuItem.Size = New System.Drawing.Size(252, 26)
        Me.ActToolStripMenuItem.Text = "Actualización automática"
        '
        'NoToolStripMenuItem
        '
        Me.NoToolStripMenuItem.Name = "NoToolStripMenuItem"
        Me.NoToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
        Me.NoToolStripMenuItem.Tag = "0"
        Me.NoToolStripMenuItem.Text = "No"
        '
        'Cada5MinutosToolStripMenuItem
        '
        Me.Cada5MinutosToolStripMenuItem.Name = "Cada5MinutosToolStripMenuItem"
        Me.Cada5MinutosToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
        Me.Cada5MinutosToolStripMenuItem.Tag = "5"
        Me.Cada5MinutosToolStripMenuItem.Text = "Cada 5 minutos"
        '
        'Cada15MinutosToolStripMenuItem
        '
        Me.Cada15MinutosToolStripMenuItem.Name = "Cada15MinutosToolStripMenuItem"
        Me.Cada15MinutosToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
        Me.Cada15MinutosToolStripMenuItem.Tag = "15"
        Me.Cada15MinutosToolStripMenuItem.Text = "Cada 15 minutos"
        '
        'Cada30MinutosToolStripMenuItem
        '
        Me.Cada30MinutosToolStripMenuItem.Name = "Cada30MinutosToolStripMenuItem"
        Me.Cada30MinutosToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
        Me.Cada30MinutosToolStripMenuItem.Tag = "30"
        Me.Cada30MinutosToolStripMenuItem.Text = "Cada 30 minutos"
        '
        'Cada60MinutosToolStripMenuItem
        '
        Me.Cada60MinutosToolStripMenuItem.Name = "Cada60MinutosToolStripMenuItem"
        Me.Cada60MinutosToolStripMenuItem.Size = New System.Drawing.Size(195, 26)
        Me.Cada60MinutosToolStripMenuItem.Tag = "60"
        Me.Cada60MinutosToolStripMenuItem.Text = "Cada 60 minutos"
        '
        'DominiosToolStripMenuItem
        '
        Me.DominiosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestionarToolStripMenuItem})
        Me.DominiosToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.DominiosToolStripMenuItem.Name = "DominiosToolStripMenuItem"
        Me.DominiosToolStripMenuItem.Size = New System.Drawing.Size(87, 26)
        Me.DominiosToolStripMenuItem.Text = "&Dominios"
        '
        'GestionarToolStripMenuItem
        '
        Me.GestionarToolStripMenuItem.Name = "GestionarToolStripMenuItem"
        Me.GestionarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GestionarToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.GestionarToolStripMenuItem.Text = "Gestionar"
        '
        'lb_miip
        '
        Me.lb_miip.BackColor = System.Drawing.Color.Transparent
        Me.lb_miip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb_miip.Location = New System.Drawing.Point(227, 115)
        Me.lb_miip.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lb_miip.Name = "lb_miip"
        Me.lb_miip.Size = New System.Drawing.Size(152, 28)
        Me.lb_miip.TabIndex = 3
        Me.lb_miip.Text = "xxx.xxx.xxx.xxx"
        Me.lb_miip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lb_miip, "Haz clic encima para copiarla al portapapeles")
        '
        'nfi
        '
        Me.nfi.BalloonTipTitle = "NortaRa2"
        Me.nfi.ContextMenuStrip = Me.ContextMenuStrip1
        Me.nfi.Text = "NortaRa2"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualizarToolStripMenuItem, Me.ToolStripSeparator3, Me.MostrarToolStripMenuItem, Me.GestionarToolStripMenuItem1, Me.ToolStripSeparator2, Me.SalirToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(165, 104)
        '
        'ActualizarToolStripMenuItem
        '
        Me.ActualizarToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ActualizarToolStripMenuItem.Name = "ActualizarToolStripMenuItem"
        Me.ActualizarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ActualizarToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ActualizarToolStripMenuItem.Text = "Actualizar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(161, 6)
        '
        'MostrarToolStripMenuItem
        '
        Me.MostrarToolStripMenuItem.Name = "MostrarToolStripMenuItem"
        Me.MostrarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.MostrarToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MostrarToolStripMenuItem.Text = "Mostrar"
        '
        'GestionarToolStripMenuItem1
        '
        Me.GestionarToolStripMenuItem1.Name = "GestionarToolStripMenuItem1"
        Me.GestionarToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.GestionarToolStripMenuItem1.Text = "Gestionar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(161, 6)
        '
        'SalirToolStripMenuItem1
        '
        Me.SalirToolStripMenuItem1.Name = "SalirToolStripMenuItem1"
        Me.SalirToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.SalirToolStripMenuItem1.Text = "Salir"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(7, 71)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(372, 34)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Última actualización : "
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.dondnslogo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(381, 56)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(107, 182)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(166, 60)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Actualizar ahora"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(234, 6)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(249, 6)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 26.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = My.Resources.Resources.sitebg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(381, 310)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lb_miip)
        Me.Font = New System.Drawing.Font("Palatino Linotype", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "NortaRa .NET"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AplicaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpcionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IniciarConWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IniciarMinimizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cada5MinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cada15MinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cada30MinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cada60MinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_miip As System.Windows.Forms.Label
    Friend WithEvents ActualizarAlIniciarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nfi As System.Windows.Forms.NotifyIcon
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DominiosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestionarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ActualizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MostrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestionarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ReportarErrorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DocumentaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
End Class
