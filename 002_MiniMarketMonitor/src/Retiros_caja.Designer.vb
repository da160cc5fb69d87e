<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Retiros_caja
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.ven = New System.Windows.Forms.Label()
        Me.nuevo = New System.Windows.Forms.Button()
        Me.cancel = New System.Windows.Forms.Button()
        Me.guarda = New System.Windows.Forms.Button()
        Me.Total = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tot = New System.Windows.Forms.TextBox()
        Me.Cbpara = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.conc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Fecha = New System.Windows.Forms.TextBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Panel14.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(21, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 334
        Me.Label1.Text = "Retiros de Dinero"
        '
        'Panel14
        '
        Me.Panel14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel14.Controls.Add(Me.ven)
        Me.Panel14.Controls.Add(Me.nuevo)
        Me.Panel14.Controls.Add(Me.cancel)
        Me.Panel14.Controls.Add(Me.guarda)
        Me.Panel14.Controls.Add(Me.Total)
        Me.Panel14.Controls.Add(Me.Label2)
        Me.Panel14.Controls.Add(Me.Label5)
        Me.Panel14.Controls.Add(Me.tot)
        Me.Panel14.Controls.Add(Me.Cbpara)
        Me.Panel14.Controls.Add(Me.Label4)
        Me.Panel14.Controls.Add(Me.conc)
        Me.Panel14.Controls.Add(Me.Label3)
        Me.Panel14.Controls.Add(Me.Label67)
        Me.Panel14.Controls.Add(Me.Fecha)
        Me.Panel14.Controls.Add(Me.Label1)
        Me.Panel14.Controls.Add(Me.DataGridView2)
        Me.Panel14.Location = New System.Drawing.Point(166, 97)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1069, 359)
        Me.Panel14.TabIndex = 335
        '
        'ven
        '
        Me.ven.AutoSize = True
        Me.ven.BackColor = System.Drawing.Color.Transparent
        Me.ven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ven.ForeColor = System.Drawing.Color.Yellow
        Me.ven.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ven.Location = New System.Drawing.Point(553, 50)
        Me.ven.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ven.Name = "ven"
        Me.ven.Size = New System.Drawing.Size(32, 16)
        Me.ven.TabIndex = 348
        Me.ven.Text = "ven"
        '
        'nuevo
        '
        Me.nuevo.BackColor = System.Drawing.Color.Orange
        Me.nuevo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.nuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.nuevo.ForeColor = System.Drawing.Color.White
        Me.nuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nuevo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.nuevo.Location = New System.Drawing.Point(948, 314)
        Me.nuevo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nuevo.Name = "nuevo"
        Me.nuevo.Size = New System.Drawing.Size(99, 32)
        Me.nuevo.TabIndex = 347
        Me.nuevo.Text = "Nuevo"
        Me.nuevo.UseVisualStyleBackColor = False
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
        Me.cancel.Location = New System.Drawing.Point(826, 314)
        Me.cancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cancel.Name = "cancel"
        Me.cancel.Size = New System.Drawing.Size(99, 32)
        Me.cancel.TabIndex = 346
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
        Me.guarda.Location = New System.Drawing.Point(948, 314)
        Me.guarda.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.guarda.Name = "guarda"
        Me.guarda.Size = New System.Drawing.Size(99, 32)
        Me.guarda.TabIndex = 345
        Me.guarda.Text = "Guardar"
        Me.guarda.UseVisualStyleBackColor = False
        '
        'Total
        '
        Me.Total.BackColor = System.Drawing.Color.White
        Me.Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Total.Location = New System.Drawing.Point(355, 320)
        Me.Total.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Size = New System.Drawing.Size(180, 26)
        Me.Total.TabIndex = 300
        Me.Total.Text = "0"
        Me.Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(210, 323)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 20)
        Me.Label2.TabIndex = 343
        Me.Label2.Text = "Total de Retiros"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(864, 249)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 15)
        Me.Label5.TabIndex = 342
        Me.Label5.Text = "TOTAL  :"
        '
        'tot
        '
        Me.tot.BackColor = System.Drawing.Color.White
        Me.tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tot.Location = New System.Drawing.Point(867, 269)
        Me.tot.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tot.Name = "tot"
        Me.tot.Size = New System.Drawing.Size(180, 26)
        Me.tot.TabIndex = 342
        Me.tot.Text = "0"
        Me.tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cbpara
        '
        Me.Cbpara.FormattingEnabled = True
        Me.Cbpara.Location = New System.Drawing.Point(837, 86)
        Me.Cbpara.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Cbpara.Name = "Cbpara"
        Me.Cbpara.Size = New System.Drawing.Size(210, 23)
        Me.Cbpara.TabIndex = 338
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(790, 86)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 15)
        Me.Label4.TabIndex = 339
        Me.Label4.Text = "Para  :"
        '
        'conc
        '
        Me.conc.BackColor = System.Drawing.Color.White
        Me.conc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.conc.Location = New System.Drawing.Point(553, 133)
        Me.conc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.conc.Multiline = True
        Me.conc.Name = "conc"
        Me.conc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.conc.Size = New System.Drawing.Size(495, 111)
        Me.conc.TabIndex = 340
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(549, 112)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 15)
        Me.Label3.TabIndex = 337
        Me.Label3.Text = "Concepto  :"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(855, 50)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(47, 15)
        Me.Label67.TabIndex = 335
        Me.Label67.Text = "Fecha :"
        '
        'Fecha
        '
        Me.Fecha.BackColor = System.Drawing.Color.White
        Me.Fecha.Enabled = False
        Me.Fecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Fecha.Location = New System.Drawing.Point(912, 49)
        Me.Fecha.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Fecha.Size = New System.Drawing.Size(136, 22)
        Me.Fecha.TabIndex = 336
        Me.Fecha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(21, 53)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(514, 261)
        Me.DataGridView2.TabIndex = 331
        '
        'Retiros_caja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 590)
        Me.Controls.Add(Me.Panel14)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Retiros_caja"
        Me.Text = "Retiros_caja"
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents Label5 As Label
    Friend WithEvents tot As TextBox
    Friend WithEvents Cbpara As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents conc As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Fecha As TextBox
    Friend WithEvents Total As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents nuevo As Button
    Friend WithEvents cancel As Button
    Friend WithEvents guarda As Button
    Friend WithEvents ven As Label
End Class
