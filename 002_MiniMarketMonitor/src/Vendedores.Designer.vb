<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Vendedores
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
        Panel4 = New Panel()
        Label10 = New Label()
        Label7 = New Label()
        Totcc = New TextBox()
        DataGridView2 = New DataGridView()
        Label9 = New Label()
        rest = New Button()
        Cbniv = New ComboBox()
        Label8 = New Label()
        ususario = New TextBox()
        Label6 = New Label()
        email = New TextBox()
        Label5 = New Label()
        ciudad = New TextBox()
        Label3 = New Label()
        direccion = New TextBox()
        Label4 = New Label()
        Nuevo = New Button()
        editar = New Button()
        cancel = New Button()
        guarda = New Button()
        DataGridView1 = New DataGridView()
        telfono = New TextBox()
        Label2 = New Label()
        Nombre = New TextBox()
        Label1 = New Label()
        Panel4.SuspendLayout()
        CType(DataGridView2, ComponentModel.ISupportInitialize).BeginInit()
        CType(DataGridView1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Panel4
        ' 
        Panel4.Anchor = AnchorStyles.Left
        Panel4.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel4.Controls.Add(Label10)
        Panel4.Controls.Add(Label7)
        Panel4.Controls.Add(Totcc)
        Panel4.Controls.Add(DataGridView2)
        Panel4.Controls.Add(Label9)
        Panel4.Controls.Add(rest)
        Panel4.Controls.Add(Cbniv)
        Panel4.Controls.Add(Label8)
        Panel4.Controls.Add(ususario)
        Panel4.Controls.Add(Label6)
        Panel4.Controls.Add(email)
        Panel4.Controls.Add(Label5)
        Panel4.Controls.Add(ciudad)
        Panel4.Controls.Add(Label3)
        Panel4.Controls.Add(direccion)
        Panel4.Controls.Add(Label4)
        Panel4.Controls.Add(Nuevo)
        Panel4.Controls.Add(editar)
        Panel4.Controls.Add(cancel)
        Panel4.Controls.Add(guarda)
        Panel4.Controls.Add(DataGridView1)
        Panel4.Controls.Add(telfono)
        Panel4.Controls.Add(Label2)
        Panel4.Controls.Add(Nombre)
        Panel4.Controls.Add(Label1)
        Panel4.Location = New Point(81, 52)
        Panel4.Margin = New Padding(4, 3, 4, 3)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(1198, 499)
        Panel4.TabIndex = 361
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.BackColor = Color.Transparent
        Label10.Font = New Font("Microsoft Sans Serif", 12F, FontStyle.Bold)
        Label10.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label10.ImeMode = ImeMode.NoControl
        Label10.Location = New Point(12, 15)
        Label10.Margin = New Padding(4, 0, 4, 0)
        Label10.Name = "Label10"
        Label10.Size = New Size(106, 20)
        Label10.TabIndex = 391
        Label10.Text = "Vendedores"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Microsoft Sans Serif", 12F)
        Label7.ForeColor = Color.White
        Label7.ImeMode = ImeMode.NoControl
        Label7.Location = New Point(806, 41)
        Label7.Margin = New Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New Size(89, 20)
        Label7.TabIndex = 387
        Label7.Text = "Tickets de :"
        ' 
        ' Totcc
        ' 
        Totcc.Font = New Font("Microsoft Sans Serif", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Totcc.Location = New Point(980, 458)
        Totcc.Margin = New Padding(4, 3, 4, 3)
        Totcc.Name = "Totcc"
        Totcc.ReadOnly = True
        Totcc.Size = New Size(199, 26)
        Totcc.TabIndex = 390
        Totcc.TextAlign = HorizontalAlignment.Right
        ' 
        ' DataGridView2
        ' 
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AllowUserToDeleteRows = False
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView2.Location = New Point(809, 64)
        DataGridView2.Margin = New Padding(4, 3, 4, 3)
        DataGridView2.Name = "DataGridView2"
        DataGridView2.ReadOnly = True
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.Size = New Size(370, 388)
        DataGridView2.TabIndex = 386
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Microsoft Sans Serif", 12F)
        Label9.ForeColor = Color.White
        Label9.ImeMode = ImeMode.NoControl
        Label9.Location = New Point(879, 461)
        Label9.Margin = New Padding(4, 0, 4, 0)
        Label9.Name = "Label9"
        Label9.Size = New Size(102, 20)
        Label9.TabIndex = 389
        Label9.Text = "Total Tickets:"
        ' 
        ' rest
        ' 
        rest.BackColor = Color.Red
        rest.BackgroundImageLayout = ImageLayout.None
        rest.FlatStyle = FlatStyle.Flat
        rest.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        rest.ForeColor = SystemColors.ButtonFace
        rest.ImageAlign = ContentAlignment.MiddleLeft
        rest.ImeMode = ImeMode.NoControl
        rest.Location = New Point(479, 364)
        rest.Margin = New Padding(4, 3, 4, 3)
        rest.Name = "rest"
        rest.Size = New Size(313, 32)
        rest.TabIndex = 380
        rest.Text = "Restablecer Contraseña"
        rest.UseVisualStyleBackColor = False
        ' 
        ' Cbniv
        ' 
        Cbniv.Enabled = False
        Cbniv.FormattingEnabled = True
        Cbniv.Location = New Point(606, 332)
        Cbniv.Margin = New Padding(4, 3, 4, 3)
        Cbniv.Name = "Cbniv"
        Cbniv.Size = New Size(182, 23)
        Cbniv.TabIndex = 379
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Microsoft Sans Serif", 9F)
        Label8.ForeColor = Color.White
        Label8.ImeMode = ImeMode.NoControl
        Label8.Location = New Point(602, 311)
        Label8.Margin = New Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New Size(40, 15)
        Label8.TabIndex = 378
        Label8.Text = "Nivel :"
        ' 
        ' ususario
        ' 
        ususario.Location = New Point(476, 334)
        ususario.Margin = New Padding(4, 3, 4, 3)
        ususario.Name = "ususario"
        ususario.ReadOnly = True
        ususario.Size = New Size(111, 23)
        ususario.TabIndex = 375
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Microsoft Sans Serif", 9F)
        Label6.ForeColor = Color.White
        Label6.ImeMode = ImeMode.NoControl
        Label6.Location = New Point(472, 313)
        Label6.Margin = New Padding(4, 0, 4, 0)
        Label6.Name = "Label6"
        Label6.Size = New Size(39, 15)
        Label6.TabIndex = 374
        Label6.Text = "User :"
        ' 
        ' email
        ' 
        email.Location = New Point(476, 285)
        email.Margin = New Padding(4, 3, 4, 3)
        email.Name = "email"
        email.ReadOnly = True
        email.Size = New Size(312, 23)
        email.TabIndex = 373
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Microsoft Sans Serif", 9F)
        Label5.ForeColor = Color.White
        Label5.ImeMode = ImeMode.NoControl
        Label5.Location = New Point(472, 263)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(45, 15)
        Label5.TabIndex = 372
        Label5.Text = "Email :"
        ' 
        ' ciudad
        ' 
        ciudad.Location = New Point(476, 237)
        ciudad.Margin = New Padding(4, 3, 4, 3)
        ciudad.Name = "ciudad"
        ciudad.ReadOnly = True
        ciudad.Size = New Size(199, 23)
        ciudad.TabIndex = 371
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(472, 215)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(52, 15)
        Label3.TabIndex = 370
        Label3.Text = "Ciudad :"
        ' 
        ' direccion
        ' 
        direccion.Location = New Point(476, 186)
        direccion.Margin = New Padding(4, 3, 4, 3)
        direccion.Name = "direccion"
        direccion.ReadOnly = True
        direccion.Size = New Size(312, 23)
        direccion.TabIndex = 369
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Microsoft Sans Serif", 9F)
        Label4.ForeColor = Color.White
        Label4.ImeMode = ImeMode.NoControl
        Label4.Location = New Point(472, 164)
        Label4.Margin = New Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(65, 15)
        Label4.TabIndex = 368
        Label4.Text = "Dirección :"
        ' 
        ' Nuevo
        ' 
        Nuevo.BackColor = Color.Orange
        Nuevo.BackgroundImageLayout = ImageLayout.None
        Nuevo.FlatStyle = FlatStyle.Flat
        Nuevo.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Nuevo.ForeColor = Color.White
        Nuevo.ImageAlign = ContentAlignment.MiddleLeft
        Nuevo.ImeMode = ImeMode.NoControl
        Nuevo.Location = New Point(583, 455)
        Nuevo.Margin = New Padding(4, 3, 4, 3)
        Nuevo.Name = "Nuevo"
        Nuevo.Size = New Size(99, 32)
        Nuevo.TabIndex = 364
        Nuevo.Text = "Nuevo"
        Nuevo.UseVisualStyleBackColor = False
        ' 
        ' editar
        ' 
        editar.BackColor = Color.SteelBlue
        editar.BackgroundImageLayout = ImageLayout.None
        editar.FlatStyle = FlatStyle.Flat
        editar.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        editar.ForeColor = Color.White
        editar.ImageAlign = ContentAlignment.MiddleLeft
        editar.ImeMode = ImeMode.NoControl
        editar.Location = New Point(689, 455)
        editar.Margin = New Padding(4, 3, 4, 3)
        editar.Name = "editar"
        editar.Size = New Size(99, 32)
        editar.TabIndex = 363
        editar.Text = "Editar"
        editar.UseVisualStyleBackColor = False
        ' 
        ' cancel
        ' 
        cancel.BackColor = Color.Red
        cancel.BackgroundImageLayout = ImageLayout.None
        cancel.FlatStyle = FlatStyle.Flat
        cancel.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        cancel.ForeColor = SystemColors.ButtonFace
        cancel.ImageAlign = ContentAlignment.MiddleLeft
        cancel.ImeMode = ImeMode.NoControl
        cancel.Location = New Point(583, 455)
        cancel.Margin = New Padding(4, 3, 4, 3)
        cancel.Name = "cancel"
        cancel.Size = New Size(99, 32)
        cancel.TabIndex = 362
        cancel.Text = "Cancelar"
        cancel.UseVisualStyleBackColor = False
        ' 
        ' guarda
        ' 
        guarda.BackColor = Color.OliveDrab
        guarda.BackgroundImageLayout = ImageLayout.None
        guarda.FlatStyle = FlatStyle.Flat
        guarda.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        guarda.ForeColor = SystemColors.ButtonFace
        guarda.ImageAlign = ContentAlignment.MiddleLeft
        guarda.ImeMode = ImeMode.NoControl
        guarda.Location = New Point(690, 455)
        guarda.Margin = New Padding(4, 3, 4, 3)
        guarda.Name = "guarda"
        guarda.Size = New Size(99, 32)
        guarda.TabIndex = 361
        guarda.Text = "Guardar"
        guarda.UseVisualStyleBackColor = False
        ' 
        ' DataGridView1
        ' 
        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView1.Location = New Point(12, 45)
        DataGridView1.Margin = New Padding(4, 3, 4, 3)
        DataGridView1.Name = "DataGridView1"
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.Size = New Size(450, 442)
        DataGridView1.TabIndex = 360
        ' 
        ' telfono
        ' 
        telfono.Location = New Point(476, 136)
        telfono.Margin = New Padding(4, 3, 4, 3)
        telfono.Name = "telfono"
        telfono.ReadOnly = True
        telfono.Size = New Size(199, 23)
        telfono.TabIndex = 58
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 9F)
        Label2.ForeColor = Color.White
        Label2.ImeMode = ImeMode.NoControl
        Label2.Location = New Point(472, 114)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(61, 15)
        Label2.TabIndex = 57
        Label2.Text = "Teléfono :"
        ' 
        ' Nombre
        ' 
        Nombre.Location = New Point(476, 86)
        Nombre.Margin = New Padding(4, 3, 4, 3)
        Nombre.Name = "Nombre"
        Nombre.ReadOnly = True
        Nombre.Size = New Size(312, 23)
        Nombre.TabIndex = 56
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9F)
        Label1.ForeColor = Color.White
        Label1.ImeMode = ImeMode.NoControl
        Label1.Location = New Point(472, 64)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(58, 15)
        Label1.TabIndex = 55
        Label1.Text = "Nombre :"
        ' 
        ' Vendedores
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 590)
        Controls.Add(Panel4)
        FormBorderStyle = FormBorderStyle.None
        Margin = New Padding(4, 3, 4, 3)
        Name = "Vendedores"
        Text = "Vendedores"
        Panel4.ResumeLayout(False)
        Panel4.PerformLayout()
        CType(DataGridView2, ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridView1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents Panel4 As Panel
    Friend WithEvents ususario As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents email As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ciudad As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents direccion As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Nuevo As Button
    Friend WithEvents editar As Button
    Friend WithEvents cancel As Button
    Friend WithEvents guarda As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents telfono As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Nombre As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Cbniv As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents rest As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Totcc As TextBox
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
End Class
