<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_miip As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AplicaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpcionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimizarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportarErrorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiempoDeActualizaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesactivadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cada5MinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cada15MinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cada30MinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cada60MinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlInicioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarDominiosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IniciarConWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClavesAPIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DominiosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents IdiomaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CastellanoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InglésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlemánToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrancésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GallegoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VascoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CatalánToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersiónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lb_miip = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AplicaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimizarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportarErrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiempoDeActualizaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesactivadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cada5MinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cada15MinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cada30MinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cada60MinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlInicioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarDominiosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniciarConWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdiomaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CastellanoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InglésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlemánToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrancésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GallegoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VascoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CatalánToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClavesAPIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DominiosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VersiónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(359, 79)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lb_miip
        '
        Me.lb_miip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb_miip.Dock = System.Windows.Forms.DockStyle.Top
        Me.lb_miip.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_miip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lb_miip.Location = New System.Drawing.Point(0, 79)
        Me.lb_miip.Name = "lb_miip"
        Me.lb_miip.Size = New System.Drawing.Size(359, 50)
        Me.lb_miip.TabIndex = 1
        Me.lb_miip.Text = "IP actual :  xxx.xxx.xxx.xxx"
        Me.lb_miip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(92, 175)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(180, 60)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Actualizar ahora"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplicaciónToolStripMenuItem, Me.OpcionesToolStripMenuItem, Me.DatosToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 273)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(359, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AplicaciónToolStripMenuItem
        '
        Me.AplicaciónToolStripMenuItem.AutoSize = False
        Me.AplicaciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinimizarToolStripMenuItem1, Me.ToolStripSeparator1, Me.AyudaToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.AplicaciónToolStripMenuItem.Name = "AplicaciónToolStripMenuItem"
        Me.AplicaciónToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.AplicaciónToolStripMenuItem.Text = "&Aplicación"
        '
        'MinimizarToolStripMenuItem1
        '
        Me.MinimizarToolStripMenuItem1.Name = "MinimizarToolStripMenuItem1"
        Me.MinimizarToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.MinimizarToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.MinimizarToolStripMenuItem1.Text = "&Minimizar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(196, 6)
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DocumentaciónToolStripMenuItem, Me.ReportarErrorToolStripMenuItem, Me.VersiónToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'DocumentaciónToolStripMenuItem
        '
        Me.DocumentaciónToolStripMenuItem.Name = "DocumentaciónToolStripMenuItem"
        Me.DocumentaciónToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.DocumentaciónToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.DocumentaciónToolStripMenuItem.Text = "&Documentación"
        '
        'ReportarErrorToolStripMenuItem
        '
        Me.ReportarErrorToolStripMenuItem.Name = "ReportarErrorToolStripMenuItem"
        Me.ReportarErrorToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.ReportarErrorToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ReportarErrorToolStripMenuItem.Text = "&Reportar error"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.AutoSize = False
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiempoDeActualizaciónToolStripMenuItem, Me.AlInicioToolStripMenuItem, Me.IdiomaToolStripMenuItem})
        Me.OpcionesToolStripMenuItem.Margin = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.OpcionesToolStripMenuItem.Text = "&Opciones"
        '
        'TiempoDeActualizaciónToolStripMenuItem
        '
        Me.TiempoDeActualizaciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesactivadoToolStripMenuItem, Me.Cada5MinutosToolStripMenuItem, Me.Cada15MinutosToolStripMenuItem, Me.Cada30MinutosToolStripMenuItem, Me.Cada60MinutosToolStripMenuItem})
        Me.TiempoDeActualizaciónToolStripMenuItem.Name = "TiempoDeActualizaciónToolStripMenuItem"
        Me.TiempoDeActualizaciónToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.TiempoDeActualizaciónToolStripMenuItem.Text = "Actualización automática"
        '
        'DesactivadoToolStripMenuItem
        '
        Me.DesactivadoToolStripMenuItem.Name = "DesactivadoToolStripMenuItem"
        Me.DesactivadoToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DesactivadoToolStripMenuItem.Tag = "0"
        Me.DesactivadoToolStripMenuItem.Text = "Desactivado"
        '
        'Cada5MinutosToolStripMenuItem
        '
        Me.Cada5MinutosToolStripMenuItem.Name = "Cada5MinutosToolStripMenuItem"
        Me.Cada5MinutosToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.Cada5MinutosToolStripMenuItem.Tag = "5"
        Me.Cada5MinutosToolStripMenuItem.Text = "Cada 5 minutos"
        '
        'Cada15MinutosToolStripMenuItem
        '
        Me.Cada15MinutosToolStripMenuItem.Name = "Cada15MinutosToolStripMenuItem"
        Me.Cada15MinutosToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.Cada15MinutosToolStripMenuItem.Tag = "15"
        Me.Cada15MinutosToolStripMenuItem.Text = "Cada 15 minutos"
        '
        'Cada30MinutosToolStripMenuItem
        '
        Me.Cada30MinutosToolStripMenuItem.Name = "Cada30MinutosToolStripMenuItem"
        Me.Cada30MinutosToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.Cada30MinutosToolStripMenuItem.Tag = "30"
        Me.Cada30MinutosToolStripMenuItem.Text = "Cada 30 minutos"
        '
        'Cada60MinutosToolStripMenuItem
        '
        Me.Cada60MinutosToolStripMenuItem.Name = "Cada60MinutosToolStripMenuItem"
        Me.Cada60MinutosToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.Cada60MinutosToolStripMenuItem.Tag = "60"
        Me.Cada60MinutosToolStripMenuItem.Text = "Cada 60 minutos"
        '
        'AlInicioToolStripMenuItem
        '
        Me.AlInicioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MinimizarToolStripMenuItem, Me.ActualizarDominiosToolStripMenuItem, Me.IniciarConWindowsToolStripMenuItem})
        Me.AlInicioToolStripMenuItem.Name = "AlInicioToolStripMenuItem"
        Me.AlInicioToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.AlInicioToolStripMenuItem.Text = "Inicio"
        '
        'MinimizarToolStripMenuItem
        '
        Me.MinimizarToolStripMenuItem.Name = "MinimizarToolStripMenuItem"
        Me.MinimizarToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.MinimizarToolStripMenuItem.Tag = "min"
        Me.MinimizarToolStripMenuItem.Text = "Minimizar"
        '
        'ActualizarDominiosToolStripMenuItem
        '
        Me.ActualizarDominiosToolStripMenuItem.Name = "ActualizarDominiosToolStripMenuItem"
        Me.ActualizarDominiosToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ActualizarDominiosToolStripMenuItem.Tag = "act"
        Me.ActualizarDominiosToolStripMenuItem.Text = "Actualizar dominios"
        '
        'IniciarConWindowsToolStripMenuItem
        '
        Me.IniciarConWindowsToolStripMenuItem.Name = "IniciarConWindowsToolStripMenuItem"
        Me.IniciarConWindowsToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.IniciarConWindowsToolStripMenuItem.Tag = "win"
        Me.IniciarConWindowsToolStripMenuItem.Text = "Iniciar con Windows"
        '
        'IdiomaToolStripMenuItem
        '
        Me.IdiomaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CastellanoToolStripMenuItem, Me.InglésToolStripMenuItem, Me.AlemánToolStripMenuItem, Me.FrancésToolStripMenuItem, Me.GallegoToolStripMenuItem, Me.VascoToolStripMenuItem, Me.CatalánToolStripMenuItem})
        Me.IdiomaToolStripMenuItem.Name = "IdiomaToolStripMenuItem"
        Me.IdiomaToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.IdiomaToolStripMenuItem.Text = "Idioma"
        '
        'CastellanoToolStripMenuItem
        '
        Me.CastellanoToolStripMenuItem.Name = "CastellanoToolStripMenuItem"
        Me.CastellanoToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.CastellanoToolStripMenuItem.Tag = "es"
        Me.CastellanoToolStripMenuItem.Text = "Castellano"
        '
        'InglésToolStripMenuItem
        '
        Me.InglésToolStripMenuItem.Name = "InglésToolStripMenuItem"
        Me.InglésToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.InglésToolStripMenuItem.Tag = "en"
        Me.InglésToolStripMenuItem.Text = "Inglés"
        '
        'AlemánToolStripMenuItem
        '
        Me.AlemánToolStripMenuItem.Name = "AlemánToolStripMenuItem"
        Me.AlemánToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.AlemánToolStripMenuItem.Tag = "de"
        Me.AlemánToolStripMenuItem.Text = "Alemán"
        '
        'FrancésToolStripMenuItem
        '
        Me.FrancésToolStripMenuItem.Name = "FrancésToolStripMenuItem"
        Me.FrancésToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.FrancésToolStripMenuItem.Tag = "fr"
        Me.FrancésToolStripMenuItem.Text = "Francés"
        '
        'GallegoToolStripMenuItem
        '
        Me.GallegoToolStripMenuItem.Name = "GallegoToolStripMenuItem"
        Me.GallegoToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.GallegoToolStripMenuItem.Tag = "gl"
        Me.GallegoToolStripMenuItem.Text = "Gallego"
        '
        'VascoToolStripMenuItem
        '
        Me.VascoToolStripMenuItem.Name = "VascoToolStripMenuItem"
        Me.VascoToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.VascoToolStripMenuItem.Tag = "eu"
        Me.VascoToolStripMenuItem.Text = "Vasco"
        '
        'CatalánToolStripMenuItem
        '
        Me.CatalánToolStripMenuItem.Name = "CatalánToolStripMenuItem"
        Me.CatalánToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.CatalánToolStripMenuItem.Tag = "ca"
        Me.CatalánToolStripMenuItem.Text = "Catalán"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.DatosToolStripMenuItem.AutoSize = False
        Me.DatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClavesAPIToolStripMenuItem, Me.DominiosToolStripMenuItem})
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.DatosToolStripMenuItem.Text = "Datos"
        '
        'ClavesAPIToolStripMenuItem
        '
        Me.ClavesAPIToolStripMenuItem.Name = "ClavesAPIToolStripMenuItem"
        Me.ClavesAPIToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ClavesAPIToolStripMenuItem.Text = "Claves API"
        '
        'DominiosToolStripMenuItem
        '
        Me.DominiosToolStripMenuItem.Name = "DominiosToolStripMenuItem"
        Me.DominiosToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DominiosToolStripMenuItem.Text = "Dominios"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(359, 27)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Última actualización : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VersiónToolStripMenuItem
        '
        Me.VersiónToolStripMenuItem.Name = "VersiónToolStripMenuItem"
        Me.VersiónToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.VersiónToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.VersiónToolStripMenuItem.Text = "&Versión"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 297)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lb_miip)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(369, 329)
        Me.Name = "Form1"
        Me.Text = "NortaRa .NET"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
