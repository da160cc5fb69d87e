<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ventas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ventas))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DvArt = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rec = New System.Windows.Forms.Button()
        Me.varios = New System.Windows.Forms.Button()
        Me.cancelv = New System.Windows.Forms.Button()
        Me.agrega = New System.Windows.Forms.Button()
        Me.Lpre = New System.Windows.Forms.Label()
        Me.Ldes = New System.Windows.Forms.Label()
        Me.Lcod = New System.Windows.Forms.Label()
        Me.buscar = New System.Windows.Forms.Button()
        Me.ingdes = New System.Windows.Forms.TextBox()
        Me.ingpre = New System.Windows.Forms.TextBox()
        Me.ingcod = New System.Windows.Forms.TextBox()
        Me.serch = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DgvVen = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panelmixto = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.totcob = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.fpvm = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pcvm = New System.Windows.Forms.TextBox()
        Me.svm = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Ltvm = New System.Windows.Forms.Label()
        Me.Panelcontado = New System.Windows.Forms.Panel()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.vuelto = New System.Windows.Forms.Label()
        Me.entr = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Ltv = New System.Windows.Forms.Label()
        Me.DgvFp = New System.Windows.Forms.DataGridView()
        Me.tot = New System.Windows.Forms.TextBox()
        Me.nuevo = New System.Windows.Forms.Button()
        Me.buscarfp = New System.Windows.Forms.Button()
        Me.txtfp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcli = New System.Windows.Forms.TextBox()
        Me.Panelcli = New System.Windows.Forms.Panel()
        Me.cliente = New System.Windows.Forms.TextBox()
        Me.fpago = New System.Windows.Forms.TextBox()
        Me.Dgvcli = New System.Windows.Forms.DataGridView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PanelImp = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Bcimp = New System.Windows.Forms.Button()
        Me.Bimp = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.pnlDetalle = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.dgvSubDetalle = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout()
        CType(Me.DvArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvVen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelmixto.SuspendLayout()
        Me.Panelcontado.SuspendLayout()
        CType(Me.DgvFp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelcli.SuspendLayout()
        CType(Me.Dgvcli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelImp.SuspendLayout()
        Me.pnlDetalle.SuspendLayout()
        CType(Me.dgvSubDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel1.Controls.Add(Me.DvArt)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.rec)
        Me.Panel1.Controls.Add(Me.varios)
        Me.Panel1.Controls.Add(Me.cancelv)
        Me.Panel1.Controls.Add(Me.agrega)
        Me.Panel1.Controls.Add(Me.Lpre)
        Me.Panel1.Controls.Add(Me.Ldes)
        Me.Panel1.Controls.Add(Me.Lcod)
        Me.Panel1.Controls.Add(Me.buscar)
        Me.Panel1.Controls.Add(Me.ingdes)
        Me.Panel1.Controls.Add(Me.ingpre)
        Me.Panel1.Controls.Add(Me.ingcod)
        Me.Panel1.Controls.Add(Me.serch)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.DgvVen)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(936, 570)
        Me.Panel1.TabIndex = 0
        '
        'DvArt
        '
        Me.DvArt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DvArt.Location = New System.Drawing.Point(9, 81)
        Me.DvArt.Name = "DvArt"
        Me.DvArt.Size = New System.Drawing.Size(645, 427)
        Me.DvArt.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(119, 540)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 21)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "0"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 543)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Cantidad Artículos :"
        '
        'rec
        '
        Me.rec.BackColor = System.Drawing.Color.SteelBlue
        Me.rec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.rec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rec.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rec.ForeColor = System.Drawing.Color.White
        Me.rec.Location = New System.Drawing.Point(287, 95)
        Me.rec.Name = "rec"
        Me.rec.Size = New System.Drawing.Size(109, 33)
        Me.rec.TabIndex = 16
        Me.rec.Text = "Recargas"
        Me.rec.UseVisualStyleBackColor = False
        '
        'varios
        '
        Me.varios.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.varios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.varios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.varios.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.varios.ForeColor = System.Drawing.Color.White
        Me.varios.Location = New System.Drawing.Point(172, 95)
        Me.varios.Name = "varios"
        Me.varios.Size = New System.Drawing.Size(109, 33)
        Me.varios.TabIndex = 15
        Me.varios.Text = "Varios"
        Me.varios.UseVisualStyleBackColor = False
        '
        'cancelv
        '
        Me.cancelv.BackColor = System.Drawing.Color.Red
        Me.cancelv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cancelv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cancelv.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cancelv.ForeColor = System.Drawing.Color.White
        Me.cancelv.Location = New System.Drawing.Point(595, 96)
        Me.cancelv.Name = "cancelv"
        Me.cancelv.Size = New System.Drawing.Size(109, 33)
        Me.cancelv.TabIndex = 14
        Me.cancelv.Text = "Cancelar"
        Me.cancelv.UseVisualStyleBackColor = False
        '
        'agrega
        '
        Me.agrega.BackColor = System.Drawing.Color.Teal
        Me.agrega.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.agrega.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.agrega.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.agrega.ForeColor = System.Drawing.Color.White
        Me.agrega.Location = New System.Drawing.Point(480, 96)
        Me.agrega.Name = "agrega"
        Me.agrega.Size = New System.Drawing.Size(109, 33)
        Me.agrega.TabIndex = 13
        Me.agrega.Text = "Agregar"
        Me.agrega.UseVisualStyleBackColor = False
        '
        'Lpre
        '
        Me.Lpre.AutoSize = True
        Me.Lpre.ForeColor = System.Drawing.Color.White
        Me.Lpre.Location = New System.Drawing.Point(356, 85)
        Me.Lpre.Name = "Lpre"
        Me.Lpre.Size = New System.Drawing.Size(40, 15)
        Me.Lpre.TabIndex = 12
        Me.Lpre.Text = "Precio"
        '
        'Ldes
        '
        Me.Ldes.AutoSize = True
        Me.Ldes.ForeColor = System.Drawing.Color.White
        Me.Ldes.Location = New System.Drawing.Point(10, 85)
        Me.Ldes.Name = "Ldes"
        Me.Ldes.Size = New System.Drawing.Size(69, 15)
        Me.Ldes.TabIndex = 11
        Me.Ldes.Text = "Descripcíon"
        '
        'Lcod
        '
        Me.Lcod.AutoSize = True
        Me.Lcod.ForeColor = System.Drawing.Color.White
        Me.Lcod.Location = New System.Drawing.Point(9, 84)
        Me.Lcod.Name = "Lcod"
        Me.Lcod.Size = New System.Drawing.Size(46, 15)
        Me.Lcod.TabIndex = 10
        Me.Lcod.Text = "Código"
        '
        'buscar
        '
        Me.buscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.buscar.BackgroundImage = CType(resources.GetObject("buscar.BackgroundImage"), System.Drawing.Image)
        Me.buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buscar.Image = CType(resources.GetObject("buscar.Image"), System.Drawing.Image)
        Me.buscar.Location = New System.Drawing.Point(356, 46)
        Me.buscar.Name = "buscar"
        Me.buscar.Size = New System.Drawing.Size(40, 33)
        Me.buscar.TabIndex = 7
        Me.buscar.UseVisualStyleBackColor = False
        '
        'ingdes
        '
        Me.ingdes.Location = New System.Drawing.Point(10, 102)
        Me.ingdes.Name = "ingdes"
        Me.ingdes.Size = New System.Drawing.Size(341, 23)
        Me.ingdes.TabIndex = 5
        '
        'ingpre
        '
        Me.ingpre.Location = New System.Drawing.Point(356, 102)
        Me.ingpre.Name = "ingpre"
        Me.ingpre.Size = New System.Drawing.Size(118, 23)
        Me.ingpre.TabIndex = 6
        '
        'ingcod
        '
        Me.ingcod.Location = New System.Drawing.Point(10, 102)
        Me.ingcod.Name = "ingcod"
        Me.ingcod.Size = New System.Drawing.Size(129, 23)
        Me.ingcod.TabIndex = 4
        '
        'serch
        '
        Me.serch.Location = New System.Drawing.Point(9, 52)
        Me.serch.Name = "serch"
        Me.serch.Size = New System.Drawing.Size(341, 23)
        Me.serch.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(9, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 33)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ventas"
        '
        'DgvVen
        '
        Me.DgvVen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvVen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.DgvVen.Location = New System.Drawing.Point(9, 139)
        Me.DgvVen.Name = "DgvVen"
        Me.DgvVen.Size = New System.Drawing.Size(919, 390)
        Me.DgvVen.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Código"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column2
        '
        Me.Column2.HeaderText = "Cant."
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column3
        '
        Me.Column3.HeaderText = "Descripción"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column4
        '
        Me.Column4.HeaderText = "Precio"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column5
        '
        Me.Column5.HeaderText = "Importe"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column6
        '
        Me.Column6.HeaderText = "Fam"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "cntblz"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Panelmixto
        '
        Me.Panelmixto.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panelmixto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelmixto.Controls.Add(Me.Button9)
        Me.Panelmixto.Controls.Add(Me.Button2)
        Me.Panelmixto.Controls.Add(Me.Label9)
        Me.Panelmixto.Controls.Add(Me.totcob)
        Me.Panelmixto.Controls.Add(Me.Label14)
        Me.Panelmixto.Controls.Add(Me.fpvm)
        Me.Panelmixto.Controls.Add(Me.Label12)
        Me.Panelmixto.Controls.Add(Me.pcvm)
        Me.Panelmixto.Controls.Add(Me.svm)
        Me.Panelmixto.Controls.Add(Me.Label10)
        Me.Panelmixto.Controls.Add(Me.Label8)
        Me.Panelmixto.Controls.Add(Me.Ltvm)
        Me.Panelmixto.Location = New System.Drawing.Point(510, 73)
        Me.Panelmixto.Name = "Panelmixto"
        Me.Panelmixto.Size = New System.Drawing.Size(336, 436)
        Me.Panelmixto.TabIndex = 30
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Red
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(303, -2)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(31, 29)
        Me.Button9.TabIndex = 64
        Me.Button9.Text = "X"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(69, 372)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(197, 43)
        Me.Button2.TabIndex = 37
        Me.Button2.Text = "Cerrar Venta"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(17, 298)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 15)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Total a Cobrar"
        '
        'totcob
        '
        Me.totcob.BackColor = System.Drawing.Color.Black
        Me.totcob.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.totcob.ForeColor = System.Drawing.Color.Orange
        Me.totcob.Location = New System.Drawing.Point(17, 313)
        Me.totcob.Name = "totcob"
        Me.totcob.Size = New System.Drawing.Size(306, 43)
        Me.totcob.TabIndex = 41
        Me.totcob.Text = "0"
        Me.totcob.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(17, 244)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 15)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Forma de Pago"
        '
        'fpvm
        '
        Me.fpvm.FormattingEnabled = True
        Me.fpvm.Location = New System.Drawing.Point(17, 262)
        Me.fpvm.Name = "fpvm"
        Me.fpvm.Size = New System.Drawing.Size(306, 23)
        Me.fpvm.TabIndex = 39
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(17, 175)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 15)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Saldo"
        '
        'pcvm
        '
        Me.pcvm.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.pcvm.Location = New System.Drawing.Point(17, 121)
        Me.pcvm.Name = "pcvm"
        Me.pcvm.Size = New System.Drawing.Size(306, 40)
        Me.pcvm.TabIndex = 37
        Me.pcvm.Text = "0"
        Me.pcvm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'svm
        '
        Me.svm.BackColor = System.Drawing.Color.Black
        Me.svm.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.svm.ForeColor = System.Drawing.Color.Orange
        Me.svm.Location = New System.Drawing.Point(17, 190)
        Me.svm.Name = "svm"
        Me.svm.Size = New System.Drawing.Size(306, 43)
        Me.svm.TabIndex = 37
        Me.svm.Text = "0"
        Me.svm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(17, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 15)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Pago Contado"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(17, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 15)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Total de Venta"
        '
        'Ltvm
        '
        Me.Ltvm.BackColor = System.Drawing.Color.Black
        Me.Ltvm.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.Ltvm.ForeColor = System.Drawing.Color.Chartreuse
        Me.Ltvm.Location = New System.Drawing.Point(17, 48)
        Me.Ltvm.Name = "Ltvm"
        Me.Ltvm.Size = New System.Drawing.Size(306, 43)
        Me.Ltvm.TabIndex = 33
        Me.Ltvm.Text = "0"
        Me.Ltvm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panelcontado
        '
        Me.Panelcontado.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panelcontado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelcontado.Controls.Add(Me.Button10)
        Me.Panelcontado.Controls.Add(Me.Button1)
        Me.Panelcontado.Controls.Add(Me.Label7)
        Me.Panelcontado.Controls.Add(Me.vuelto)
        Me.Panelcontado.Controls.Add(Me.entr)
        Me.Panelcontado.Controls.Add(Me.Label6)
        Me.Panelcontado.Controls.Add(Me.Label11)
        Me.Panelcontado.Controls.Add(Me.Ltv)
        Me.Panelcontado.Location = New System.Drawing.Point(507, 143)
        Me.Panelcontado.Name = "Panelcontado"
        Me.Panelcontado.Size = New System.Drawing.Size(343, 314)
        Me.Panelcontado.TabIndex = 29
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Red
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(310, -2)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(31, 29)
        Me.Button10.TabIndex = 64
        Me.Button10.Text = "X"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(72, 253)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(197, 43)
        Me.Button1.TabIndex = 36
        Me.Button1.Text = "Cerrar Venta"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(17, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 15)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Vuelto"
        '
        'vuelto
        '
        Me.vuelto.BackColor = System.Drawing.Color.Black
        Me.vuelto.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.vuelto.ForeColor = System.Drawing.Color.Orange
        Me.vuelto.Location = New System.Drawing.Point(17, 186)
        Me.vuelto.Name = "vuelto"
        Me.vuelto.Size = New System.Drawing.Size(306, 43)
        Me.vuelto.TabIndex = 34
        Me.vuelto.Text = "0"
        Me.vuelto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'entr
        '
        Me.entr.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.entr.Location = New System.Drawing.Point(17, 117)
        Me.entr.Name = "entr"
        Me.entr.Size = New System.Drawing.Size(306, 40)
        Me.entr.TabIndex = 31
        Me.entr.Text = "0"
        Me.entr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(17, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 15)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Cliente Entrega"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(17, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 15)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Total de Venta"
        '
        'Ltv
        '
        Me.Ltv.BackColor = System.Drawing.Color.Black
        Me.Ltv.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.Ltv.ForeColor = System.Drawing.Color.Chartreuse
        Me.Ltv.Location = New System.Drawing.Point(17, 44)
        Me.Ltv.Name = "Ltv"
        Me.Ltv.Size = New System.Drawing.Size(306, 43)
        Me.Ltv.TabIndex = 31
        Me.Ltv.Text = "0"
        Me.Ltv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DgvFp
        '
        Me.DgvFp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvFp.Location = New System.Drawing.Point(956, 313)
        Me.DgvFp.Name = "DgvFp"
        Me.DgvFp.Size = New System.Drawing.Size(270, 194)
        Me.DgvFp.TabIndex = 19
        '
        'tot
        '
        Me.tot.BackColor = System.Drawing.Color.Black
        Me.tot.Font = New System.Drawing.Font("Arial Black", 55.0!, System.Drawing.FontStyle.Bold)
        Me.tot.ForeColor = System.Drawing.Color.Chartreuse
        Me.tot.Location = New System.Drawing.Point(735, 26)
        Me.tot.Name = "tot"
        Me.tot.Size = New System.Drawing.Size(607, 111)
        Me.tot.TabIndex = 1
        Me.tot.Text = "0"
        Me.tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nuevo
        '
        Me.nuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.nuevo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.nuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nuevo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nuevo.ForeColor = System.Drawing.Color.White
        Me.nuevo.Location = New System.Drawing.Point(966, 537)
        Me.nuevo.Name = "nuevo"
        Me.nuevo.Size = New System.Drawing.Size(367, 43)
        Me.nuevo.TabIndex = 19
        Me.nuevo.Text = "Cerrar Venta"
        Me.nuevo.UseVisualStyleBackColor = False
        '
        'buscarfp
        '
        Me.buscarfp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.buscarfp.BackgroundImage = CType(resources.GetObject("buscarfp.BackgroundImage"), System.Drawing.Image)
        Me.buscarfp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.buscarfp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buscarfp.Location = New System.Drawing.Point(1290, 283)
        Me.buscarfp.Name = "buscarfp"
        Me.buscarfp.Size = New System.Drawing.Size(43, 33)
        Me.buscarfp.TabIndex = 20
        Me.buscarfp.UseVisualStyleBackColor = False
        '
        'txtfp
        '
        Me.txtfp.Location = New System.Drawing.Point(955, 289)
        Me.txtfp.Name = "txtfp"
        Me.txtfp.Size = New System.Drawing.Size(318, 23)
        Me.txtfp.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(969, 276)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 15)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Otras Formas de Pago"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 15)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Cliente"
        '
        'txtcli
        '
        Me.txtcli.Location = New System.Drawing.Point(9, 25)
        Me.txtcli.Name = "txtcli"
        Me.txtcli.Size = New System.Drawing.Size(330, 23)
        Me.txtcli.TabIndex = 23
        '
        'Panelcli
        '
        Me.Panelcli.Controls.Add(Me.cliente)
        Me.Panelcli.Controls.Add(Me.txtcli)
        Me.Panelcli.Controls.Add(Me.Label5)
        Me.Panelcli.Location = New System.Drawing.Point(956, 264)
        Me.Panelcli.Name = "Panelcli"
        Me.Panelcli.Size = New System.Drawing.Size(377, 68)
        Me.Panelcli.TabIndex = 26
        '
        'cliente
        '
        Me.cliente.Location = New System.Drawing.Point(10, 25)
        Me.cliente.Name = "cliente"
        Me.cliente.Size = New System.Drawing.Size(330, 23)
        Me.cliente.TabIndex = 24
        '
        'fpago
        '
        Me.fpago.Location = New System.Drawing.Point(956, 289)
        Me.fpago.Name = "fpago"
        Me.fpago.Size = New System.Drawing.Size(320, 23)
        Me.fpago.TabIndex = 27
        '
        'Dgvcli
        '
        Me.Dgvcli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgvcli.Location = New System.Drawing.Point(969, 313)
        Me.Dgvcli.Name = "Dgvcli"
        Me.Dgvcli.Size = New System.Drawing.Size(367, 164)
        Me.Dgvcli.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(967, 510)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(380, 24)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Forma de Pago"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelImp
        '
        Me.PanelImp.Controls.Add(Me.Label16)
        Me.PanelImp.Controls.Add(Me.Bcimp)
        Me.PanelImp.Controls.Add(Me.Bimp)
        Me.PanelImp.Location = New System.Drawing.Point(541, 201)
        Me.PanelImp.Name = "PanelImp"
        Me.PanelImp.Size = New System.Drawing.Size(275, 100)
        Me.PanelImp.TabIndex = 60
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(33, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(219, 20)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "¿Desea imprimir comprobante?"
        '
        'Bcimp
        '
        Me.Bcimp.BackColor = System.Drawing.Color.Red
        Me.Bcimp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Bcimp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bcimp.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bcimp.ForeColor = System.Drawing.Color.White
        Me.Bcimp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Bcimp.Location = New System.Drawing.Point(146, 45)
        Me.Bcimp.Name = "Bcimp"
        Me.Bcimp.Size = New System.Drawing.Size(112, 43)
        Me.Bcimp.TabIndex = 62
        Me.Bcimp.Text = "Cerrar"
        Me.Bcimp.UseVisualStyleBackColor = False
        '
        'Bimp
        '
        Me.Bimp.BackColor = System.Drawing.Color.DarkGray
        Me.Bimp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Bimp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bimp.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bimp.ForeColor = System.Drawing.Color.White
        Me.Bimp.Image = CType(resources.GetObject("Bimp.Image"), System.Drawing.Image)
        Me.Bimp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Bimp.Location = New System.Drawing.Point(28, 45)
        Me.Bimp.Name = "Bimp"
        Me.Bimp.Size = New System.Drawing.Size(112, 43)
        Me.Bimp.TabIndex = 61
        Me.Bimp.Text = "Imprimir"
        Me.Bimp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Bimp.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(956, 143)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(123, 43)
        Me.Button3.TabIndex = 63
        Me.Button3.Text = "Contado"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.DarkRed
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(1083, 143)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(123, 43)
        Me.Button4.TabIndex = 64
        Me.Button4.Text = "Cuenta"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.DarkOrange
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(1210, 143)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(123, 43)
        Me.Button5.TabIndex = 65
        Me.Button5.Text = "Mixto"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.DarkOrchid
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(1210, 195)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(123, 43)
        Me.Button6.TabIndex = 68
        Me.Button6.Text = "Transferecia"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(1083, 195)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(123, 43)
        Me.Button7.TabIndex = 67
        Me.Button7.Text = "Mercado Pago"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Teal
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(956, 195)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(123, 43)
        Me.Button8.TabIndex = 66
        Me.Button8.Text = "Debito"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'pnlDetalle
        '
        Me.pnlDetalle.AutoSize = True
        Me.pnlDetalle.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlDetalle.Controls.Add(Me.Label17)
        Me.pnlDetalle.Controls.Add(Me.Button11)
        Me.pnlDetalle.Controls.Add(Me.dgvSubDetalle)
        Me.pnlDetalle.Location = New System.Drawing.Point(35, 243)
        Me.pnlDetalle.Name = "pnlDetalle"
        Me.pnlDetalle.Size = New System.Drawing.Size(566, 280)
        Me.pnlDetalle.TabIndex = 69
        Me.pnlDetalle.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(12, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 21)
        Me.Label17.TabIndex = 72
        Me.Label17.Text = "Cliente"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Red
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.Location = New System.Drawing.Point(538, 9)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(23, 32)
        Me.Button11.TabIndex = 71
        Me.Button11.Text = "X"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'dgvSubDetalle
        '
        Me.dgvSubDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSubDetalle.Location = New System.Drawing.Point(8, 39)
        Me.dgvSubDetalle.Name = "dgvSubDetalle"
        Me.dgvSubDetalle.Size = New System.Drawing.Size(524, 232)
        Me.dgvSubDetalle.TabIndex = 70
        '
        'Ventas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1362, 594)
        Me.Controls.Add(Me.pnlDetalle)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Dgvcli)
        Me.Controls.Add(Me.Panelcli)
        Me.Controls.Add(Me.PanelImp)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Panelcontado)
        Me.Controls.Add(Me.Panelmixto)
        Me.Controls.Add(Me.fpago)
        Me.Controls.Add(Me.DgvFp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nuevo)
        Me.Controls.Add(Me.buscarfp)
        Me.Controls.Add(Me.txtfp)
        Me.Controls.Add(Me.tot)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Ventas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ventas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DvArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvVen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelmixto.ResumeLayout(False)
        Me.Panelmixto.PerformLayout()
        Me.Panelcontado.ResumeLayout(False)
        Me.Panelcontado.PerformLayout()
        CType(Me.DgvFp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelcli.ResumeLayout(False)
        Me.Panelcli.PerformLayout()
        CType(Me.Dgvcli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelImp.ResumeLayout(False)
        Me.PanelImp.PerformLayout()
        Me.pnlDetalle.ResumeLayout(False)
        Me.pnlDetalle.PerformLayout()
        CType(Me.dgvSubDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Lcod As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents DgvVen As DataGridView
    Friend WithEvents tot As TextBox
    Friend WithEvents DgvArt As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents buscar As Button
    Friend WithEvents ingdes As TextBox
    Friend WithEvents ingpre As TextBox
    Friend WithEvents ingcod As TextBox
    Friend WithEvents serch As TextBox
    Friend WithEvents Ldes As Label
    Friend WithEvents Lpre As Label
    Friend WithEvents rec As Button
    Friend WithEvents varios As Button
    Friend WithEvents cancelv As Button
    Friend WithEvents agrega As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents nuevo As Button
    Friend WithEvents buscarfp As Button
    Friend WithEvents txtfp As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents DgvFp As DataGridView
    Friend WithEvents Label5 As Label
    Friend WithEvents txtcli As TextBox
    Friend WithEvents Panelcli As Panel
    Friend WithEvents DvArt As DataGridView
    Friend WithEvents fpago As TextBox
    Friend WithEvents Dgvcli As DataGridView
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents vuelto As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Panelcontado As Panel
    Friend WithEvents Panelmixto As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Ltv As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents entr As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Ltvm As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents fpvm As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents pcvm As TextBox
    Friend WithEvents svm As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents totcob As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents PanelImp As Panel
    Friend WithEvents Label16 As Label
    Friend WithEvents Bcimp As Button
    Friend WithEvents Bimp As Button
    Friend WithEvents cliente As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents pnlDetalle As Panel
    Friend WithEvents Button11 As Button
    Friend WithEvents dgvSubDetalle As DataGridView
    Friend WithEvents Label17 As Label
End Class
