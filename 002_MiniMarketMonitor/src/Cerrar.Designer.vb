<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Cerrar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.DataGridView10 = New System.Windows.Forms.DataGridView()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Tpag = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DataGridView9 = New System.Windows.Forms.DataGridView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.totalr = New System.Windows.Forms.TextBox()
        Me.Contado = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Pagos = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.vcont = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tcaja = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tcont = New System.Windows.Forms.TextBox()
        Me.pcont = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.totalt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.totalp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.totalv = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.cancel = New System.Windows.Forms.Button()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Contado.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView10
        '
        Me.DataGridView10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView10.Enabled = False
        Me.DataGridView10.Location = New System.Drawing.Point(92, 326)
        Me.DataGridView10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView10.Name = "DataGridView10"
        Me.DataGridView10.ReadOnly = True
        Me.DataGridView10.RowHeadersWidth = 51
        Me.DataGridView10.Size = New System.Drawing.Size(261, 239)
        Me.DataGridView10.TabIndex = 405
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(1019, 398)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 15)
        Me.Label13.TabIndex = 403
        Me.Label13.Text = "TOTAL Pagos :"
        '
        'Tpag
        '
        Me.Tpag.BackColor = System.Drawing.Color.White
        Me.Tpag.Enabled = False
        Me.Tpag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Tpag.Location = New System.Drawing.Point(1110, 396)
        Me.Tpag.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Tpag.Name = "Tpag"
        Me.Tpag.ReadOnly = True
        Me.Tpag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tpag.Size = New System.Drawing.Size(156, 22)
        Me.Tpag.TabIndex = 404
        Me.Tpag.Text = "0"
        Me.Tpag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(818, 3)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 18)
        Me.Label14.TabIndex = 402
        Me.Label14.Text = "Pagos:"
        '
        'DataGridView9
        '
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView9.Enabled = False
        Me.DataGridView9.Location = New System.Drawing.Point(818, 30)
        Me.DataGridView9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView9.Name = "DataGridView9"
        Me.DataGridView9.ReadOnly = True
        Me.DataGridView9.RowHeadersWidth = 51
        Me.DataGridView9.Size = New System.Drawing.Size(448, 360)
        Me.DataGridView9.TabIndex = 401
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(815, 495)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 15)
        Me.Label12.TabIndex = 398
        Me.Label12.Text = "Total en Recargas :"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.Location = New System.Drawing.Point(818, 516)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(177, 22)
        Me.TextBox1.TabIndex = 399
        Me.TextBox1.Text = "0"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(815, 446)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 15)
        Me.Label11.TabIndex = 396
        Me.Label11.Text = "Total en Recargas :"
        '
        'totalr
        '
        Me.totalr.BackColor = System.Drawing.Color.White
        Me.totalr.Enabled = False
        Me.totalr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.totalr.Location = New System.Drawing.Point(818, 466)
        Me.totalr.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.totalr.Name = "totalr"
        Me.totalr.ReadOnly = True
        Me.totalr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.totalr.Size = New System.Drawing.Size(177, 22)
        Me.totalr.TabIndex = 397
        Me.totalr.Text = "0"
        Me.totalr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Contado
        '
        Me.Contado.Controls.Add(Me.Label15)
        Me.Contado.Controls.Add(Me.Pagos)
        Me.Contado.Controls.Add(Me.Label10)
        Me.Contado.Controls.Add(Me.vcont)
        Me.Contado.Controls.Add(Me.Label7)
        Me.Contado.Controls.Add(Me.tcaja)
        Me.Contado.Controls.Add(Me.Label8)
        Me.Contado.Controls.Add(Me.Label9)
        Me.Contado.Controls.Add(Me.tcont)
        Me.Contado.Controls.Add(Me.pcont)
        Me.Contado.ForeColor = System.Drawing.Color.White
        Me.Contado.Location = New System.Drawing.Point(415, 363)
        Me.Contado.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Contado.Name = "Contado"
        Me.Contado.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Contado.Size = New System.Drawing.Size(337, 175)
        Me.Contado.TabIndex = 395
        Me.Contado.TabStop = False
        Me.Contado.Text = "Contado"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(80, 113)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 15)
        Me.Label15.TabIndex = 366
        Me.Label15.Text = "Pagos :"
        '
        'Pagos
        '
        Me.Pagos.BackColor = System.Drawing.Color.White
        Me.Pagos.Enabled = False
        Me.Pagos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Pagos.Location = New System.Drawing.Point(145, 107)
        Me.Pagos.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Pagos.Name = "Pagos"
        Me.Pagos.ReadOnly = True
        Me.Pagos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pagos.Size = New System.Drawing.Size(179, 22)
        Me.Pagos.TabIndex = 367
        Me.Pagos.Text = "0"
        Me.Pagos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(40, 144)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 15)
        Me.Label10.TabIndex = 365
        Me.Label10.Text = "Total en Caja :"
        '
        'vcont
        '
        Me.vcont.BackColor = System.Drawing.Color.White
        Me.vcont.Enabled = False
        Me.vcont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.vcont.Location = New System.Drawing.Point(145, 17)
        Me.vcont.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.vcont.Name = "vcont"
        Me.vcont.ReadOnly = True
        Me.vcont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.vcont.Size = New System.Drawing.Size(179, 22)
        Me.vcont.TabIndex = 360
        Me.vcont.Text = "0"
        Me.vcont.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(9, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 15)
        Me.Label7.TabIndex = 359
        Me.Label7.Text = "Ventas al Contado :"
        '
        'tcaja
        '
        Me.tcaja.BackColor = System.Drawing.Color.White
        Me.tcaja.Enabled = False
        Me.tcaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcaja.Location = New System.Drawing.Point(145, 138)
        Me.tcaja.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tcaja.Name = "tcaja"
        Me.tcaja.ReadOnly = True
        Me.tcaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tcaja.Size = New System.Drawing.Size(179, 24)
        Me.tcaja.TabIndex = 364
        Me.tcaja.Text = "0"
        Me.tcaja.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(11, 51)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 15)
        Me.Label8.TabIndex = 360
        Me.Label8.Text = "Pagos Cuenta Cte :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(80, 82)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 15)
        Me.Label9.TabIndex = 361
        Me.Label9.Text = "Tickets :"
        '
        'tcont
        '
        Me.tcont.BackColor = System.Drawing.Color.White
        Me.tcont.Enabled = False
        Me.tcont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.tcont.Location = New System.Drawing.Point(145, 77)
        Me.tcont.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tcont.Name = "tcont"
        Me.tcont.ReadOnly = True
        Me.tcont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tcont.Size = New System.Drawing.Size(179, 22)
        Me.tcont.TabIndex = 363
        Me.tcont.Text = "0"
        Me.tcont.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pcont
        '
        Me.pcont.BackColor = System.Drawing.Color.White
        Me.pcont.Enabled = False
        Me.pcont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.pcont.Location = New System.Drawing.Point(145, 47)
        Me.pcont.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pcont.Name = "pcont"
        Me.pcont.ReadOnly = True
        Me.pcont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pcont.Size = New System.Drawing.Size(179, 22)
        Me.pcont.TabIndex = 362
        Me.pcont.Text = "0"
        Me.pcont.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(560, 295)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 15)
        Me.Label5.TabIndex = 393
        Me.Label5.Text = "TOTAL Tickets :"
        '
        'totalt
        '
        Me.totalt.BackColor = System.Drawing.Color.White
        Me.totalt.Enabled = False
        Me.totalt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.totalt.Location = New System.Drawing.Point(654, 293)
        Me.totalt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.totalt.Name = "totalt"
        Me.totalt.ReadOnly = True
        Me.totalt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.totalt.Size = New System.Drawing.Size(156, 22)
        Me.totalt.TabIndex = 394
        Me.totalt.Text = "0"
        Me.totalt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(462, 138)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(183, 15)
        Me.Label3.TabIndex = 391
        Me.Label3.Text = "TOTAL Pagos Cuenta Corriente :"
        '
        'totalp
        '
        Me.totalp.BackColor = System.Drawing.Color.White
        Me.totalp.Enabled = False
        Me.totalp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.totalp.Location = New System.Drawing.Point(648, 136)
        Me.totalp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.totalp.Name = "totalp"
        Me.totalp.ReadOnly = True
        Me.totalp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.totalp.Size = New System.Drawing.Size(162, 22)
        Me.totalp.TabIndex = 392
        Me.totalp.Text = "0"
        Me.totalp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(86, 294)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 15)
        Me.Label4.TabIndex = 389
        Me.Label4.Text = "TOTAL Ventas :"
        '
        'totalv
        '
        Me.totalv.BackColor = System.Drawing.Color.White
        Me.totalv.Enabled = False
        Me.totalv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.totalv.Location = New System.Drawing.Point(191, 293)
        Me.totalv.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.totalv.Name = "totalv"
        Me.totalv.ReadOnly = True
        Me.totalv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.totalv.Size = New System.Drawing.Size(162, 22)
        Me.totalv.TabIndex = 390
        Me.totalv.Text = "0"
        Me.totalv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(358, 170)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 18)
        Me.Label2.TabIndex = 388
        Me.Label2.Text = "Ticket Dinero:"
        '
        'DataGridView6
        '
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.Enabled = False
        Me.DataGridView6.Location = New System.Drawing.Point(362, 191)
        Me.DataGridView6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.ReadOnly = True
        Me.DataGridView6.RowHeadersWidth = 51
        Me.DataGridView6.Size = New System.Drawing.Size(448, 99)
        Me.DataGridView6.TabIndex = 387
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(359, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 18)
        Me.Label1.TabIndex = 386
        Me.Label1.Text = "Pagos Cuentas Corriente :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(88, 9)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 18)
        Me.Label6.TabIndex = 385
        Me.Label6.Text = "Ventas :"
        '
        'DataGridView4
        '
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Enabled = False
        Me.DataGridView4.Location = New System.Drawing.Point(362, 30)
        Me.DataGridView4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.RowHeadersWidth = 51
        Me.DataGridView4.Size = New System.Drawing.Size(448, 103)
        Me.DataGridView4.TabIndex = 382
        '
        'DataGridView3
        '
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Enabled = False
        Me.DataGridView3.Location = New System.Drawing.Point(92, 30)
        Me.DataGridView3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RowHeadersWidth = 51
        Me.DataGridView3.Size = New System.Drawing.Size(261, 260)
        Me.DataGridView3.TabIndex = 381
        '
        'cancel
        '
        Me.cancel.BackColor = System.Drawing.Color.Red
        Me.cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cancel.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.cancel.Location = New System.Drawing.Point(1110, 440)
        Me.cancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cancel.Name = "cancel"
        Me.cancel.Size = New System.Drawing.Size(156, 40)
        Me.cancel.TabIndex = 406
        Me.cancel.Text = "Cerrar Turno"
        Me.cancel.UseVisualStyleBackColor = False
        '
        'Cerrar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1366, 590)
        Me.Controls.Add(Me.cancel)
        Me.Controls.Add(Me.DataGridView10)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Tpag)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.DataGridView9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.totalr)
        Me.Controls.Add(Me.Contado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.totalt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.totalp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.totalv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGridView6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.DataGridView3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Cerrar"
        Me.Text = "Cerrar"
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Contado.ResumeLayout(False)
        Me.Contado.PerformLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView5 As Windows.Forms.DataGridView
    Friend WithEvents DataGridView12 As Windows.Forms.DataGridView
    Friend WithEvents DataGridView11 As Windows.Forms.DataGridView
    Friend WithEvents DataGridView10 As Windows.Forms.DataGridView
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents Tpag As Windows.Forms.TextBox
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents DataGridView9 As Windows.Forms.DataGridView
    Friend WithEvents DataGridView8 As Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As Windows.Forms.DataGridView
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents DataGridView1 As Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As Windows.Forms.TextBox
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents DataGridView7 As Windows.Forms.DataGridView
    Friend WithEvents totalr As Windows.Forms.TextBox
    Friend WithEvents Contado As Windows.Forms.GroupBox
    Friend WithEvents Label15 As Windows.Forms.Label
    Friend WithEvents Pagos As Windows.Forms.TextBox
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents vcont As Windows.Forms.TextBox
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents tcaja As Windows.Forms.TextBox
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents tcont As Windows.Forms.TextBox
    Friend WithEvents pcont As Windows.Forms.TextBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents totalt As Windows.Forms.TextBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents totalp As Windows.Forms.TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents totalv As Windows.Forms.TextBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents DataGridView6 As Windows.Forms.DataGridView
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents DataGridView4 As Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As Windows.Forms.DataGridView
    Friend WithEvents cancel As Windows.Forms.Button
End Class
