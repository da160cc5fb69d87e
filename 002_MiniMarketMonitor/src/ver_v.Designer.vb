<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ver_v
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ver_v))
        Panel1 = New Panel()
        buscar = New Button()
        Label3 = New Label()
        Label67 = New Label()
        DateTimePicker2 = New DateTimePicker()
        DateTimePicker1 = New DateTimePicker()
        Bimp = New Button()
        ven = New Label()
        Label5 = New Label()
        Label8 = New Label()
        totalv = New Label()
        fp = New Label()
        Label6 = New Label()
        Fecha = New Label()
        Venta = New Label()
        Label1 = New Label()
        Dgvpro = New DataGridView()
        Label11 = New Label()
        total = New Label()
        Label2 = New Label()
        dgvvent = New DataGridView()
        Panel1.SuspendLayout()
        CType(Dgvpro, ComponentModel.ISupportInitialize).BeginInit()
        CType(dgvvent, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel1.Controls.Add(buscar)
        Panel1.Controls.Add(Label3)
        Panel1.Controls.Add(Label67)
        Panel1.Controls.Add(DateTimePicker2)
        Panel1.Controls.Add(DateTimePicker1)
        Panel1.Controls.Add(Bimp)
        Panel1.Controls.Add(ven)
        Panel1.Controls.Add(Label5)
        Panel1.Controls.Add(Label8)
        Panel1.Controls.Add(totalv)
        Panel1.Controls.Add(fp)
        Panel1.Controls.Add(Label6)
        Panel1.Controls.Add(Fecha)
        Panel1.Controls.Add(Venta)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(Dgvpro)
        Panel1.Controls.Add(Label11)
        Panel1.Controls.Add(total)
        Panel1.Controls.Add(Label2)
        Panel1.Controls.Add(dgvvent)
        Panel1.Location = New Point(152, 12)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(1101, 578)
        Panel1.TabIndex = 1
        ' 
        ' buscar
        ' 
        buscar.BackColor = Color.DarkGray
        buscar.BackgroundImageLayout = ImageLayout.None
        buscar.FlatStyle = FlatStyle.Flat
        buscar.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        buscar.ForeColor = SystemColors.ButtonFace
        buscar.Image = CType(resources.GetObject("buscar.Image"), Image)
        buscar.ImeMode = ImeMode.NoControl
        buscar.Location = New Point(252, 62)
        buscar.Margin = New Padding(4, 3, 4, 3)
        buscar.Name = "buscar"
        buscar.Size = New Size(72, 53)
        buscar.TabIndex = 373
        buscar.UseVisualStyleBackColor = False
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(15, 94)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(45, 15)
        Label3.TabIndex = 372
        Label3.Text = "Hasta :"
        ' 
        ' Label67
        ' 
        Label67.AutoSize = True
        Label67.Font = New Font("Microsoft Sans Serif", 9F)
        Label67.ForeColor = Color.White
        Label67.ImeMode = ImeMode.NoControl
        Label67.Location = New Point(12, 62)
        Label67.Margin = New Padding(4, 0, 4, 0)
        Label67.Name = "Label67"
        Label67.Size = New Size(49, 15)
        Label67.TabIndex = 371
        Label67.Text = "Desde :"
        ' 
        ' DateTimePicker2
        ' 
        DateTimePicker2.Format = DateTimePickerFormat.Short
        DateTimePicker2.Location = New Point(74, 92)
        DateTimePicker2.Margin = New Padding(4, 3, 4, 3)
        DateTimePicker2.MinDate = New Date(2020, 1, 1, 23, 59, 0, 0)
        DateTimePicker2.Name = "DateTimePicker2"
        DateTimePicker2.Size = New Size(170, 23)
        DateTimePicker2.TabIndex = 370
        ' 
        ' DateTimePicker1
        ' 
        DateTimePicker1.Format = DateTimePickerFormat.Short
        DateTimePicker1.Location = New Point(74, 62)
        DateTimePicker1.Margin = New Padding(4, 3, 4, 3)
        DateTimePicker1.MinDate = New Date(2020, 1, 1, 23, 59, 0, 0)
        DateTimePicker1.Name = "DateTimePicker1"
        DateTimePicker1.Size = New Size(170, 23)
        DateTimePicker1.TabIndex = 369
        DateTimePicker1.Value = New Date(2023, 4, 24, 23, 59, 59, 0)
        ' 
        ' Bimp
        ' 
        Bimp.BackColor = Color.DarkGray
        Bimp.BackgroundImageLayout = ImageLayout.Center
        Bimp.FlatStyle = FlatStyle.Flat
        Bimp.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Bimp.ForeColor = Color.White
        Bimp.Image = CType(resources.GetObject("Bimp.Image"), Image)
        Bimp.ImageAlign = ContentAlignment.MiddleLeft
        Bimp.Location = New Point(737, 521)
        Bimp.Name = "Bimp"
        Bimp.Size = New Size(112, 43)
        Bimp.TabIndex = 62
        Bimp.Text = "Imprimir"
        Bimp.TextAlign = ContentAlignment.MiddleRight
        Bimp.UseVisualStyleBackColor = False
        ' 
        ' ven
        ' 
        ven.AutoSize = True
        ven.ForeColor = Color.Gold
        ven.Location = New Point(491, 124)
        ven.Name = "ven"
        ven.Size = New Size(57, 15)
        ven.TabIndex = 45
        ven.Text = "Vendedor"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.ForeColor = Color.White
        Label5.Location = New Point(944, 104)
        Label5.Name = "Label5"
        Label5.Size = New Size(82, 15)
        Label5.TabIndex = 44
        Label5.Text = "Fecha y Hora :"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.ForeColor = Color.White
        Label8.Location = New Point(866, 506)
        Label8.Name = "Label8"
        Label8.Size = New Size(81, 15)
        Label8.TabIndex = 43
        Label8.Text = "Total de Venta"
        ' 
        ' totalv
        ' 
        totalv.BackColor = Color.Black
        totalv.Font = New Font("Microsoft Sans Serif", 21.75F, FontStyle.Bold)
        totalv.ForeColor = Color.Chartreuse
        totalv.Location = New Point(866, 521)
        totalv.Name = "totalv"
        totalv.Size = New Size(219, 43)
        totalv.TabIndex = 42
        totalv.Text = "0"
        totalv.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' fp
        ' 
        fp.AutoSize = True
        fp.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        fp.ForeColor = Color.Yellow
        fp.Location = New Point(504, 537)
        fp.Name = "fp"
        fp.Size = New Size(114, 20)
        fp.TabIndex = 41
        fp.Text = "Forma de Pago"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.ForeColor = Color.White
        Label6.Location = New Point(504, 522)
        Label6.Name = "Label6"
        Label6.Size = New Size(87, 15)
        Label6.TabIndex = 40
        Label6.Text = "Forma de Pago"
        ' 
        ' Fecha
        ' 
        Fecha.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Fecha.ForeColor = Color.Gold
        Fecha.ImageAlign = ContentAlignment.BottomLeft
        Fecha.Location = New Point(881, 119)
        Fecha.Name = "Fecha"
        Fecha.Size = New Size(204, 20)
        Fecha.TabIndex = 39
        Fecha.Text = "20/01/1971  04:25:56 am"
        Fecha.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Venta
        ' 
        Venta.AutoSize = True
        Venta.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Venta.ForeColor = Color.White
        Venta.Location = New Point(561, 99)
        Venta.Name = "Venta"
        Venta.Size = New Size(18, 20)
        Venta.TabIndex = 37
        Venta.Text = "0"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Segoe UI", 11F)
        Label1.ForeColor = Color.White
        Label1.Location = New Point(491, 99)
        Label1.Name = "Label1"
        Label1.Size = New Size(74, 20)
        Label1.TabIndex = 36
        Label1.Text = "Venta Nº :"
        ' 
        ' Dgvpro
        ' 
        Dgvpro.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Dgvpro.Location = New Point(491, 142)
        Dgvpro.Name = "Dgvpro"
        Dgvpro.Size = New Size(594, 358)
        Dgvpro.TabIndex = 35
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.ForeColor = Color.White
        Label11.Location = New Point(383, 506)
        Label11.Name = "Label11"
        Label11.Size = New Size(86, 15)
        Label11.TabIndex = 34
        Label11.Text = "Total de Ventas"
        ' 
        ' total
        ' 
        total.BackColor = Color.Black
        total.Font = New Font("Microsoft Sans Serif", 21.75F, FontStyle.Bold)
        total.ForeColor = Color.Chartreuse
        total.Location = New Point(166, 521)
        total.Name = "total"
        total.Size = New Size(306, 43)
        total.TabIndex = 33
        total.Text = "0"
        total.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.DarkOrange
        Label2.Location = New Point(22, 13)
        Label2.Name = "Label2"
        Label2.Size = New Size(263, 29)
        Label2.TabIndex = 3
        Label2.Text = "Estadística de Ventas"
        ' 
        ' dgvvent
        ' 
        dgvvent.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvvent.Location = New Point(13, 126)
        dgvvent.Name = "dgvvent"
        dgvvent.Size = New Size(459, 374)
        dgvvent.TabIndex = 0
        ' 
        ' ver_v
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 620)
        Controls.Add(Panel1)
        FormBorderStyle = FormBorderStyle.None
        Name = "ver_v"
        Text = "ver_v"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        CType(Dgvpro, ComponentModel.ISupportInitialize).EndInit()
        CType(dgvvent, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Bimp As Button
    Friend WithEvents ven As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents totalv As Label
    Friend WithEvents fp As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Fecha As Label
    Friend WithEvents Venta As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Dgvpro As DataGridView
    Friend WithEvents Label11 As Label
    Friend WithEvents total As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents dgvvent As DataGridView
    Friend WithEvents buscar As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker
End Class
