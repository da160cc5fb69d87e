<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class verventas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(verventas))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Bimp = New System.Windows.Forms.Button()
        Me.ven = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.totalv = New System.Windows.Forms.Label()
        Me.fp = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Fecha = New System.Windows.Forms.Label()
        Me.Venta = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Dgvpro = New System.Windows.Forms.DataGridView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.total = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvvent = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout()
        CType(Me.Dgvpro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvvent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Bimp)
        Me.Panel1.Controls.Add(Me.ven)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.totalv)
        Me.Panel1.Controls.Add(Me.fp)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Fecha)
        Me.Panel1.Controls.Add(Me.Venta)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Dgvpro)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.total)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dgvvent)
        Me.Panel1.Location = New System.Drawing.Point(13, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1004, 498)
        Me.Panel1.TabIndex = 0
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
        Me.Bimp.Location = New System.Drawing.Point(643, 439)
        Me.Bimp.Name = "Bimp"
        Me.Bimp.Size = New System.Drawing.Size(112, 43)
        Me.Bimp.TabIndex = 62
        Me.Bimp.Text = "Imprimir"
        Me.Bimp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Bimp.UseVisualStyleBackColor = False
        '
        'ven
        '
        Me.ven.AutoSize = True
        Me.ven.ForeColor = System.Drawing.Color.Gold
        Me.ven.Location = New System.Drawing.Point(397, 39)
        Me.ven.Name = "ven"
        Me.ven.Size = New System.Drawing.Size(57, 15)
        Me.ven.TabIndex = 45
        Me.ven.Text = "Vendedor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(850, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 15)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Fecha y Hora :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(772, 421)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 15)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Total de Venta"
        '
        'totalv
        '
        Me.totalv.BackColor = System.Drawing.Color.Black
        Me.totalv.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.totalv.ForeColor = System.Drawing.Color.Chartreuse
        Me.totalv.Location = New System.Drawing.Point(772, 439)
        Me.totalv.Name = "totalv"
        Me.totalv.Size = New System.Drawing.Size(219, 43)
        Me.totalv.TabIndex = 42
        Me.totalv.Text = "0"
        Me.totalv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fp
        '
        Me.fp.AutoSize = True
        Me.fp.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fp.ForeColor = System.Drawing.Color.Yellow
        Me.fp.Location = New System.Drawing.Point(410, 455)
        Me.fp.Name = "fp"
        Me.fp.Size = New System.Drawing.Size(114, 20)
        Me.fp.TabIndex = 41
        Me.fp.Text = "Forma de Pago"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(410, 437)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 15)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Forma de Pago"
        '
        'Fecha
        '
        Me.Fecha.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fecha.ForeColor = System.Drawing.Color.Gold
        Me.Fecha.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Fecha.Location = New System.Drawing.Point(787, 34)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.Size = New System.Drawing.Size(204, 20)
        Me.Fecha.TabIndex = 39
        Me.Fecha.Text = "20/01/1971  04:25:56 am"
        Me.Fecha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Venta
        '
        Me.Venta.AutoSize = True
        Me.Venta.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venta.ForeColor = System.Drawing.Color.White
        Me.Venta.Location = New System.Drawing.Point(467, 14)
        Me.Venta.Name = "Venta"
        Me.Venta.Size = New System.Drawing.Size(18, 20)
        Me.Venta.TabIndex = 37
        Me.Venta.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(397, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Venta Nº :"
        '
        'Dgvpro
        '
        Me.Dgvpro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Dgvpro.Location = New System.Drawing.Point(397, 57)
        Me.Dgvpro.Name = "Dgvpro"
        Me.Dgvpro.Size = New System.Drawing.Size(594, 358)
        Me.Dgvpro.TabIndex = 35
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(11, 421)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 15)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Total de Ventas"
        '
        'total
        '
        Me.total.BackColor = System.Drawing.Color.Black
        Me.total.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold)
        Me.total.ForeColor = System.Drawing.Color.Chartreuse
        Me.total.Location = New System.Drawing.Point(11, 439)
        Me.total.Name = "total"
        Me.total.Size = New System.Drawing.Size(306, 43)
        Me.total.TabIndex = 33
        Me.total.Text = "0"
        Me.total.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label2.Location = New System.Drawing.Point(11, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 29)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Ventas"
        '
        'dgvvent
        '
        Me.dgvvent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvvent.Location = New System.Drawing.Point(11, 41)
        Me.dgvvent.Name = "dgvvent"
        Me.dgvvent.Size = New System.Drawing.Size(370, 374)
        Me.dgvvent.TabIndex = 0
        '
        'verventas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1025, 522)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "verventas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ver Ventas"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Dgvpro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvvent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents dgvvent As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Fecha As Label
    Friend WithEvents Venta As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Dgvpro As DataGridView
    Friend WithEvents Label11 As Label
    Friend WithEvents total As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents totalv As Label
    Friend WithEvents fp As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ven As Label
    Friend WithEvents Bimp As Button
End Class
