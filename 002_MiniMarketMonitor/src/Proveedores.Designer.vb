<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Proveedores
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
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.comentario = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.celular = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.contacto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Nuevo = New System.Windows.Forms.Button()
        Me.editar = New System.Windows.Forms.Button()
        Me.cancel = New System.Windows.Forms.Button()
        Me.guarda = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.telfono = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Nombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.comentario)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.celular)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.contacto)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Nuevo)
        Me.Panel4.Controls.Add(Me.editar)
        Me.Panel4.Controls.Add(Me.cancel)
        Me.Panel4.Controls.Add(Me.guarda)
        Me.Panel4.Controls.Add(Me.DataGridView1)
        Me.Panel4.Controls.Add(Me.telfono)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Nombre)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(265, 62)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(864, 453)
        Me.Panel4.TabIndex = 362
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(22, 17)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 20)
        Me.Label10.TabIndex = 392
        Me.Label10.Text = "Proveedores"
        '
        'comentario
        '
        Me.comentario.Location = New System.Drawing.Point(428, 276)
        Me.comentario.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.comentario.Multiline = True
        Me.comentario.Name = "comentario"
        Me.comentario.ReadOnly = True
        Me.comentario.Size = New System.Drawing.Size(415, 118)
        Me.comentario.TabIndex = 64
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(424, 254)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 15)
        Me.Label5.TabIndex = 372
        Me.Label5.Text = "Comentario :"
        '
        'celular
        '
        Me.celular.Location = New System.Drawing.Point(428, 228)
        Me.celular.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.celular.Name = "celular"
        Me.celular.ReadOnly = True
        Me.celular.Size = New System.Drawing.Size(199, 23)
        Me.celular.TabIndex = 62
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(424, 206)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 370
        Me.Label3.Text = "Celular :"
        '
        'contacto
        '
        Me.contacto.Location = New System.Drawing.Point(428, 177)
        Me.contacto.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.contacto.Name = "contacto"
        Me.contacto.ReadOnly = True
        Me.contacto.Size = New System.Drawing.Size(415, 23)
        Me.contacto.TabIndex = 60
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(424, 155)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 15)
        Me.Label4.TabIndex = 368
        Me.Label4.Text = "Contacto :"
        '
        'Nuevo
        '
        Me.Nuevo.BackColor = System.Drawing.Color.Orange
        Me.Nuevo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Nuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Nuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Nuevo.ForeColor = System.Drawing.Color.White
        Me.Nuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Nuevo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Nuevo.Location = New System.Drawing.Point(631, 402)
        Me.Nuevo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Nuevo.Name = "Nuevo"
        Me.Nuevo.Size = New System.Drawing.Size(99, 32)
        Me.Nuevo.TabIndex = 70
        Me.Nuevo.Text = "Nuevo"
        Me.Nuevo.UseVisualStyleBackColor = False
        '
        'editar
        '
        Me.editar.BackColor = System.Drawing.Color.SteelBlue
        Me.editar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.editar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.editar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.editar.ForeColor = System.Drawing.Color.White
        Me.editar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.editar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.editar.Location = New System.Drawing.Point(744, 402)
        Me.editar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.editar.Name = "editar"
        Me.editar.Size = New System.Drawing.Size(99, 32)
        Me.editar.TabIndex = 68
        Me.editar.Text = "Editar"
        Me.editar.UseVisualStyleBackColor = False
        '
        'cancel
        '
        Me.cancel.BackColor = System.Drawing.Color.Red
        Me.cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cancel.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cancel.Location = New System.Drawing.Point(631, 402)
        Me.cancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cancel.Name = "cancel"
        Me.cancel.Size = New System.Drawing.Size(99, 32)
        Me.cancel.TabIndex = 70
        Me.cancel.Text = "Cancelar"
        Me.cancel.UseVisualStyleBackColor = False
        '
        'guarda
        '
        Me.guarda.BackColor = System.Drawing.Color.OliveDrab
        Me.guarda.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.guarda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.guarda.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.guarda.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.guarda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.guarda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.guarda.Location = New System.Drawing.Point(744, 402)
        Me.guarda.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.guarda.Name = "guarda"
        Me.guarda.Size = New System.Drawing.Size(99, 32)
        Me.guarda.TabIndex = 66
        Me.guarda.Text = "Guardar"
        Me.guarda.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(22, 44)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(385, 390)
        Me.DataGridView1.TabIndex = 360
        '
        'telfono
        '
        Me.telfono.Location = New System.Drawing.Point(428, 127)
        Me.telfono.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.telfono.Name = "telfono"
        Me.telfono.ReadOnly = True
        Me.telfono.Size = New System.Drawing.Size(199, 23)
        Me.telfono.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(424, 105)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Teléfono :"
        '
        'Nombre
        '
        Me.Nombre.Location = New System.Drawing.Point(428, 76)
        Me.Nombre.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Size = New System.Drawing.Size(415, 23)
        Me.Nombre.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(424, 55)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 15)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Nombre :"
        '
        'Proveedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 590)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "Proveedores"
        Me.Text = " "
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents comentario As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents celular As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents contacto As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Nuevo As Button
    Friend WithEvents editar As Button
    Friend WithEvents cancel As Button
    Friend WithEvents guarda As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents telfono As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Nombre As TextBox
    Friend WithEvents Label1 As Label
End Class
