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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DonD1 = New GarsaNor.DonD
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DonD2 = New GarsaNor.DonD
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DonD1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(271, 159)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mostrar controles"
        '
        'DonD1
        '
        Me.DonD1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DonD1.ClaveApi = ""
        Me.DonD1.Host = ""
        Me.DonD1.Location = New System.Drawing.Point(6, 18)
        Me.DonD1.MinimumSize = New System.Drawing.Size(253, 141)
        Me.DonD1.MostrarControles = True
        Me.DonD1.MostrarErrores = False
        Me.DonD1.Name = "DonD1"
        Me.DonD1.Size = New System.Drawing.Size(280, 141)
        Me.DonD1.TabIndex = 0
        Me.DonD1.Usuario = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DonD2)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 177)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(271, 68)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sin mostrar controles"
        '
        'DonD2
        '
        Me.DonD2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DonD2.ClaveApi = ""
        Me.DonD2.Host = ""
        Me.DonD2.Location = New System.Drawing.Point(6, 18)
        Me.DonD2.MinimumSize = New System.Drawing.Size(102, 42)
        Me.DonD2.MostrarControles = False
        Me.DonD2.MostrarErrores = False
        Me.DonD2.Name = "DonD2"
        Me.DonD2.Size = New System.Drawing.Size(260, 42)
        Me.DonD2.TabIndex = 0
        Me.DonD2.Usuario = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Location = New System.Drawing.Point(284, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(271, 233)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Añadido por código"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 190)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 35)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Añadir"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(563, 252)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DonD1 As GarsaNor.DonD
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DonD2 As GarsaNor.DonD
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
