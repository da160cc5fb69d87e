<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Cuentas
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
        Panel1 = New System.Windows.Forms.Panel()
        Panelpago = New System.Windows.Forms.Panel()
        Button1 = New System.Windows.Forms.Button()
        Label12 = New System.Windows.Forms.Label()
        Lsa = New System.Windows.Forms.Label()
        Button2 = New System.Windows.Forms.Button()
        Label11 = New System.Windows.Forms.Label()
        totcob = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        fpvm = New System.Windows.Forms.ComboBox()
        tap = New System.Windows.Forms.TextBox()
        Label13 = New System.Windows.Forms.Label()
        bpagos = New System.Windows.Forms.Button()
        Label9 = New System.Windows.Forms.Label()
        ven = New System.Windows.Forms.Label()
        totalv = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Fecha = New System.Windows.Forms.Label()
        Venta = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Dgvp = New System.Windows.Forms.DataGridView()
        Dgvpro = New System.Windows.Forms.DataGridView()
        Label5 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Cbclientes = New System.Windows.Forms.ComboBox()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        DgvCli = New System.Windows.Forms.DataGridView()
        Label3 = New System.Windows.Forms.Label()
        Tcomp = New System.Windows.Forms.TextBox()
        Label15 = New System.Windows.Forms.Label()
        Tpag = New System.Windows.Forms.TextBox()
        Label16 = New System.Windows.Forms.Label()
        Panel1.SuspendLayout()
        Panelpago.SuspendLayout()
        CType(Dgvp, ComponentModel.ISupportInitialize).BeginInit()
        CType(Dgvpro, ComponentModel.ISupportInitialize).BeginInit()
        CType(DgvCli, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel1.Controls.Add(Tpag)
        Panel1.Controls.Add(Label16)
        Panel1.Controls.Add(Tcomp)
        Panel1.Controls.Add(Label15)
        Panel1.Controls.Add(Panelpago)
        Panel1.Controls.Add(bpagos)
        Panel1.Controls.Add(Label9)
        Panel1.Controls.Add(ven)
        Panel1.Controls.Add(totalv)
        Panel1.Controls.Add(Label6)
        Panel1.Controls.Add(Fecha)
        Panel1.Controls.Add(Venta)
        Panel1.Controls.Add(Label7)
        Panel1.Controls.Add(Label4)
        Panel1.Controls.Add(Label10)
        Panel1.Controls.Add(Dgvp)
        Panel1.Controls.Add(Dgvpro)
        Panel1.Controls.Add(Label5)
        Panel1.Controls.Add(Label8)
        Panel1.Controls.Add(Cbclientes)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(Label2)
        Panel1.Controls.Add(DgvCli)
        Panel1.Location = New Point(12, 12)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(1342, 570)
        Panel1.TabIndex = 1
        ' 
        ' Panelpago
        ' 
        Panelpago.BorderStyle = BorderStyle.Fixed3D
        Panelpago.Controls.Add(Button1)
        Panelpago.Controls.Add(Label12)
        Panelpago.Controls.Add(Lsa)
        Panelpago.Controls.Add(Button2)
        Panelpago.Controls.Add(Label11)
        Panelpago.Controls.Add(totcob)
        Panelpago.Controls.Add(Label14)
        Panelpago.Controls.Add(fpvm)
        Panelpago.Controls.Add(tap)
        Panelpago.Controls.Add(Label13)
        Panelpago.Location = New Point(438, 97)
        Panelpago.Name = "Panelpago"
        Panelpago.Size = New Size(402, 358)
        Panelpago.TabIndex = 79
        ' 
        ' Button1
        ' 
        Button1.BackColor = Color.Red
        Button1.BackgroundImageLayout = ImageLayout.Center
        Button1.FlatStyle = FlatStyle.Flat
        Button1.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button1.ForeColor = Color.White
        Button1.Location = New Point(46, 296)
        Button1.Name = "Button1"
        Button1.Size = New Size(147, 43)
        Button1.TabIndex = 54
        Button1.Text = "Cerrar"
        Button1.UseVisualStyleBackColor = False
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.ForeColor = Color.White
        Label12.Location = New Point(46, 200)
        Label12.Name = "Label12"
        Label12.Size = New Size(92, 15)
        Label12.TabIndex = 53
        Label12.Text = "Saldo Pendiente"
        ' 
        ' Lsa
        ' 
        Lsa.BackColor = Color.Black
        Lsa.Font = New Font("Microsoft Sans Serif", 21.75F, FontStyle.Bold)
        Lsa.ForeColor = Color.Orange
        Lsa.Location = New Point(46, 217)
        Lsa.Name = "Lsa"
        Lsa.Size = New Size(306, 43)
        Lsa.TabIndex = 52
        Lsa.Text = "0"
        Lsa.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Button2
        ' 
        Button2.BackColor = Color.FromArgb(CByte(0), CByte(192), CByte(0))
        Button2.BackgroundImageLayout = ImageLayout.Center
        Button2.FlatStyle = FlatStyle.Flat
        Button2.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button2.ForeColor = Color.White
        Button2.Location = New Point(205, 296)
        Button2.Name = "Button2"
        Button2.Size = New Size(147, 43)
        Button2.TabIndex = 43
        Button2.Text = "Guardar"
        Button2.UseVisualStyleBackColor = False
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.ForeColor = Color.White
        Label11.Location = New Point(46, 131)
        Label11.Name = "Label11"
        Label11.Size = New Size(81, 15)
        Label11.TabIndex = 51
        Label11.Text = "Total a Cobrar"
        ' 
        ' totcob
        ' 
        totcob.BackColor = Color.Black
        totcob.Font = New Font("Microsoft Sans Serif", 21.75F, FontStyle.Bold)
        totcob.ForeColor = Color.Orange
        totcob.Location = New Point(46, 148)
        totcob.Name = "totcob"
        totcob.Size = New Size(306, 43)
        totcob.TabIndex = 50
        totcob.Text = "0"
        totcob.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.ForeColor = Color.White
        Label14.Location = New Point(46, 79)
        Label14.Name = "Label14"
        Label14.Size = New Size(87, 15)
        Label14.TabIndex = 49
        Label14.Text = "Forma de Pago"
        ' 
        ' fpvm
        ' 
        fpvm.FormattingEnabled = True
        fpvm.Location = New Point(46, 97)
        fpvm.Name = "fpvm"
        fpvm.Size = New Size(306, 23)
        fpvm.TabIndex = 48
        ' 
        ' tap
        ' 
        tap.Font = New Font("Microsoft Sans Serif", 21.75F, FontStyle.Bold)
        tap.Location = New Point(46, 30)
        tap.Name = "tap"
        tap.Size = New Size(306, 40)
        tap.TabIndex = 44
        tap.Text = "0"
        tap.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.ForeColor = Color.White
        Label13.Location = New Point(46, 12)
        Label13.Name = "Label13"
        Label13.Size = New Size(75, 15)
        Label13.TabIndex = 47
        Label13.Text = "Total a Pagar"
        ' 
        ' bpagos
        ' 
        bpagos.BackColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        bpagos.BackgroundImageLayout = ImageLayout.Center
        bpagos.FlatStyle = FlatStyle.Flat
        bpagos.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        bpagos.ForeColor = Color.White
        bpagos.Location = New Point(850, 521)
        bpagos.Name = "bpagos"
        bpagos.Size = New Size(121, 35)
        bpagos.TabIndex = 78
        bpagos.Text = "Realizar Pago"
        bpagos.UseVisualStyleBackColor = False
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.ForeColor = Color.White
        Label9.Location = New Point(530, 532)
        Label9.Name = "Label9"
        Label9.Size = New Size(71, 15)
        Label9.TabIndex = 77
        Label9.Text = "Total Venta :"
        ' 
        ' ven
        ' 
        ven.AutoSize = True
        ven.ForeColor = Color.Gold
        ven.Location = New Point(375, 102)
        ven.Name = "ven"
        ven.Size = New Size(57, 15)
        ven.TabIndex = 76
        ven.Text = "Vendedor"
        ' 
        ' totalv
        ' 
        totalv.BackColor = Color.Black
        totalv.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        totalv.ForeColor = Color.Chartreuse
        totalv.Location = New Point(601, 521)
        totalv.Name = "totalv"
        totalv.Size = New Size(219, 35)
        totalv.TabIndex = 46
        totalv.Text = "0"
        totalv.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.ForeColor = Color.White
        Label6.Location = New Point(828, 82)
        Label6.Name = "Label6"
        Label6.Size = New Size(82, 15)
        Label6.TabIndex = 75
        Label6.Text = "Fecha y Hora :"
        ' 
        ' Fecha
        ' 
        Fecha.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Fecha.ForeColor = Color.Gold
        Fecha.ImageAlign = ContentAlignment.BottomLeft
        Fecha.Location = New Point(765, 97)
        Fecha.Name = "Fecha"
        Fecha.Size = New Size(204, 20)
        Fecha.TabIndex = 74
        Fecha.Text = "20/01/1971  04:25:56 am"
        Fecha.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Venta
        ' 
        Venta.AutoSize = True
        Venta.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Venta.ForeColor = Color.White
        Venta.Location = New Point(445, 77)
        Venta.Name = "Venta"
        Venta.Size = New Size(18, 20)
        Venta.TabIndex = 73
        Venta.Text = "0"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Segoe UI", 11F)
        Label7.ForeColor = Color.White
        Label7.Location = New Point(375, 77)
        Label7.Name = "Label7"
        Label7.Size = New Size(74, 20)
        Label7.TabIndex = 72
        Label7.Text = "Venta Nº :"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.ForeColor = Color.White
        Label4.Location = New Point(1056, 22)
        Label4.Name = "Label4"
        Label4.Size = New Size(42, 15)
        Label4.TabIndex = 71
        Label4.Text = "Saldo :"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label10.ForeColor = Color.Yellow
        Label10.Location = New Point(977, 49)
        Label10.Name = "Label10"
        Label10.Size = New Size(63, 24)
        Label10.TabIndex = 70
        Label10.Text = "Pagos"
        ' 
        ' Dgvp
        ' 
        Dgvp.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Dgvp.Location = New Point(977, 77)
        Dgvp.Name = "Dgvp"
        Dgvp.ReadOnly = True
        Dgvp.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dgvp.Size = New Size(346, 435)
        Dgvp.TabIndex = 67
        ' 
        ' Dgvpro
        ' 
        Dgvpro.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Dgvpro.Location = New Point(375, 125)
        Dgvpro.Name = "Dgvpro"
        Dgvpro.ReadOnly = True
        Dgvpro.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dgvpro.Size = New Size(596, 387)
        Dgvpro.TabIndex = 66
        ' 
        ' Label5
        ' 
        Label5.BackColor = Color.Black
        Label5.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = Color.Chartreuse
        Label5.Location = New Point(1104, 13)
        Label5.Name = "Label5"
        Label5.Size = New Size(219, 35)
        Label5.TabIndex = 64
        Label5.Text = "0"
        Label5.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.ForeColor = Color.White
        Label8.Location = New Point(453, 22)
        Label8.Name = "Label8"
        Label8.Size = New Size(50, 15)
        Label8.TabIndex = 62
        Label8.Text = "Cliente :"
        ' 
        ' Cbclientes
        ' 
        Cbclientes.FormattingEnabled = True
        Cbclientes.Location = New Point(509, 19)
        Cbclientes.Name = "Cbclientes"
        Cbclientes.Size = New Size(341, 23)
        Cbclientes.TabIndex = 61
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = Color.Yellow
        Label1.Location = New Point(23, 50)
        Label1.Name = "Label1"
        Label1.Size = New Size(86, 24)
        Label1.TabIndex = 57
        Label1.Text = "Compras"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.DarkOrange
        Label2.Location = New Point(28, 13)
        Label2.Name = "Label2"
        Label2.Size = New Size(237, 29)
        Label2.TabIndex = 5
        Label2.Text = "Cuentas Corrientes"
        ' 
        ' DgvCli
        ' 
        DgvCli.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DgvCli.Location = New Point(23, 77)
        DgvCli.Name = "DgvCli"
        DgvCli.ReadOnly = True
        DgvCli.Size = New Size(346, 435)
        DgvCli.TabIndex = 4
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.ForeColor = Color.White
        Label3.Location = New Point(752, 502)
        Label3.Name = "Label3"
        Label3.Size = New Size(81, 15)
        Label3.TabIndex = 47
        Label3.Text = "Total de Venta"
        ' 
        ' Tcomp
        ' 
        Tcomp.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Tcomp.Location = New Point(113, 525)
        Tcomp.Name = "Tcomp"
        Tcomp.Size = New Size(256, 29)
        Tcomp.TabIndex = 80
        Tcomp.Text = "0"
        Tcomp.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.ForeColor = Color.White
        Label15.Location = New Point(23, 532)
        Label15.Name = "Label15"
        Label15.Size = New Size(84, 15)
        Label15.TabIndex = 81
        Label15.Text = "Total Compras"
        ' 
        ' Tpag
        ' 
        Tpag.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Tpag.Location = New Point(1059, 525)
        Tpag.Name = "Tpag"
        Tpag.Size = New Size(264, 29)
        Tpag.TabIndex = 82
        Tpag.Text = "0"
        Tpag.TextAlign = HorizontalAlignment.Center
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.ForeColor = Color.White
        Label16.Location = New Point(985, 532)
        Label16.Name = "Label16"
        Label16.Size = New Size(68, 15)
        Label16.TabIndex = 83
        Label16.Text = "Total Pagos"
        ' 
        ' Cuentas
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 594)
        Controls.Add(Panel1)
        FormBorderStyle = FormBorderStyle.None
        Name = "Cuentas"
        Text = "Cuentas"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        Panelpago.ResumeLayout(False)
        Panelpago.PerformLayout()
        CType(Dgvp, ComponentModel.ISupportInitialize).EndInit()
        CType(Dgvpro, ComponentModel.ISupportInitialize).EndInit()
        CType(DgvCli, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents DgvCli As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Cbclientes As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Dgvp As DataGridView
    Friend WithEvents Dgvpro As DataGridView
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ven As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Fecha As Label
    Friend WithEvents Venta As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents totalv As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents bpagos As Button
    Friend WithEvents Panelpago As Panel
    Friend WithEvents Label12 As Label
    Friend WithEvents Lsa As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents totcob As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents fpvm As ComboBox
    Friend WithEvents tap As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Tpag As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Tcomp As TextBox
    Friend WithEvents Label15 As Label
End Class
