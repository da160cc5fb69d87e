<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Promos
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Promos))
        Me.Dgvpro = New System.Windows.Forms.DataGridView()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tpvp = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tps = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tmar = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tcos = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tdes = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tcod = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.guarda = New System.Windows.Forms.Button()
        Me.cancel = New System.Windows.Forms.Button()
        Me.editar = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DvArt = New System.Windows.Forms.DataGridView()
        Me.DgvVen = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Ldes = New System.Windows.Forms.Label()
        Me.Lcod = New System.Windows.Forms.Label()
        Me.buscar = New System.Windows.Forms.Button()
        Me.ingcod = New System.Windows.Forms.TextBox()
        Me.serchart = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.serch = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Dgvpro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DvArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvVen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dgvpro
        '
        Me.Dgvpro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgvpro.Location = New System.Drawing.Point(12, 98)
        Me.Dgvpro.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Dgvpro.Name = "Dgvpro"
        Me.Dgvpro.RowHeadersWidth = 51
        Me.Dgvpro.Size = New System.Drawing.Size(525, 435)
        Me.Dgvpro.TabIndex = 488
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.panel1.Controls.Add(Me.Button2)
        Me.panel1.Controls.Add(Me.tpvp)
        Me.panel1.Controls.Add(Me.Label9)
        Me.panel1.Controls.Add(Me.tps)
        Me.panel1.Controls.Add(Me.Label8)
        Me.panel1.Controls.Add(Me.tmar)
        Me.panel1.Controls.Add(Me.Label13)
        Me.panel1.Controls.Add(Me.tcos)
        Me.panel1.Controls.Add(Me.Label16)
        Me.panel1.Controls.Add(Me.tdes)
        Me.panel1.Controls.Add(Me.Label20)
        Me.panel1.Controls.Add(Me.tcod)
        Me.panel1.Controls.Add(Me.Label21)
        Me.panel1.Controls.Add(Me.guarda)
        Me.panel1.Controls.Add(Me.cancel)
        Me.panel1.Controls.Add(Me.editar)
        Me.panel1.Location = New System.Drawing.Point(824, 123)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(417, 455)
        Me.panel1.TabIndex = 487
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(189, 392)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 32)
        Me.Button2.TabIndex = 412
        Me.Button2.Text = "Eliminar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'tpvp
        '
        Me.tpvp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpvp.ForeColor = System.Drawing.Color.Red
        Me.tpvp.Location = New System.Drawing.Point(234, 202)
        Me.tpvp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpvp.Name = "tpvp"
        Me.tpvp.ReadOnly = True
        Me.tpvp.Size = New System.Drawing.Size(162, 22)
        Me.tpvp.TabIndex = 411
        Me.tpvp.Text = "0"
        Me.tpvp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(230, 184)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 15)
        Me.Label9.TabIndex = 410
        Me.Label9.Text = "Precio Venta :"
        '
        'tps
        '
        Me.tps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tps.ForeColor = System.Drawing.Color.Black
        Me.tps.Location = New System.Drawing.Point(234, 152)
        Me.tps.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tps.Name = "tps"
        Me.tps.ReadOnly = True
        Me.tps.Size = New System.Drawing.Size(161, 22)
        Me.tps.TabIndex = 409
        Me.tps.Text = "0"
        Me.tps.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(238, 134)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 15)
        Me.Label8.TabIndex = 408
        Me.Label8.Text = "Precio Sugerido :"
        '
        'tmar
        '
        Me.tmar.Location = New System.Drawing.Point(154, 150)
        Me.tmar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tmar.Name = "tmar"
        Me.tmar.ReadOnly = True
        Me.tmar.Size = New System.Drawing.Size(61, 23)
        Me.tmar.TabIndex = 407
        Me.tmar.Text = "50"
        Me.tmar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(151, 132)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 15)
        Me.Label13.TabIndex = 406
        Me.Label13.Text = "Margen :"
        '
        'tcos
        '
        Me.tcos.Location = New System.Drawing.Point(23, 150)
        Me.tcos.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tcos.Name = "tcos"
        Me.tcos.ReadOnly = True
        Me.tcos.Size = New System.Drawing.Size(109, 23)
        Me.tcos.TabIndex = 405
        Me.tcos.Text = "0"
        Me.tcos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(19, 133)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 15)
        Me.Label16.TabIndex = 404
        Me.Label16.Text = "Costo :"
        '
        'tdes
        '
        Me.tdes.Location = New System.Drawing.Point(26, 93)
        Me.tdes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tdes.Name = "tdes"
        Me.tdes.ReadOnly = True
        Me.tdes.Size = New System.Drawing.Size(370, 23)
        Me.tdes.TabIndex = 396
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(23, 76)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 15)
        Me.Label20.TabIndex = 395
        Me.Label20.Text = "Descripción :"
        '
        'tcod
        '
        Me.tcod.Location = New System.Drawing.Point(26, 42)
        Me.tcod.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tcod.Name = "tcod"
        Me.tcod.ReadOnly = True
        Me.tcod.Size = New System.Drawing.Size(130, 23)
        Me.tcod.TabIndex = 394
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(26, 24)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 15)
        Me.Label21.TabIndex = 393
        Me.Label21.Text = "Código :"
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
        Me.guarda.Location = New System.Drawing.Point(296, 392)
        Me.guarda.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.guarda.Name = "guarda"
        Me.guarda.Size = New System.Drawing.Size(99, 32)
        Me.guarda.TabIndex = 391
        Me.guarda.Text = "Guardar"
        Me.guarda.UseVisualStyleBackColor = False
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
        Me.cancel.Location = New System.Drawing.Point(189, 392)
        Me.cancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cancel.Name = "cancel"
        Me.cancel.Size = New System.Drawing.Size(99, 32)
        Me.cancel.TabIndex = 392
        Me.cancel.Text = "Cancelar"
        Me.cancel.UseVisualStyleBackColor = False
        '
        'editar
        '
        Me.editar.BackColor = System.Drawing.Color.Teal
        Me.editar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.editar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.editar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.editar.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.editar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.editar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.editar.Location = New System.Drawing.Point(296, 392)
        Me.editar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.editar.Name = "editar"
        Me.editar.Size = New System.Drawing.Size(99, 32)
        Me.editar.TabIndex = 375
        Me.editar.Text = "Editar"
        Me.editar.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Black
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Lime
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(524, 413)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(193, 32)
        Me.Label11.TabIndex = 413
        Me.Label11.Text = "0"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel3.Controls.Add(Me.DvArt)
        Me.Panel3.Controls.Add(Me.DgvVen)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Ldes)
        Me.Panel3.Controls.Add(Me.Lcod)
        Me.Panel3.Controls.Add(Me.buscar)
        Me.Panel3.Controls.Add(Me.ingcod)
        Me.Panel3.Controls.Add(Me.serchart)
        Me.Panel3.Location = New System.Drawing.Point(3, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(729, 406)
        Me.Panel3.TabIndex = 486
        '
        'DvArt
        '
        Me.DvArt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DvArt.Location = New System.Drawing.Point(15, 60)
        Me.DvArt.Name = "DvArt"
        Me.DvArt.Size = New System.Drawing.Size(645, 139)
        Me.DvArt.TabIndex = 22
        '
        'DgvVen
        '
        Me.DgvVen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvVen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column5, Me.Column3, Me.Column4, Me.Column2})
        Me.DgvVen.Location = New System.Drawing.Point(15, 110)
        Me.DgvVen.Name = "DgvVen"
        Me.DgvVen.Size = New System.Drawing.Size(699, 291)
        Me.DgvVen.TabIndex = 474
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(14, 13)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 15)
        Me.Label6.TabIndex = 473
        Me.Label6.Text = "Buscar Artículo :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Yellow
        Me.Label14.Location = New System.Drawing.Point(119, 540)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 21)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "0"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(10, 543)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 15)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Cantidad Artículos :"
        '
        'Ldes
        '
        Me.Ldes.AutoSize = True
        Me.Ldes.ForeColor = System.Drawing.Color.White
        Me.Ldes.Location = New System.Drawing.Point(15, 64)
        Me.Ldes.Name = "Ldes"
        Me.Ldes.Size = New System.Drawing.Size(46, 15)
        Me.Ldes.TabIndex = 11
        Me.Ldes.Text = "Codigo"
        '
        'Lcod
        '
        Me.Lcod.AutoSize = True
        Me.Lcod.ForeColor = System.Drawing.Color.White
        Me.Lcod.Location = New System.Drawing.Point(14, 63)
        Me.Lcod.Name = "Lcod"
        Me.Lcod.Size = New System.Drawing.Size(46, 15)
        Me.Lcod.TabIndex = 10
        Me.Lcod.Text = "Código"
        '
        'buscar
        '
        Me.buscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buscar.Image = CType(resources.GetObject("buscar.Image"), System.Drawing.Image)
        Me.buscar.Location = New System.Drawing.Point(361, 26)
        Me.buscar.Name = "buscar"
        Me.buscar.Size = New System.Drawing.Size(40, 33)
        Me.buscar.TabIndex = 13
        Me.buscar.UseVisualStyleBackColor = False
        '
        'ingcod
        '
        Me.ingcod.Location = New System.Drawing.Point(15, 81)
        Me.ingcod.Name = "ingcod"
        Me.ingcod.Size = New System.Drawing.Size(129, 23)
        Me.ingcod.TabIndex = 4
        '
        'serchart
        '
        Me.serchart.Location = New System.Drawing.Point(14, 31)
        Me.serchart.Name = "serchart"
        Me.serchart.Size = New System.Drawing.Size(341, 23)
        Me.serchart.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(443, 417)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 25)
        Me.Label7.TabIndex = 413
        Me.Label7.Text = "TOTAL :"
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.serch)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1366, 110)
        Me.Panel2.TabIndex = 485
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(283, 70)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 149
        Me.Button1.Text = "Nuevo"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'serch
        '
        Me.serch.Location = New System.Drawing.Point(13, 70)
        Me.serch.Name = "serch"
        Me.serch.Size = New System.Drawing.Size(264, 23)
        Me.serch.TabIndex = 148
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(13, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 15)
        Me.Label5.TabIndex = 147
        Me.Label5.Text = "Promo"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(12, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(81, 24)
        Me.Label26.TabIndex = 146
        Me.Label26.Text = "Promos"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LightGray
        Me.Label2.Location = New System.Drawing.Point(8088, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(230, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Nivel"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.LightGray
        Me.Label3.Location = New System.Drawing.Point(8088, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(230, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.LightGray
        Me.Label4.Location = New System.Drawing.Point(9084, -3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(230, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Nivel"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGray
        Me.Label1.Location = New System.Drawing.Point(9084, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Location = New System.Drawing.Point(78, 123)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(740, 455)
        Me.Panel4.TabIndex = 489
        '
        'Column1
        '
        Me.Column1.HeaderText = "Código"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Cant"
        Me.Column5.Name = "Column5"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Descripción"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "costo"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "pvp"
        Me.Column2.Name = "Column2"
        '
        'Promos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 590)
        Me.Controls.Add(Me.Dgvpro)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Promos"
        Me.Text = "Promos"
        CType(Me.Dgvpro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DvArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvVen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Dgvpro As DataGridView
    Private WithEvents panel1 As Panel
    Friend WithEvents guarda As Button
    Friend WithEvents cancel As Button
    Friend WithEvents editar As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents DvArt As DataGridView
    Friend WithEvents DgvVen As DataGridView
    Friend WithEvents Label6 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Ldes As Label
    Friend WithEvents Lcod As Label
    Friend WithEvents buscar As Button
    Friend WithEvents ingcod As TextBox
    Friend WithEvents serchart As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents serch As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents tcod As TextBox
    Friend WithEvents tdes As TextBox
    Friend WithEvents tpvp As TextBox
    Friend WithEvents tmar As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tps As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents tcos As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
End Class
