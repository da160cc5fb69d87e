<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Equipos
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Des = New System.Windows.Forms.RadioButton()
        Me.habi = New System.Windows.Forms.RadioButton()
        Me.equipo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.guarda1 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.guarda1)
        Me.Panel1.Location = New System.Drawing.Point(534, 87)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 388)
        Me.Panel1.TabIndex = 17
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Des)
        Me.GroupBox1.Controls.Add(Me.habi)
        Me.GroupBox1.Controls.Add(Me.equipo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 236)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(323, 88)
        Me.GroupBox1.TabIndex = 337
        Me.GroupBox1.TabStop = False
        '
        'Des
        '
        Me.Des.AutoSize = True
        Me.Des.ForeColor = System.Drawing.Color.White
        Me.Des.Location = New System.Drawing.Point(7, 60)
        Me.Des.Name = "Des"
        Me.Des.Size = New System.Drawing.Size(97, 19)
        Me.Des.TabIndex = 338
        Me.Des.TabStop = True
        Me.Des.Text = "Deshabilitado"
        Me.Des.UseVisualStyleBackColor = True
        '
        'habi
        '
        Me.habi.AutoSize = True
        Me.habi.ForeColor = System.Drawing.Color.White
        Me.habi.Location = New System.Drawing.Point(236, 60)
        Me.habi.Name = "habi"
        Me.habi.Size = New System.Drawing.Size(80, 19)
        Me.habi.TabIndex = 337
        Me.habi.TabStop = True
        Me.habi.Text = "Habilitado"
        Me.habi.UseVisualStyleBackColor = True
        '
        'equipo
        '
        Me.equipo.Location = New System.Drawing.Point(7, 31)
        Me.equipo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.equipo.Name = "equipo"
        Me.equipo.ReadOnly = True
        Me.equipo.Size = New System.Drawing.Size(309, 23)
        Me.equipo.TabIndex = 336
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(7, 13)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 335
        Me.Label3.Text = "Equipo :"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(20, 19)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(323, 214)
        Me.DataGridView1.TabIndex = 334
        '
        'guarda1
        '
        Me.guarda1.BackColor = System.Drawing.Color.OliveDrab
        Me.guarda1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.guarda1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.guarda1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.guarda1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.guarda1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.guarda1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.guarda1.Location = New System.Drawing.Point(27, 330)
        Me.guarda1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.guarda1.Name = "guarda1"
        Me.guarda1.Size = New System.Drawing.Size(323, 32)
        Me.guarda1.TabIndex = 110
        Me.guarda1.Text = "Guardar"
        Me.guarda1.UseVisualStyleBackColor = False
        '
        'Equipos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 590)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Equipos"
        Me.Text = "Equipos"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents guarda1 As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Des As RadioButton
    Friend WithEvents habi As RadioButton
    Friend WithEvents equipo As TextBox
    Friend WithEvents Label3 As Label
End Class
