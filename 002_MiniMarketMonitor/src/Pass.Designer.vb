<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pass))
        Panel1 = New Panel()
        CheckBox1 = New CheckBox()
        guarda2 = New Button()
        tpas2 = New TextBox()
        Label1 = New Label()
        tpas1 = New TextBox()
        Label3 = New Label()
        Label8 = New Label()
        Panel1.SuspendLayout()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel1.Controls.Add(CheckBox1)
        Panel1.Controls.Add(guarda2)
        Panel1.Controls.Add(tpas2)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(tpas1)
        Panel1.Controls.Add(Label3)
        Panel1.Controls.Add(Label8)
        Panel1.Location = New Point(26, 22)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(269, 256)
        Panel1.TabIndex = 0
        ' 
        ' CheckBox1
        ' 
        CheckBox1.AutoSize = True
        CheckBox1.ForeColor = Color.Transparent
        CheckBox1.Location = New Point(68, 169)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(135, 19)
        CheckBox1.TabIndex = 362
        CheckBox1.Text = "Mostrar Contraseñas"
        CheckBox1.UseVisualStyleBackColor = True
        ' 
        ' guarda2
        ' 
        guarda2.BackColor = Color.OliveDrab
        guarda2.BackgroundImageLayout = ImageLayout.None
        guarda2.FlatStyle = FlatStyle.Flat
        guarda2.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        guarda2.ForeColor = SystemColors.ButtonFace
        guarda2.ImageAlign = ContentAlignment.MiddleLeft
        guarda2.ImeMode = ImeMode.NoControl
        guarda2.Location = New Point(56, 204)
        guarda2.Margin = New Padding(4, 3, 4, 3)
        guarda2.Name = "guarda2"
        guarda2.Size = New Size(154, 32)
        guarda2.TabIndex = 361
        guarda2.Text = "Guardar"
        guarda2.UseVisualStyleBackColor = False
        ' 
        ' tpas2
        ' 
        tpas2.Location = New Point(59, 137)
        tpas2.Margin = New Padding(4, 3, 4, 3)
        tpas2.Name = "tpas2"
        tpas2.Size = New Size(154, 23)
        tpas2.TabIndex = 360
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9F)
        Label1.ForeColor = Color.White
        Label1.ImeMode = ImeMode.NoControl
        Label1.Location = New Point(56, 115)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(157, 15)
        Label1.TabIndex = 359
        Label1.Text = "Repetir Nueva Contraseña :"
        ' 
        ' tpas1
        ' 
        tpas1.Location = New Point(59, 85)
        tpas1.Margin = New Padding(4, 3, 4, 3)
        tpas1.Name = "tpas1"
        tpas1.Size = New Size(154, 23)
        tpas1.TabIndex = 358
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(56, 63)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(114, 15)
        Label3.TabIndex = 357
        Label3.Text = "Nueva Contraseña :"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label8.ForeColor = Color.White
        Label8.ImeMode = ImeMode.NoControl
        Label8.Location = New Point(16, 11)
        Label8.Margin = New Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New Size(223, 24)
        Label8.TabIndex = 356
        Label8.Text = "Cambio de Contraseña"
        ' 
        ' pass
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(316, 296)
        Controls.Add(Panel1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "pass"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Cambio de Contraseña"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents tpas2 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tpas1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents guarda2 As Button
    Friend WithEvents CheckBox1 As CheckBox
End Class
