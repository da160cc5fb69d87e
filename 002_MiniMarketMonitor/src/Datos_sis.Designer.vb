<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Datos_sis
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Label8 = New Label()
        Panel4 = New Panel()
        editar = New Button()
        email = New TextBox()
        cancel = New Button()
        Label7 = New Label()
        guarda = New Button()
        fiscal = New TextBox()
        Label5 = New Label()
        ciu = New TextBox()
        Label2 = New Label()
        dire = New TextBox()
        Label1 = New Label()
        nom = New TextBox()
        Label3 = New Label()
        Panel4.SuspendLayout()
        SuspendLayout()
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label8.ForeColor = Color.DarkOrange
        Label8.ImeMode = ImeMode.NoControl
        Label8.Location = New Point(28, 18)
        Label8.Margin = New Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New Size(203, 24)
        Label8.TabIndex = 337
        Label8.Text = "Datos de la Empresa"
        ' 
        ' Panel4
        ' 
        Panel4.Anchor = AnchorStyles.Left
        Panel4.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel4.Controls.Add(Label8)
        Panel4.Controls.Add(editar)
        Panel4.Controls.Add(email)
        Panel4.Controls.Add(cancel)
        Panel4.Controls.Add(Label7)
        Panel4.Controls.Add(guarda)
        Panel4.Controls.Add(fiscal)
        Panel4.Controls.Add(Label5)
        Panel4.Controls.Add(ciu)
        Panel4.Controls.Add(Label2)
        Panel4.Controls.Add(dire)
        Panel4.Controls.Add(Label1)
        Panel4.Controls.Add(nom)
        Panel4.Controls.Add(Label3)
        Panel4.Location = New Point(451, 95)
        Panel4.Margin = New Padding(4, 3, 4, 3)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(482, 376)
        Panel4.TabIndex = 338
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
        editar.Location = New Point(349, 323)
        editar.Margin = New Padding(4, 3, 4, 3)
        editar.Name = "editar"
        editar.Size = New Size(99, 32)
        editar.TabIndex = 113
        editar.Text = "Editar"
        editar.UseVisualStyleBackColor = False
        ' 
        ' email
        ' 
        email.Location = New Point(31, 285)
        email.Margin = New Padding(4, 3, 4, 3)
        email.Name = "email"
        email.ReadOnly = True
        email.Size = New Size(417, 23)
        email.TabIndex = 66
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
        cancel.Location = New Point(244, 323)
        cancel.Margin = New Padding(4, 3, 4, 3)
        cancel.Name = "cancel"
        cancel.Size = New Size(99, 32)
        cancel.TabIndex = 111
        cancel.Text = "Cancelar"
        cancel.UseVisualStyleBackColor = False
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Microsoft Sans Serif", 9F)
        Label7.ForeColor = Color.White
        Label7.ImeMode = ImeMode.NoControl
        Label7.Location = New Point(28, 263)
        Label7.Margin = New Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New Size(284, 15)
        Label7.TabIndex = 65
        Label7.Text = "Email : (a este correo se envian los cierres de caja)"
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
        guarda.Location = New Point(350, 323)
        guarda.Margin = New Padding(4, 3, 4, 3)
        guarda.Name = "guarda"
        guarda.Size = New Size(99, 32)
        guarda.TabIndex = 109
        guarda.Text = "Guardar"
        guarda.UseVisualStyleBackColor = False
        ' 
        ' fiscal
        ' 
        fiscal.Location = New Point(31, 233)
        fiscal.Margin = New Padding(4, 3, 4, 3)
        fiscal.Name = "fiscal"
        fiscal.ReadOnly = True
        fiscal.Size = New Size(204, 23)
        fiscal.TabIndex = 62
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Microsoft Sans Serif", 9F)
        Label5.ForeColor = Color.White
        Label5.ImeMode = ImeMode.NoControl
        Label5.Location = New Point(28, 211)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(131, 15)
        Label5.TabIndex = 61
        Label5.Text = "Situación Fiscal  y Cuit:"
        ' 
        ' ciu
        ' 
        ciu.Location = New Point(31, 178)
        ciu.Margin = New Padding(4, 3, 4, 3)
        ciu.Name = "ciu"
        ciu.ReadOnly = True
        ciu.Size = New Size(417, 23)
        ciu.TabIndex = 58
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 9F)
        Label2.ForeColor = Color.White
        Label2.ImeMode = ImeMode.NoControl
        Label2.Location = New Point(28, 156)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(55, 15)
        Label2.TabIndex = 57
        Label2.Text = "Ciudad  :"
        ' 
        ' dire
        ' 
        dire.Location = New Point(31, 127)
        dire.Margin = New Padding(4, 3, 4, 3)
        dire.Name = "dire"
        dire.ReadOnly = True
        dire.Size = New Size(417, 23)
        dire.TabIndex = 56
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9F)
        Label1.ForeColor = Color.White
        Label1.ImeMode = ImeMode.NoControl
        Label1.Location = New Point(28, 105)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(68, 15)
        Label1.TabIndex = 55
        Label1.Text = "Dirección  :"
        ' 
        ' nom
        ' 
        nom.Location = New Point(31, 75)
        nom.Margin = New Padding(4, 3, 4, 3)
        nom.Name = "nom"
        nom.ReadOnly = True
        nom.Size = New Size(417, 23)
        nom.TabIndex = 54
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(28, 53)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(61, 15)
        Label3.TabIndex = 53
        Label3.Text = "Nombre  :"
        ' 
        ' Datos_sis
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 590)
        Controls.Add(Panel4)
        FormBorderStyle = FormBorderStyle.None
        Name = "Datos_sis"
        Text = "Datos_sis"
        Panel4.ResumeLayout(False)
        Panel4.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents Label8 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents editar As Button
    Friend WithEvents email As TextBox
    Friend WithEvents cancel As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents guarda As Button
    Friend WithEvents fiscal As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ciu As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents dire As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents nom As TextBox
    Friend WithEvents Label3 As Label
End Class
