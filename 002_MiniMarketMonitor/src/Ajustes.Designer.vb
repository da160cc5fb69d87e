<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Ajustes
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.noprint = New System.Windows.Forms.RadioButton()
        Me.siprint = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.noblz = New System.Windows.Forms.RadioButton()
        Me.siblz = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.nomail = New System.Windows.Forms.RadioButton()
        Me.simail = New System.Windows.Forms.RadioButton()
        Me.guarda1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.R80 = New System.Windows.Forms.RadioButton()
        Me.R58 = New System.Windows.Forms.RadioButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBoxNombre = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.guarda1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(27, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(855, 316)
        Me.Panel1.TabIndex = 16
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.noprint)
        Me.GroupBox4.Controls.Add(Me.siprint)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(16, 86)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(411, 55)
        Me.GroupBox4.TabIndex = 117
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Utilizar Impresora de ticket :"
        '
        'noprint
        '
        Me.noprint.AutoSize = True
        Me.noprint.Location = New System.Drawing.Point(228, 22)
        Me.noprint.Name = "noprint"
        Me.noprint.Size = New System.Drawing.Size(138, 19)
        Me.noprint.TabIndex = 1
        Me.noprint.TabStop = True
        Me.noprint.Text = "No, utilizar Impresora"
        Me.noprint.UseVisualStyleBackColor = True
        '
        'siprint
        '
        Me.siprint.AutoSize = True
        Me.siprint.Location = New System.Drawing.Point(17, 22)
        Me.siprint.Name = "siprint"
        Me.siprint.Size = New System.Drawing.Size(131, 19)
        Me.siprint.TabIndex = 0
        Me.siprint.TabStop = True
        Me.siprint.Text = "SI, utilizar Impresora"
        Me.siprint.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.noblz)
        Me.GroupBox3.Controls.Add(Me.siblz)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(440, 22)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(396, 55)
        Me.GroupBox3.TabIndex = 116
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Utilizar Balanza :"
        '
        'noblz
        '
        Me.noblz.AutoSize = True
        Me.noblz.Location = New System.Drawing.Point(228, 22)
        Me.noblz.Name = "noblz"
        Me.noblz.Size = New System.Drawing.Size(125, 19)
        Me.noblz.TabIndex = 1
        Me.noblz.TabStop = True
        Me.noblz.Text = "No, utilizar balanza"
        Me.noblz.UseVisualStyleBackColor = True
        '
        'siblz
        '
        Me.siblz.AutoSize = True
        Me.siblz.Location = New System.Drawing.Point(17, 22)
        Me.siblz.Name = "siblz"
        Me.siblz.Size = New System.Drawing.Size(118, 19)
        Me.siblz.TabIndex = 0
        Me.siblz.TabStop = True
        Me.siblz.Text = "SI, utilizar balanza"
        Me.siblz.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nomail)
        Me.GroupBox2.Controls.Add(Me.simail)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(16, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(411, 55)
        Me.GroupBox2.TabIndex = 115
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Enviar Mail al cerrar Caja :"
        '
        'nomail
        '
        Me.nomail.AutoSize = True
        Me.nomail.Location = New System.Drawing.Point(225, 22)
        Me.nomail.Name = "nomail"
        Me.nomail.Size = New System.Drawing.Size(176, 19)
        Me.nomail.TabIndex = 1
        Me.nomail.TabStop = True
        Me.nomail.Text = "NO, Enviar Mail al cerrar caja"
        Me.nomail.UseVisualStyleBackColor = True
        '
        'simail
        '
        Me.simail.AutoSize = True
        Me.simail.Location = New System.Drawing.Point(17, 22)
        Me.simail.Name = "simail"
        Me.simail.Size = New System.Drawing.Size(167, 19)
        Me.simail.TabIndex = 0
        Me.simail.TabStop = True
        Me.simail.Text = "SI, Enviar Mail al cerrar caja"
        Me.simail.UseVisualStyleBackColor = True
        '
        'guarda1
        '
        Me.guarda1.BackColor = System.Drawing.Color.DarkOrange
        Me.guarda1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.guarda1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.guarda1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.guarda1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.guarda1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.guarda1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.guarda1.Location = New System.Drawing.Point(448, 258)
        Me.guarda1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.guarda1.Name = "guarda1"
        Me.guarda1.Size = New System.Drawing.Size(388, 32)
        Me.guarda1.TabIndex = 110
        Me.guarda1.Text = "Guardar Configuración"
        Me.guarda1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(3, 147)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(438, 148)
        Me.Panel2.TabIndex = 19
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.R80)
        Me.GroupBox1.Controls.Add(Me.R58)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Gold
        Me.GroupBox1.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 133)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Impresión Ventas"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(62, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(257, 19)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "Seleccione la impresora que va a utilizar :"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(62, 89)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(293, 25)
        Me.ComboBox1.TabIndex = 24
        '
        'R80
        '
        Me.R80.AutoSize = True
        Me.R80.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.R80.ForeColor = System.Drawing.Color.White
        Me.R80.Location = New System.Drawing.Point(224, 25)
        Me.R80.Name = "R80"
        Me.R80.Size = New System.Drawing.Size(172, 23)
        Me.R80.TabIndex = 23
        Me.R80.TabStop = True
        Me.R80.Text = "Impresora Ticket 80mm"
        Me.R80.UseVisualStyleBackColor = True
        '
        'R58
        '
        Me.R58.AutoSize = True
        Me.R58.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.R58.ForeColor = System.Drawing.Color.White
        Me.R58.Location = New System.Drawing.Point(17, 25)
        Me.R58.Name = "R58"
        Me.R58.Size = New System.Drawing.Size(172, 23)
        Me.R58.TabIndex = 22
        Me.R58.TabStop = True
        Me.R58.Text = "Impresora Ticket 58mm"
        Me.R58.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(340, 204)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(81, 23)
        Me.Button2.TabIndex = 115
        Me.Button2.Text = "Seleccionar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(73, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(186, 15)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "Logo Ticket  (solo imagenes png):"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.OliveDrab
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(73, 233)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(348, 32)
        Me.Button1.TabIndex = 113
        Me.Button1.Text = "Guardar Logo"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TextBoxNombre
        '
        Me.TextBoxNombre.Location = New System.Drawing.Point(73, 204)
        Me.TextBoxNombre.Name = "TextBoxNombre"
        Me.TextBoxNombre.Size = New System.Drawing.Size(264, 23)
        Me.TextBoxNombre.TabIndex = 112
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(35, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(421, 170)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 111
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.TextBoxNombre)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Location = New System.Drawing.Point(184, 104)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(495, 284)
        Me.Panel3.TabIndex = 17
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(243, 21)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(919, 541)
        Me.TabControl1.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(911, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ajustes del Sistema"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(911, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Logo"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox5)
        Me.Panel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Panel4.ForeColor = System.Drawing.Color.White
        Me.Panel4.Location = New System.Drawing.Point(440, 83)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(415, 106)
        Me.Panel4.TabIndex = 21
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.ComboBox2)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Gold
        Me.GroupBox5.Location = New System.Drawing.Point(7, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(389, 87)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Prefijo de Balanza"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(214, 19)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "Seleccione el prefijo de la balanza "
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(15, 50)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(293, 25)
        Me.ComboBox2.TabIndex = 24
        '
        'Ajustes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 590)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Ajustes"
        Me.Text = "Ajustes"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents R58 As RadioButton
    Friend WithEvents R80 As RadioButton
    Friend WithEvents guarda1 As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBoxNombre As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents simail As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents noblz As RadioButton
    Friend WithEvents siblz As RadioButton
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents noprint As RadioButton
    Friend WithEvents siprint As RadioButton
    Friend WithEvents nomail As RadioButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents ComboBox2 As ComboBox
End Class
