<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Forma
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.trec = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.nuevaf = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.editarf = New System.Windows.Forms.Button()
        Me.cancelarf = New System.Windows.Forms.Button()
        Me.guardarf = New System.Windows.Forms.Button()
        Me.tforma = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(19, 13)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 24)
        Me.Label13.TabIndex = 361
        Me.Label13.Text = "Formas de Pago"
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.trec)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.nuevaf)
        Me.Panel3.Controls.Add(Me.DataGridView2)
        Me.Panel3.Controls.Add(Me.editarf)
        Me.Panel3.Controls.Add(Me.cancelarf)
        Me.Panel3.Controls.Add(Me.guardarf)
        Me.Panel3.Controls.Add(Me.tforma)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Location = New System.Drawing.Point(412, 106)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(567, 325)
        Me.Panel3.TabIndex = 362
        '
        'trec
        '
        Me.trec.Location = New System.Drawing.Point(322, 144)
        Me.trec.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.trec.Name = "trec"
        Me.trec.ReadOnly = True
        Me.trec.Size = New System.Drawing.Size(99, 23)
        Me.trec.TabIndex = 56
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(318, 122)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 15)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Recargo % :"
        '
        'nuevaf
        '
        Me.nuevaf.BackColor = System.Drawing.Color.Orange
        Me.nuevaf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.nuevaf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nuevaf.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.nuevaf.ForeColor = System.Drawing.Color.White
        Me.nuevaf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.nuevaf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.nuevaf.Location = New System.Drawing.Point(322, 182)
        Me.nuevaf.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nuevaf.Name = "nuevaf"
        Me.nuevaf.Size = New System.Drawing.Size(99, 32)
        Me.nuevaf.TabIndex = 334
        Me.nuevaf.Text = "Nueva"
        Me.nuevaf.UseVisualStyleBackColor = False
        '
        'DataGridView2
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.Location = New System.Drawing.Point(19, 47)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView2.Size = New System.Drawing.Size(284, 263)
        Me.DataGridView2.TabIndex = 333
        '
        'editarf
        '
        Me.editarf.BackColor = System.Drawing.Color.SteelBlue
        Me.editarf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.editarf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.editarf.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.editarf.ForeColor = System.Drawing.Color.White
        Me.editarf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.editarf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.editarf.Location = New System.Drawing.Point(450, 182)
        Me.editarf.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.editarf.Name = "editarf"
        Me.editarf.Size = New System.Drawing.Size(99, 32)
        Me.editarf.TabIndex = 113
        Me.editarf.Text = "Editar"
        Me.editarf.UseVisualStyleBackColor = False
        '
        'cancelarf
        '
        Me.cancelarf.BackColor = System.Drawing.Color.Red
        Me.cancelarf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cancelarf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cancelarf.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cancelarf.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.cancelarf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cancelarf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cancelarf.Location = New System.Drawing.Point(322, 182)
        Me.cancelarf.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cancelarf.Name = "cancelarf"
        Me.cancelarf.Size = New System.Drawing.Size(99, 32)
        Me.cancelarf.TabIndex = 111
        Me.cancelarf.Text = "Cancelar"
        Me.cancelarf.UseVisualStyleBackColor = False
        '
        'guardarf
        '
        Me.guardarf.BackColor = System.Drawing.Color.OliveDrab
        Me.guardarf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.guardarf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.guardarf.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.guardarf.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.guardarf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.guardarf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.guardarf.Location = New System.Drawing.Point(450, 182)
        Me.guardarf.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.guardarf.Name = "guardarf"
        Me.guardarf.Size = New System.Drawing.Size(99, 32)
        Me.guardarf.TabIndex = 109
        Me.guardarf.Text = "Guardar"
        Me.guardarf.UseVisualStyleBackColor = False
        '
        'tforma
        '
        Me.tforma.Location = New System.Drawing.Point(322, 92)
        Me.tforma.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tforma.MaxLength = 50
        Me.tforma.Name = "tforma"
        Me.tforma.ReadOnly = True
        Me.tforma.Size = New System.Drawing.Size(227, 23)
        Me.tforma.TabIndex = 54
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(318, 70)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 15)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "Forma de pago :"
        '
        'Forma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 590)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Forma"
        Me.Text = "Formas de Pago"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents trec As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nuevaf As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents editarf As System.Windows.Forms.Button
    Friend WithEvents cancelarf As System.Windows.Forms.Button
    Friend WithEvents guardarf As System.Windows.Forms.Button
    Friend WithEvents tforma As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
