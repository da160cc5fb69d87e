<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ingstock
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
        Me.agregar = New System.Windows.Forms.Button()
        Me.precio = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.psug = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cantidad = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cosuni = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cantp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cosp = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.descri = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.codigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ingreso = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.art = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.can = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.costop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpack = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cuni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PVP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel1.Controls.Add(Me.agregar)
        Me.Panel1.Controls.Add(Me.precio)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.psug)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.cantidad)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.cosuni)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cantp)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cosp)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.descri)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.codigo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ingreso)
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Location = New System.Drawing.Point(274, 27)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(847, 521)
        Me.Panel1.TabIndex = 340
        '
        'agregar
        '
        Me.agregar.BackColor = System.Drawing.Color.SteelBlue
        Me.agregar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.agregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.agregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.agregar.ForeColor = System.Drawing.Color.White
        Me.agregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.agregar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.agregar.Location = New System.Drawing.Point(726, 79)
        Me.agregar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.agregar.Name = "agregar"
        Me.agregar.Size = New System.Drawing.Size(100, 32)
        Me.agregar.TabIndex = 384
        Me.agregar.Text = "Agregar"
        Me.agregar.UseVisualStyleBackColor = False
        '
        'precio
        '
        Me.precio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.precio.Location = New System.Drawing.Point(571, 85)
        Me.precio.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.precio.Name = "precio"
        Me.precio.Size = New System.Drawing.Size(136, 22)
        Me.precio.TabIndex = 383
        Me.precio.Text = "0"
        Me.precio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(568, 68)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 15)
        Me.Label8.TabIndex = 382
        Me.Label8.Text = "Precio Venta"
        '
        'psug
        '
        Me.psug.Location = New System.Drawing.Point(427, 86)
        Me.psug.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.psug.Name = "psug"
        Me.psug.ReadOnly = True
        Me.psug.Size = New System.Drawing.Size(136, 23)
        Me.psug.TabIndex = 381
        Me.psug.Text = "0"
        Me.psug.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(423, 69)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 15)
        Me.Label7.TabIndex = 380
        Me.Label7.Text = "Precio Sugerido"
        '
        'cantidad
        '
        Me.cantidad.Location = New System.Drawing.Point(648, 36)
        Me.cantidad.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Size = New System.Drawing.Size(79, 23)
        Me.cantidad.TabIndex = 371
        Me.cantidad.Text = "1"
        Me.cantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(645, 19)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 378
        Me.Label6.Text = "Cantidad"
        '
        'cosuni
        '
        Me.cosuni.Location = New System.Drawing.Point(283, 86)
        Me.cosuni.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cosuni.Name = "cosuni"
        Me.cosuni.ReadOnly = True
        Me.cosuni.Size = New System.Drawing.Size(136, 23)
        Me.cosuni.TabIndex = 377
        Me.cosuni.Text = "0"
        Me.cosuni.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(280, 69)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 15)
        Me.Label5.TabIndex = 376
        Me.Label5.Text = "Costo x Unidad"
        '
        'cantp
        '
        Me.cantp.Location = New System.Drawing.Point(164, 86)
        Me.cantp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cantp.Name = "cantp"
        Me.cantp.Size = New System.Drawing.Size(111, 23)
        Me.cantp.TabIndex = 375
        Me.cantp.Text = "1"
        Me.cantp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(161, 69)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 15)
        Me.Label4.TabIndex = 374
        Me.Label4.Text = "Unidades x Pack"
        '
        'cosp
        '
        Me.cosp.Location = New System.Drawing.Point(21, 86)
        Me.cosp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cosp.Name = "cosp"
        Me.cosp.Size = New System.Drawing.Size(136, 23)
        Me.cosp.TabIndex = 373
        Me.cosp.Text = "0"
        Me.cosp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(17, 69)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 15)
        Me.Label3.TabIndex = 372
        Me.Label3.Text = "Costo x Pack"
        '
        'descri
        '
        Me.descri.Location = New System.Drawing.Point(164, 36)
        Me.descri.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.descri.Name = "descri"
        Me.descri.ReadOnly = True
        Me.descri.Size = New System.Drawing.Size(476, 23)
        Me.descri.TabIndex = 369
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(161, 18)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 370
        Me.Label1.Text = "Descripción :"
        '
        'codigo
        '
        Me.codigo.Location = New System.Drawing.Point(21, 36)
        Me.codigo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.codigo.Name = "codigo"
        Me.codigo.Size = New System.Drawing.Size(136, 23)
        Me.codigo.TabIndex = 367
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(17, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 15)
        Me.Label2.TabIndex = 368
        Me.Label2.Text = "Código :"
        '
        'ingreso
        '
        Me.ingreso.BackColor = System.Drawing.Color.Orange
        Me.ingreso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ingreso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ingreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ingreso.ForeColor = System.Drawing.Color.White
        Me.ingreso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ingreso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ingreso.Location = New System.Drawing.Point(643, 474)
        Me.ingreso.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ingreso.Name = "ingreso"
        Me.ingreso.Size = New System.Drawing.Size(183, 32)
        Me.ingreso.TabIndex = 390
        Me.ingreso.Text = "Ingresar Stock"
        Me.ingreso.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.art, Me.can, Me.desc, Me.costop, Me.cpack, Me.cuni, Me.PVP, Me.sto})
        Me.DataGridView1.Location = New System.Drawing.Point(19, 121)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(807, 347)
        Me.DataGridView1.TabIndex = 0
        '
        'art
        '
        Me.art.HeaderText = "Código"
        Me.art.Name = "art"
        '
        'can
        '
        Me.can.HeaderText = "Cant."
        Me.can.Name = "can"
        '
        'desc
        '
        Me.desc.HeaderText = "Descripción"
        Me.desc.Name = "desc"
        '
        'costop
        '
        Me.costop.HeaderText = "Costo Pack"
        Me.costop.Name = "costop"
        Me.costop.Visible = False
        '
        'cpack
        '
        Me.cpack.HeaderText = "Cant. Pack"
        Me.cpack.Name = "cpack"
        Me.cpack.Visible = False
        '
        'cuni
        '
        Me.cuni.HeaderText = "Costo unidad"
        Me.cuni.Name = "cuni"
        Me.cuni.Visible = False
        '
        'PVP
        '
        Me.PVP.HeaderText = "Precio Venta"
        Me.PVP.Name = "PVP"
        '
        'sto
        '
        Me.sto.HeaderText = "st"
        Me.sto.Name = "sto"
        Me.sto.Visible = False
        '
        'Ingstock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 560)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "Ingstock"
        Me.Text = "Ingstock"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents agregar As Button
    Friend WithEvents precio As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents psug As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cantidad As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cosuni As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cantp As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cosp As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents descri As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents codigo As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ingreso As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents art As DataGridViewTextBoxColumn
    Friend WithEvents can As DataGridViewTextBoxColumn
    Friend WithEvents desc As DataGridViewTextBoxColumn
    Friend WithEvents costop As DataGridViewTextBoxColumn
    Friend WithEvents cpack As DataGridViewTextBoxColumn
    Friend WithEvents cuni As DataGridViewTextBoxColumn
    Friend WithEvents PVP As DataGridViewTextBoxColumn
    Friend WithEvents sto As DataGridViewTextBoxColumn
End Class
