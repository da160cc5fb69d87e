<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Articulo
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
        Me.ps = New System.Windows.Forms.Label()
        Me.cosu = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CBfam = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.buscar = New System.Windows.Forms.Button()
        Me.serch = New System.Windows.Forms.TextBox()
        Me.Nuevo = New System.Windows.Forms.Button()
        Me.editar = New System.Windows.Forms.Button()
        Me.cancel = New System.Windows.Forms.Button()
        Me.guarda = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.sa = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.sm = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.sin = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pv = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.mar = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cp = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cosp = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cbprov = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.avi = New System.Windows.Forms.CheckBox()
        Me.des = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel4.Controls.Add(Me.ps)
        Me.Panel4.Controls.Add(Me.cosu)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.CBfam)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.buscar)
        Me.Panel4.Controls.Add(Me.serch)
        Me.Panel4.Controls.Add(Me.Nuevo)
        Me.Panel4.Controls.Add(Me.editar)
        Me.Panel4.Controls.Add(Me.cancel)
        Me.Panel4.Controls.Add(Me.guarda)
        Me.Panel4.Controls.Add(Me.DataGridView1)
        Me.Panel4.Controls.Add(Me.sa)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.sm)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.sin)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.pv)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.mar)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.cp)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.cosp)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Cbprov)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.avi)
        Me.Panel4.Controls.Add(Me.des)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.cod)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(144, 45)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1089, 488)
        Me.Panel4.TabIndex = 359
        '
        'ps
        '
        Me.ps.BackColor = System.Drawing.Color.White
        Me.ps.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ps.ForeColor = System.Drawing.Color.Black
        Me.ps.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ps.Location = New System.Drawing.Point(770, 294)
        Me.ps.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ps.Name = "ps"
        Me.ps.Size = New System.Drawing.Size(132, 23)
        Me.ps.TabIndex = 372
        Me.ps.Text = "Costo x Unid :"
        Me.ps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cosu
        '
        Me.cosu.BackColor = System.Drawing.Color.White
        Me.cosu.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cosu.ForeColor = System.Drawing.Color.Black
        Me.cosu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cosu.Location = New System.Drawing.Point(959, 247)
        Me.cosu.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.cosu.Name = "cosu"
        Me.cosu.Size = New System.Drawing.Size(113, 23)
        Me.cosu.TabIndex = 371
        Me.cosu.Text = "Costo x Unid :"
        Me.cosu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(1221, 31)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 15)
        Me.Label13.TabIndex = 370
        Me.Label13.Text = "Label13"
        '
        'CBfam
        '
        Me.CBfam.Enabled = False
        Me.CBfam.FormattingEnabled = True
        Me.CBfam.Location = New System.Drawing.Point(698, 199)
        Me.CBfam.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.CBfam.Name = "CBfam"
        Me.CBfam.Size = New System.Drawing.Size(370, 23)
        Me.CBfam.TabIndex = 369
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(697, 182)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 15)
        Me.Label14.TabIndex = 368
        Me.Label14.Text = "Familia  :"
        '
        'buscar
        '
        Me.buscar.BackColor = System.Drawing.Color.DarkGray
        Me.buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.buscar.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.buscar.Image = My.Resources.Resources.search
        Me.buscar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.buscar.Location = New System.Drawing.Point(621, 15)
        Me.buscar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.buscar.Name = "buscar"
        Me.buscar.Size = New System.Drawing.Size(42, 33)
        Me.buscar.TabIndex = 366
        Me.buscar.UseVisualStyleBackColor = False
        '
        'serch
        '
        Me.serch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.serch.Location = New System.Drawing.Point(18, 20)
        Me.serch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.serch.Name = "serch"
        Me.serch.Size = New System.Drawing.Size(594, 21)
        Me.serch.TabIndex = 365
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
        Me.Nuevo.Location = New System.Drawing.Point(836, 432)
        Me.Nuevo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Nuevo.Name = "Nuevo"
        Me.Nuevo.Size = New System.Drawing.Size(99, 32)
        Me.Nuevo.TabIndex = 364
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
        Me.editar.Location = New System.Drawing.Point(962, 432)
        Me.editar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.editar.Name = "editar"
        Me.editar.Size = New System.Drawing.Size(99, 32)
        Me.editar.TabIndex = 363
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
        Me.cancel.Location = New System.Drawing.Point(836, 432)
        Me.cancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cancel.Name = "cancel"
        Me.cancel.Size = New System.Drawing.Size(99, 32)
        Me.cancel.TabIndex = 362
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
        Me.guarda.Location = New System.Drawing.Point(962, 432)
        Me.guarda.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.guarda.Name = "guarda"
        Me.guarda.Size = New System.Drawing.Size(99, 32)
        Me.guarda.TabIndex = 361
        Me.guarda.Text = "Guardar"
        Me.guarda.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(18, 54)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(645, 415)
        Me.DataGridView1.TabIndex = 360
        '
        'sa
        '
        Me.sa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sa.Location = New System.Drawing.Point(981, 348)
        Me.sa.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.sa.Name = "sa"
        Me.sa.ReadOnly = True
        Me.sa.Size = New System.Drawing.Size(90, 22)
        Me.sa.TabIndex = 359
        Me.sa.Text = "0"
        Me.sa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(978, 330)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 15)
        Me.Label12.TabIndex = 358
        Me.Label12.Text = "Stock Actual :"
        '
        'sm
        '
        Me.sm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sm.Location = New System.Drawing.Point(831, 348)
        Me.sm.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.sm.Name = "sm"
        Me.sm.ReadOnly = True
        Me.sm.Size = New System.Drawing.Size(98, 22)
        Me.sm.TabIndex = 357
        Me.sm.Text = "0"
        Me.sm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(827, 330)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 15)
        Me.Label11.TabIndex = 356
        Me.Label11.Text = "Stock Mínimo :"
        '
        'sin
        '
        Me.sin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sin.Location = New System.Drawing.Point(701, 348)
        Me.sin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.sin.Name = "sin"
        Me.sin.ReadOnly = True
        Me.sin.Size = New System.Drawing.Size(75, 22)
        Me.sin.TabIndex = 355
        Me.sin.Text = "0"
        Me.sin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(698, 330)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 15)
        Me.Label10.TabIndex = 354
        Me.Label10.Text = "Stock Ideal :"
        '
        'pv
        '
        Me.pv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pv.ForeColor = System.Drawing.Color.Red
        Me.pv.Location = New System.Drawing.Point(910, 295)
        Me.pv.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pv.Name = "pv"
        Me.pv.ReadOnly = True
        Me.pv.Size = New System.Drawing.Size(162, 22)
        Me.pv.TabIndex = 353
        Me.pv.Text = "0"
        Me.pv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(906, 277)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 15)
        Me.Label9.TabIndex = 352
        Me.Label9.Text = "Precio Venta :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(768, 278)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 15)
        Me.Label8.TabIndex = 350
        Me.Label8.Text = "Precio Sugerido :"
        '
        'mar
        '
        Me.mar.Location = New System.Drawing.Point(701, 294)
        Me.mar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.mar.Name = "mar"
        Me.mar.ReadOnly = True
        Me.mar.Size = New System.Drawing.Size(61, 23)
        Me.mar.TabIndex = 349
        Me.mar.Text = "0"
        Me.mar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(698, 276)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 15)
        Me.Label7.TabIndex = 348
        Me.Label7.Text = "Margen :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(959, 230)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 346
        Me.Label6.Text = "Costo x Unid :"
        '
        'cp
        '
        Me.cp.Location = New System.Drawing.Point(875, 247)
        Me.cp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cp.Name = "cp"
        Me.cp.ReadOnly = True
        Me.cp.Size = New System.Drawing.Size(75, 23)
        Me.cp.TabIndex = 345
        Me.cp.Text = "1"
        Me.cp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(871, 229)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 15)
        Me.Label5.TabIndex = 344
        Me.Label5.Text = "Cant Pack :"
        '
        'cosp
        '
        Me.cosp.Location = New System.Drawing.Point(701, 247)
        Me.cosp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cosp.Name = "cosp"
        Me.cosp.ReadOnly = True
        Me.cosp.Size = New System.Drawing.Size(162, 23)
        Me.cosp.TabIndex = 343
        Me.cosp.Text = "0"
        Me.cosp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(698, 230)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 15)
        Me.Label3.TabIndex = 342
        Me.Label3.Text = "Costo del Pack :"
        '
        'Cbprov
        '
        Me.Cbprov.Enabled = False
        Me.Cbprov.FormattingEnabled = True
        Me.Cbprov.Location = New System.Drawing.Point(698, 146)
        Me.Cbprov.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Cbprov.Name = "Cbprov"
        Me.Cbprov.Size = New System.Drawing.Size(370, 23)
        Me.Cbprov.TabIndex = 341
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(695, 129)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.TabIndex = 340
        Me.Label4.Text = "Proveedor  :"
        '
        'avi
        '
        Me.avi.AutoSize = True
        Me.avi.Enabled = False
        Me.avi.ForeColor = System.Drawing.Color.White
        Me.avi.Location = New System.Drawing.Point(701, 389)
        Me.avi.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.avi.Name = "avi"
        Me.avi.Size = New System.Drawing.Size(132, 19)
        Me.avi.TabIndex = 114
        Me.avi.Text = "Aviso Stock mínimo"
        Me.avi.UseVisualStyleBackColor = True
        '
        'des
        '
        Me.des.Location = New System.Drawing.Point(698, 99)
        Me.des.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.des.Name = "des"
        Me.des.ReadOnly = True
        Me.des.Size = New System.Drawing.Size(370, 23)
        Me.des.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(695, 82)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Descripción :"
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(698, 48)
        Me.cod.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cod.Name = "cod"
        Me.cod.ReadOnly = True
        Me.cod.Size = New System.Drawing.Size(130, 23)
        Me.cod.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(698, 30)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Código :"
        '
        'Articulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 594)
        Me.Controls.Add(Me.Panel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Articulo"
        Me.Text = "Articulo"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As Panel
    Friend WithEvents CBfam As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents buscar As Button
    Friend WithEvents serch As TextBox
    Friend WithEvents Nuevo As Button
    Friend WithEvents editar As Button
    Friend WithEvents cancel As Button
    Friend WithEvents guarda As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents sa As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents sm As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents sin As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents pv As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents mar As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cp As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cosp As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Cbprov As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents avi As CheckBox
    Friend WithEvents des As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cod As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents ps As Label
    Friend WithEvents cosu As Label
End Class
