<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Login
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Login))
        PictureBox2 = New PictureBox()
        Panel1 = New Panel()
        PictureBox5 = New PictureBox()
        Label1 = New Label()
        entrar = New Button()
        CheckBox1 = New CheckBox()
        passtxt = New TextBox()
        TextBox4 = New TextBox()
        usertxt = New TextBox()
        TextBox1 = New TextBox()
        PictureBox3 = New PictureBox()
        Label2 = New Label()
        PictureBox4 = New PictureBox()
        PictureBox1 = New PictureBox()
        BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
        Panel1.SuspendLayout()
        CType(PictureBox5, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' PictureBox2
        ' 
        PictureBox2.Location = New Point(0, 0)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New Size(100, 50)
        PictureBox2.TabIndex = 3
        PictureBox2.TabStop = False
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(42), CByte(52), CByte(93))
        Panel1.Controls.Add(PictureBox5)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(entrar)
        Panel1.Controls.Add(CheckBox1)
        Panel1.Controls.Add(passtxt)
        Panel1.Controls.Add(TextBox4)
        Panel1.Controls.Add(usertxt)
        Panel1.Controls.Add(TextBox1)
        Panel1.Controls.Add(PictureBox3)
        Panel1.Controls.Add(Label2)
        Panel1.Location = New Point(225, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(248, 250)
        Panel1.TabIndex = 2
        ' 
        ' PictureBox5
        ' 
        PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), Image)
        PictureBox5.Location = New Point(46, 118)
        PictureBox5.Name = "PictureBox5"
        PictureBox5.Size = New Size(30, 35)
        PictureBox5.TabIndex = 13
        PictureBox5.TabStop = False
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9F)
        Label1.ForeColor = Color.Yellow
        Label1.Location = New Point(76, 58)
        Label1.Name = "Label1"
        Label1.Size = New Size(102, 15)
        Label1.TabIndex = 10
        Label1.Text = "Datos Incorrectos"
        ' 
        ' entrar
        ' 
        entrar.BackColor = Color.Gray
        entrar.FlatStyle = FlatStyle.Flat
        entrar.ForeColor = Color.White
        entrar.Location = New Point(89, 204)
        entrar.Name = "entrar"
        entrar.Size = New Size(75, 23)
        entrar.TabIndex = 9
        entrar.Text = "Acceder"
        entrar.UseVisualStyleBackColor = False
        ' 
        ' CheckBox1
        ' 
        CheckBox1.AutoSize = True
        CheckBox1.ForeColor = Color.Transparent
        CheckBox1.Location = New Point(61, 166)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(130, 19)
        CheckBox1.TabIndex = 8
        CheckBox1.Text = "Mostrar Contraseña"
        CheckBox1.UseVisualStyleBackColor = True
        ' 
        ' passtxt
        ' 
        passtxt.BackColor = Color.FromArgb(CByte(42), CByte(52), CByte(93))
        passtxt.BorderStyle = BorderStyle.None
        passtxt.Cursor = Cursors.IBeam
        passtxt.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        passtxt.ForeColor = Color.Silver
        passtxt.Location = New Point(84, 130)
        passtxt.Name = "passtxt"
        passtxt.Size = New Size(96, 13)
        passtxt.TabIndex = 7
        passtxt.Text = "Password"
        passtxt.UseSystemPasswordChar = True
        ' 
        ' TextBox4
        ' 
        TextBox4.BackColor = Color.FromArgb(CByte(42), CByte(52), CByte(93))
        TextBox4.BorderStyle = BorderStyle.None
        TextBox4.Cursor = Cursors.IBeam
        TextBox4.Enabled = False
        TextBox4.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox4.ForeColor = Color.Silver
        TextBox4.Location = New Point(80, 133)
        TextBox4.Name = "TextBox4"
        TextBox4.ReadOnly = True
        TextBox4.Size = New Size(100, 13)
        TextBox4.TabIndex = 6
        TextBox4.Text = "________________________"
        ' 
        ' usertxt
        ' 
        usertxt.BackColor = Color.FromArgb(CByte(42), CByte(52), CByte(93))
        usertxt.BorderStyle = BorderStyle.None
        usertxt.Cursor = Cursors.IBeam
        usertxt.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        usertxt.ForeColor = Color.Silver
        usertxt.Location = New Point(85, 94)
        usertxt.Name = "usertxt"
        usertxt.Size = New Size(95, 13)
        usertxt.TabIndex = 4
        usertxt.Text = "Usuario"
        ' 
        ' TextBox1
        ' 
        TextBox1.BackColor = Color.FromArgb(CByte(42), CByte(52), CByte(93))
        TextBox1.BorderStyle = BorderStyle.None
        TextBox1.Cursor = Cursors.IBeam
        TextBox1.Enabled = False
        TextBox1.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox1.ForeColor = Color.Silver
        TextBox1.Location = New Point(79, 99)
        TextBox1.Name = "TextBox1"
        TextBox1.ReadOnly = True
        TextBox1.Size = New Size(100, 13)
        TextBox1.TabIndex = 3
        TextBox1.Text = "________________________"
        ' 
        ' PictureBox3
        ' 
        PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), Image)
        PictureBox3.Location = New Point(42, 81)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New Size(37, 35)
        PictureBox3.TabIndex = 12
        PictureBox3.TabStop = False
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 15.75F)
        Label2.ForeColor = Color.Silver
        Label2.Location = New Point(94, 30)
        Label2.Name = "Label2"
        Label2.Size = New Size(65, 25)
        Label2.TabIndex = 1
        Label2.Text = "Login"
        ' 
        ' PictureBox4
        ' 
        PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), Image)
        PictureBox4.Location = New Point(-16, 58)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New Size(270, 204)
        PictureBox4.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox4.TabIndex = 11
        PictureBox4.TabStop = False
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(0, 0)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(225, 55)
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.TabIndex = 0
        PictureBox1.TabStop = False
        ' 
        ' Login
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.Black
        ClientSize = New Size(473, 250)
        Controls.Add(PictureBox1)
        Controls.Add(Panel1)
        Controls.Add(PictureBox2)
        Controls.Add(PictureBox4)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "Login"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Dorsavia - Login"
        CType(PictureBox2, ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        CType(PictureBox5, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox3, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox4, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents usertxt As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents passtxt As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents entrar As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
