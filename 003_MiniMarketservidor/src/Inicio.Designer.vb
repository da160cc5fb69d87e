<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Inicio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Inicio))
        Panel1 = New Panel()
        PictureBox1 = New PictureBox()
        Label1 = New Label()
        TabControl1 = New TabControl()
        TabPage1 = New TabPage()
        Panel2 = New Panel()
        Label10 = New Label()
        editar = New Button()
        email = New TextBox()
        Label7 = New Label()
        fiscal = New TextBox()
        Label5 = New Label()
        ciu = New TextBox()
        Label3 = New Label()
        dire = New TextBox()
        Label8 = New Label()
        nom = New TextBox()
        Label9 = New Label()
        Label2 = New Label()
        TabPage2 = New TabPage()
        Panel3 = New Panel()
        TextBox2 = New TextBox()
        Label12 = New Label()
        ususario = New TextBox()
        Label13 = New Label()
        TextBox1 = New TextBox()
        Label14 = New Label()
        ciudad = New TextBox()
        Label15 = New Label()
        direccion = New TextBox()
        Label16 = New Label()
        telfono = New TextBox()
        Label17 = New Label()
        Nombre = New TextBox()
        Label18 = New Label()
        Label11 = New Label()
        Button1 = New Button()
        TabPage3 = New TabPage()
        Label24 = New Label()
        Label25 = New Label()
        Label26 = New Label()
        Label29 = New Label()
        Label30 = New Label()
        Label19 = New Label()
        Label20 = New Label()
        Label21 = New Label()
        Label22 = New Label()
        Label23 = New Label()
        Button2 = New Button()
        Label27 = New Label()
        Label28 = New Label()
        Panel1.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        Panel2.SuspendLayout()
        TabPage2.SuspendLayout()
        Panel3.SuspendLayout()
        TabPage3.SuspendLayout()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.Black
        Panel1.Controls.Add(PictureBox1)
        Panel1.Location = New Point(-1, -1)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(223, 594)
        Panel1.TabIndex = 0
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(0, 3)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(221, 62)
        PictureBox1.TabIndex = 1
        PictureBox1.TabStop = False
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Segoe UI", 21.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.Location = New Point(422, 87)
        Label1.Name = "Label1"
        Label1.Size = New Size(317, 40)
        Label1.TabIndex = 1
        Label1.Text = "Gracias por elegirnos!"
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Location = New Point(216, -25)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(1163, 638)
        TabControl1.TabIndex = 2
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(Panel2)
        TabPage1.Controls.Add(Label1)
        TabPage1.Controls.Add(Label2)
        TabPage1.Location = New Point(4, 24)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(3)
        TabPage1.Size = New Size(1155, 610)
        TabPage1.TabIndex = 0
        TabPage1.Text = "TabPage1"
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' Panel2
        ' 
        Panel2.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel2.Controls.Add(Label10)
        Panel2.Controls.Add(editar)
        Panel2.Controls.Add(email)
        Panel2.Controls.Add(Label7)
        Panel2.Controls.Add(fiscal)
        Panel2.Controls.Add(Label5)
        Panel2.Controls.Add(ciu)
        Panel2.Controls.Add(Label3)
        Panel2.Controls.Add(dire)
        Panel2.Controls.Add(Label8)
        Panel2.Controls.Add(nom)
        Panel2.Controls.Add(Label9)
        Panel2.Location = New Point(323, 154)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(531, 326)
        Panel2.TabIndex = 2
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label10.ForeColor = Color.DarkOrange
        Label10.Location = New Point(53, 12)
        Label10.Name = "Label10"
        Label10.Size = New Size(145, 24)
        Label10.TabIndex = 115
        Label10.Text = "Datos Fiscales"
        ' 
        ' editar
        ' 
        editar.BackColor = Color.DarkOrange
        editar.BackgroundImageLayout = ImageLayout.None
        editar.FlatStyle = FlatStyle.Flat
        editar.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        editar.ForeColor = Color.White
        editar.ImageAlign = ContentAlignment.MiddleLeft
        editar.ImeMode = ImeMode.NoControl
        editar.Location = New Point(374, 279)
        editar.Margin = New Padding(4, 3, 4, 3)
        editar.Name = "editar"
        editar.Size = New Size(99, 32)
        editar.TabIndex = 114
        editar.Text = "Siguiente"
        editar.UseVisualStyleBackColor = False
        ' 
        ' email
        ' 
        email.Location = New Point(56, 241)
        email.Margin = New Padding(4, 3, 4, 3)
        email.Name = "email"
        email.Size = New Size(417, 23)
        email.TabIndex = 79
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Microsoft Sans Serif", 9F)
        Label7.ForeColor = Color.White
        Label7.ImeMode = ImeMode.NoControl
        Label7.Location = New Point(53, 223)
        Label7.Margin = New Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New Size(284, 15)
        Label7.TabIndex = 78
        Label7.Text = "Email : (a este correo se envian los cierres de caja)"
        ' 
        ' fiscal
        ' 
        fiscal.Location = New Point(56, 196)
        fiscal.Margin = New Padding(4, 3, 4, 3)
        fiscal.Name = "fiscal"
        fiscal.Size = New Size(417, 23)
        fiscal.TabIndex = 76
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Microsoft Sans Serif", 9F)
        Label5.ForeColor = Color.White
        Label5.ImeMode = ImeMode.NoControl
        Label5.Location = New Point(53, 178)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(131, 15)
        Label5.TabIndex = 75
        Label5.Text = "Situación Fiscal y Cuit :"
        ' 
        ' ciu
        ' 
        ciu.Location = New Point(56, 155)
        ciu.Margin = New Padding(4, 3, 4, 3)
        ciu.Name = "ciu"
        ciu.Size = New Size(417, 23)
        ciu.TabIndex = 72
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(53, 137)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(113, 15)
        Label3.TabIndex = 71
        Label3.Text = "Ciudad y Provincia :"
        ' 
        ' dire
        ' 
        dire.Location = New Point(56, 110)
        dire.Margin = New Padding(4, 3, 4, 3)
        dire.Name = "dire"
        dire.Size = New Size(417, 23)
        dire.TabIndex = 70
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Microsoft Sans Serif", 9F)
        Label8.ForeColor = Color.White
        Label8.ImeMode = ImeMode.NoControl
        Label8.Location = New Point(53, 92)
        Label8.Margin = New Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New Size(100, 15)
        Label8.TabIndex = 69
        Label8.Text = "Dirección Fiscal :"
        ' 
        ' nom
        ' 
        nom.Location = New Point(56, 65)
        nom.Margin = New Padding(4, 3, 4, 3)
        nom.Name = "nom"
        nom.Size = New Size(417, 23)
        nom.TabIndex = 68
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Microsoft Sans Serif", 9F)
        Label9.ForeColor = Color.White
        Label9.ImeMode = ImeMode.NoControl
        Label9.Location = New Point(53, 47)
        Label9.Margin = New Padding(4, 0, 4, 0)
        Label9.Name = "Label9"
        Label9.Size = New Size(93, 15)
        Label9.TabIndex = 67
        Label9.Text = "Nombre Fiscal :"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Segoe UI Semibold", 12F, CType((FontStyle.Bold Or FontStyle.Italic), FontStyle))
        Label2.ForeColor = Color.Teal
        Label2.Location = New Point(398, 124)
        Label2.Name = "Label2"
        Label2.Size = New Size(364, 21)
        Label2.TabIndex = 3
        Label2.Text = "Vamos a comenzar a configurar su nuevo sistema"
        ' 
        ' TabPage2
        ' 
        TabPage2.Controls.Add(Panel3)
        TabPage2.Location = New Point(4, 24)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(3)
        TabPage2.Size = New Size(1155, 610)
        TabPage2.TabIndex = 1
        TabPage2.Text = "TabPage2"
        TabPage2.UseVisualStyleBackColor = True
        ' 
        ' Panel3
        ' 
        Panel3.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel3.Controls.Add(TextBox2)
        Panel3.Controls.Add(Label12)
        Panel3.Controls.Add(ususario)
        Panel3.Controls.Add(Label13)
        Panel3.Controls.Add(TextBox1)
        Panel3.Controls.Add(Label14)
        Panel3.Controls.Add(ciudad)
        Panel3.Controls.Add(Label15)
        Panel3.Controls.Add(direccion)
        Panel3.Controls.Add(Label16)
        Panel3.Controls.Add(telfono)
        Panel3.Controls.Add(Label17)
        Panel3.Controls.Add(Nombre)
        Panel3.Controls.Add(Label18)
        Panel3.Controls.Add(Label11)
        Panel3.Controls.Add(Button1)
        Panel3.Location = New Point(318, 141)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(546, 319)
        Panel3.TabIndex = 3
        ' 
        ' TextBox2
        ' 
        TextBox2.Location = New Point(354, 222)
        TextBox2.Margin = New Padding(4, 3, 4, 3)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New Size(146, 23)
        TextBox2.TabIndex = 393
        TextBox2.UseSystemPasswordChar = True
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Font = New Font("Microsoft Sans Serif", 9F)
        Label12.ForeColor = Color.White
        Label12.ImeMode = ImeMode.NoControl
        Label12.Location = New Point(350, 204)
        Label12.Margin = New Padding(4, 0, 4, 0)
        Label12.Name = "Label12"
        Label12.Size = New Size(110, 15)
        Label12.TabIndex = 392
        Label12.Text = "Contraseña o  Pin :"
        ' 
        ' ususario
        ' 
        ususario.Location = New Point(34, 222)
        ususario.Margin = New Padding(4, 3, 4, 3)
        ususario.Name = "ususario"
        ususario.Size = New Size(312, 23)
        ususario.TabIndex = 391
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Font = New Font("Microsoft Sans Serif", 9F)
        Label13.ForeColor = Color.White
        Label13.ImeMode = ImeMode.NoControl
        Label13.Location = New Point(30, 204)
        Label13.Margin = New Padding(4, 0, 4, 0)
        Label13.Name = "Label13"
        Label13.Size = New Size(200, 15)
        Label13.TabIndex = 390
        Label13.Text = "Usuario (Para ingresar al sistema) :"
        ' 
        ' TextBox1
        ' 
        TextBox1.Location = New Point(34, 175)
        TextBox1.Margin = New Padding(4, 3, 4, 3)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(466, 23)
        TextBox1.TabIndex = 389
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Font = New Font("Microsoft Sans Serif", 9F)
        Label14.ForeColor = Color.White
        Label14.ImeMode = ImeMode.NoControl
        Label14.Location = New Point(30, 158)
        Label14.Margin = New Padding(4, 0, 4, 0)
        Label14.Name = "Label14"
        Label14.Size = New Size(45, 15)
        Label14.TabIndex = 388
        Label14.Text = "Email :"
        ' 
        ' ciudad
        ' 
        ciudad.Location = New Point(354, 129)
        ciudad.Margin = New Padding(4, 3, 4, 3)
        ciudad.Name = "ciudad"
        ciudad.Size = New Size(146, 23)
        ciudad.TabIndex = 387
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Font = New Font("Microsoft Sans Serif", 9F)
        Label15.ForeColor = Color.White
        Label15.ImeMode = ImeMode.NoControl
        Label15.Location = New Point(350, 112)
        Label15.Margin = New Padding(4, 0, 4, 0)
        Label15.Name = "Label15"
        Label15.Size = New Size(52, 15)
        Label15.TabIndex = 386
        Label15.Text = "Ciudad :"
        ' 
        ' direccion
        ' 
        direccion.Location = New Point(34, 129)
        direccion.Margin = New Padding(4, 3, 4, 3)
        direccion.Name = "direccion"
        direccion.Size = New Size(312, 23)
        direccion.TabIndex = 385
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Font = New Font("Microsoft Sans Serif", 9F)
        Label16.ForeColor = Color.White
        Label16.ImeMode = ImeMode.NoControl
        Label16.Location = New Point(30, 111)
        Label16.Margin = New Padding(4, 0, 4, 0)
        Label16.Name = "Label16"
        Label16.Size = New Size(65, 15)
        Label16.TabIndex = 384
        Label16.Text = "Dirección :"
        ' 
        ' telfono
        ' 
        telfono.Location = New Point(354, 83)
        telfono.Margin = New Padding(4, 3, 4, 3)
        telfono.Name = "telfono"
        telfono.Size = New Size(146, 23)
        telfono.TabIndex = 383
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Font = New Font("Microsoft Sans Serif", 9F)
        Label17.ForeColor = Color.White
        Label17.ImeMode = ImeMode.NoControl
        Label17.Location = New Point(350, 66)
        Label17.Margin = New Padding(4, 0, 4, 0)
        Label17.Name = "Label17"
        Label17.Size = New Size(61, 15)
        Label17.TabIndex = 382
        Label17.Text = "Teléfono :"
        ' 
        ' Nombre
        ' 
        Nombre.Location = New Point(34, 83)
        Nombre.Margin = New Padding(4, 3, 4, 3)
        Nombre.Name = "Nombre"
        Nombre.Size = New Size(312, 23)
        Nombre.TabIndex = 381
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Font = New Font("Microsoft Sans Serif", 9F)
        Label18.ForeColor = Color.White
        Label18.ImeMode = ImeMode.NoControl
        Label18.Location = New Point(30, 66)
        Label18.Margin = New Padding(4, 0, 4, 0)
        Label18.Name = "Label18"
        Label18.Size = New Size(58, 15)
        Label18.TabIndex = 380
        Label18.Text = "Nombre :"
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label11.ForeColor = Color.DarkOrange
        Label11.Location = New Point(34, 25)
        Label11.Name = "Label11"
        Label11.Size = New Size(225, 24)
        Label11.TabIndex = 115
        Label11.Text = "Usuario Administración"
        ' 
        ' Button1
        ' 
        Button1.BackColor = Color.DarkOrange
        Button1.BackgroundImageLayout = ImageLayout.None
        Button1.FlatStyle = FlatStyle.Flat
        Button1.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Button1.ForeColor = Color.White
        Button1.ImageAlign = ContentAlignment.MiddleLeft
        Button1.ImeMode = ImeMode.NoControl
        Button1.Location = New Point(401, 278)
        Button1.Margin = New Padding(4, 3, 4, 3)
        Button1.Name = "Button1"
        Button1.Size = New Size(99, 32)
        Button1.TabIndex = 114
        Button1.Text = "Siguiente"
        Button1.UseVisualStyleBackColor = False
        ' 
        ' TabPage3
        ' 
        TabPage3.Controls.Add(Label24)
        TabPage3.Controls.Add(Label25)
        TabPage3.Controls.Add(Label26)
        TabPage3.Controls.Add(Label29)
        TabPage3.Controls.Add(Label30)
        TabPage3.Controls.Add(Label19)
        TabPage3.Controls.Add(Label20)
        TabPage3.Controls.Add(Label21)
        TabPage3.Controls.Add(Label22)
        TabPage3.Controls.Add(Label23)
        TabPage3.Controls.Add(Button2)
        TabPage3.Controls.Add(Label27)
        TabPage3.Controls.Add(Label28)
        TabPage3.Location = New Point(4, 24)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New Padding(3)
        TabPage3.Size = New Size(1155, 610)
        TabPage3.TabIndex = 2
        TabPage3.Text = "TabPage3"
        TabPage3.UseVisualStyleBackColor = True
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Font = New Font("Segoe UI", 10F)
        Label24.Location = New Point(461, 252)
        Label24.Name = "Label24"
        Label24.Size = New Size(129, 19)
        Label24.TabIndex = 124
        Label24.Text = "Vesion del Sistema :"
        Label24.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Segoe UI", 10F)
        Label25.Location = New Point(542, 350)
        Label25.Name = "Label25"
        Label25.Size = New Size(48, 19)
        Label25.TabIndex = 123
        Label25.Text = "Serial :"
        Label25.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.Font = New Font("Segoe UI", 10F)
        Label26.Location = New Point(496, 324)
        Label26.Name = "Label26"
        Label26.Size = New Size(94, 19)
        Label26.TabIndex = 122
        Label26.Text = "Licencia para :"
        Label26.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.Font = New Font("Segoe UI", 10F)
        Label29.Location = New Point(478, 300)
        Label29.Name = "Label29"
        Label29.Size = New Size(112, 19)
        Label29.TabIndex = 121
        Label29.Text = "Tipo de Licencia :"
        Label29.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Font = New Font("Segoe UI", 10F)
        Label30.Location = New Point(461, 276)
        Label30.Name = "Label30"
        Label30.Size = New Size(129, 19)
        Label30.TabIndex = 120
        Label30.Text = "Vesion del Sistema :"
        Label30.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label19.Location = New Point(598, 252)
        Label19.Name = "Label19"
        Label19.Size = New Size(127, 17)
        Label19.TabIndex = 119
        Label19.Text = "Vesion del Sistema :"
        Label19.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label20.Location = New Point(598, 350)
        Label20.Name = "Label20"
        Label20.Size = New Size(47, 17)
        Label20.TabIndex = 118
        Label20.Text = "Serial :"
        Label20.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label21.Location = New Point(598, 324)
        Label21.Name = "Label21"
        Label21.Size = New Size(92, 17)
        Label21.TabIndex = 117
        Label21.Text = "Licencia para :"
        Label21.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label22.Location = New Point(598, 299)
        Label22.Name = "Label22"
        Label22.Size = New Size(110, 17)
        Label22.TabIndex = 116
        Label22.Text = "Tipo de Licencia :"
        Label22.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label23.Location = New Point(598, 276)
        Label23.Name = "Label23"
        Label23.Size = New Size(127, 17)
        Label23.TabIndex = 115
        Label23.Text = "Vesion del Sistema :"
        Label23.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Button2
        ' 
        Button2.BackColor = Color.LimeGreen
        Button2.BackgroundImageLayout = ImageLayout.None
        Button2.FlatStyle = FlatStyle.Flat
        Button2.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Button2.ForeColor = Color.White
        Button2.ImageAlign = ContentAlignment.MiddleLeft
        Button2.ImeMode = ImeMode.NoControl
        Button2.Location = New Point(455, 411)
        Button2.Margin = New Padding(4, 3, 4, 3)
        Button2.Name = "Button2"
        Button2.Size = New Size(263, 32)
        Button2.TabIndex = 114
        Button2.Text = "Ir al sistema"
        Button2.UseVisualStyleBackColor = False
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Font = New Font("Segoe UI", 21.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label27.Location = New Point(496, 129)
        Label27.Name = "Label27"
        Label27.Size = New Size(186, 40)
        Label27.TabIndex = 4
        Label27.Text = "Terminamos"
        ' 
        ' Label28
        ' 
        Label28.AutoSize = True
        Label28.Font = New Font("Segoe UI Semibold", 12F, CType((FontStyle.Bold Or FontStyle.Italic), FontStyle))
        Label28.ForeColor = Color.Teal
        Label28.Location = New Point(455, 169)
        Label28.Name = "Label28"
        Label28.Size = New Size(263, 21)
        Label28.TabIndex = 6
        Label28.Text = "Esparamos que disfrutes tu sistema"
        ' 
        ' Inicio
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 590)
        Controls.Add(Panel1)
        Controls.Add(TabControl1)
        FormBorderStyle = FormBorderStyle.None
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "Inicio"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Sistema Dorsavia - Bienvenido"
        Panel1.ResumeLayout(False)
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabPage1.PerformLayout()
        Panel2.ResumeLayout(False)
        Panel2.PerformLayout()
        TabPage2.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        Panel3.PerformLayout()
        TabPage3.ResumeLayout(False)
        TabPage3.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents email As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents fiscal As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ciu As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents dire As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents nom As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents editar As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Button2 As Button
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents ususario As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ciudad As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents direccion As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents telfono As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Nombre As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
End Class
