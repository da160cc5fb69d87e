<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Botones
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
        rec = New Button()
        Label4 = New Label()
        Panel1 = New Panel()
        Label10 = New Label()
        neg2 = New CheckBox()
        editar2 = New Button()
        cancel2 = New Button()
        guarda2 = New Button()
        des2 = New TextBox()
        Label5 = New Label()
        cod2 = New TextBox()
        Label6 = New Label()
        txt2 = New TextBox()
        Label7 = New Label()
        varios = New Button()
        Label8 = New Label()
        Panel4 = New Panel()
        Label9 = New Label()
        neg1 = New CheckBox()
        editar1 = New Button()
        cancel1 = New Button()
        guarda1 = New Button()
        des1 = New TextBox()
        Label2 = New Label()
        cod1 = New TextBox()
        Label1 = New Label()
        txt1 = New TextBox()
        Label3 = New Label()
        Panel1.SuspendLayout()
        Panel4.SuspendLayout()
        SuspendLayout()
        ' 
        ' rec
        ' 
        rec.BackColor = Color.SteelBlue
        rec.BackgroundImageLayout = ImageLayout.None
        rec.FlatStyle = FlatStyle.Flat
        rec.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        rec.ForeColor = Color.White
        rec.ImageAlign = ContentAlignment.MiddleLeft
        rec.ImeMode = ImeMode.NoControl
        rec.Location = New Point(336, 86)
        rec.Margin = New Padding(4, 3, 4, 3)
        rec.Name = "rec"
        rec.Size = New Size(113, 32)
        rec.TabIndex = 360
        rec.Text = "Recargas"
        rec.UseVisualStyleBackColor = False
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.DarkOrange
        Label4.ImeMode = ImeMode.NoControl
        Label4.Location = New Point(28, 9)
        Label4.Margin = New Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(217, 24)
        Label4.TabIndex = 358
        Label4.Text = "Configuración Boton 2"
        ' 
        ' Panel1
        ' 
        Panel1.Anchor = AnchorStyles.Left
        Panel1.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel1.Controls.Add(Label4)
        Panel1.Controls.Add(Label10)
        Panel1.Controls.Add(rec)
        Panel1.Controls.Add(neg2)
        Panel1.Controls.Add(editar2)
        Panel1.Controls.Add(cancel2)
        Panel1.Controls.Add(guarda2)
        Panel1.Controls.Add(des2)
        Panel1.Controls.Add(Label5)
        Panel1.Controls.Add(cod2)
        Panel1.Controls.Add(Label6)
        Panel1.Controls.Add(txt2)
        Panel1.Controls.Add(Label7)
        Panel1.Location = New Point(692, 146)
        Panel1.Margin = New Padding(4, 3, 4, 3)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(482, 275)
        Panel1.TabIndex = 359
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Font = New Font("Microsoft Sans Serif", 9F)
        Label10.ForeColor = Color.White
        Label10.ImeMode = ImeMode.NoControl
        Label10.Location = New Point(330, 66)
        Label10.Margin = New Padding(4, 0, 4, 0)
        Label10.Name = "Label10"
        Label10.Size = New Size(107, 15)
        Label10.TabIndex = 362
        Label10.Text = "Muestra del Boton"
        ' 
        ' neg2
        ' 
        neg2.AutoSize = True
        neg2.Enabled = False
        neg2.ForeColor = Color.White
        neg2.Location = New Point(31, 197)
        neg2.Margin = New Padding(4, 3, 4, 3)
        neg2.Name = "neg2"
        neg2.Size = New Size(167, 19)
        neg2.TabIndex = 114
        neg2.Text = "Acepta números negativos"
        neg2.UseVisualStyleBackColor = True
        ' 
        ' editar2
        ' 
        editar2.BackColor = Color.SteelBlue
        editar2.BackgroundImageLayout = ImageLayout.None
        editar2.FlatStyle = FlatStyle.Flat
        editar2.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        editar2.ForeColor = Color.White
        editar2.ImageAlign = ContentAlignment.MiddleLeft
        editar2.ImeMode = ImeMode.NoControl
        editar2.Location = New Point(350, 226)
        editar2.Margin = New Padding(4, 3, 4, 3)
        editar2.Name = "editar2"
        editar2.Size = New Size(99, 32)
        editar2.TabIndex = 113
        editar2.Text = "Editar"
        editar2.UseVisualStyleBackColor = False
        ' 
        ' cancel2
        ' 
        cancel2.BackColor = Color.Red
        cancel2.BackgroundImageLayout = ImageLayout.None
        cancel2.FlatStyle = FlatStyle.Flat
        cancel2.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        cancel2.ForeColor = SystemColors.ButtonFace
        cancel2.ImageAlign = ContentAlignment.MiddleLeft
        cancel2.ImeMode = ImeMode.NoControl
        cancel2.Location = New Point(243, 226)
        cancel2.Margin = New Padding(4, 3, 4, 3)
        cancel2.Name = "cancel2"
        cancel2.Size = New Size(99, 32)
        cancel2.TabIndex = 111
        cancel2.Text = "Cancelar"
        cancel2.UseVisualStyleBackColor = False
        ' 
        ' guarda2
        ' 
        guarda2.BackColor = Color.OliveDrab
        guarda2.BackgroundImageLayout = ImageLayout.None
        guarda2.FlatStyle = FlatStyle.Flat
        guarda2.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        guarda2.ForeColor = SystemColors.ButtonFace
        guarda2.ImageAlign = ContentAlignment.MiddleLeft
        guarda2.ImeMode = ImeMode.NoControl
        guarda2.Location = New Point(350, 226)
        guarda2.Margin = New Padding(4, 3, 4, 3)
        guarda2.Name = "guarda2"
        guarda2.Size = New Size(99, 32)
        guarda2.TabIndex = 109
        guarda2.Text = "Guardar"
        guarda2.UseVisualStyleBackColor = False
        ' 
        ' des2
        ' 
        des2.Location = New Point(31, 167)
        des2.Margin = New Padding(4, 3, 4, 3)
        des2.Name = "des2"
        des2.ReadOnly = True
        des2.Size = New Size(417, 23)
        des2.TabIndex = 58
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Microsoft Sans Serif", 9F)
        Label5.ForeColor = Color.White
        Label5.ImeMode = ImeMode.NoControl
        Label5.Location = New Point(28, 145)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(78, 15)
        Label5.TabIndex = 57
        Label5.Text = "Descripción :"
        ' 
        ' cod2
        ' 
        cod2.Location = New Point(31, 117)
        cod2.Margin = New Padding(4, 3, 4, 3)
        cod2.Name = "cod2"
        cod2.ReadOnly = True
        cod2.Size = New Size(130, 23)
        cod2.TabIndex = 56
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Microsoft Sans Serif", 9F)
        Label6.ForeColor = Color.White
        Label6.ImeMode = ImeMode.NoControl
        Label6.Location = New Point(28, 95)
        Label6.Margin = New Padding(4, 0, 4, 0)
        Label6.Name = "Label6"
        Label6.Size = New Size(52, 15)
        Label6.TabIndex = 55
        Label6.Text = "Código :"
        ' 
        ' txt2
        ' 
        txt2.Location = New Point(31, 65)
        txt2.Margin = New Padding(4, 3, 4, 3)
        txt2.Name = "txt2"
        txt2.ReadOnly = True
        txt2.Size = New Size(130, 23)
        txt2.TabIndex = 54
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Microsoft Sans Serif", 9F)
        Label7.ForeColor = Color.White
        Label7.ImeMode = ImeMode.NoControl
        Label7.Location = New Point(28, 43)
        Label7.Margin = New Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New Size(98, 15)
        Label7.TabIndex = 53
        Label7.Text = "Texto del Boton :"
        ' 
        ' varios
        ' 
        varios.BackColor = Color.Orange
        varios.BackgroundImageLayout = ImageLayout.None
        varios.FlatStyle = FlatStyle.Flat
        varios.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        varios.ForeColor = Color.White
        varios.ImageAlign = ContentAlignment.MiddleLeft
        varios.ImeMode = ImeMode.NoControl
        varios.Location = New Point(335, 78)
        varios.Margin = New Padding(4, 3, 4, 3)
        varios.Name = "varios"
        varios.Size = New Size(113, 32)
        varios.TabIndex = 357
        varios.Text = "Varios"
        varios.UseVisualStyleBackColor = False
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Microsoft Sans Serif", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label8.ForeColor = Color.DarkOrange
        Label8.ImeMode = ImeMode.NoControl
        Label8.Location = New Point(28, 9)
        Label8.Margin = New Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New Size(217, 24)
        Label8.TabIndex = 355
        Label8.Text = "Configuración Boton 1"
        ' 
        ' Panel4
        ' 
        Panel4.Anchor = AnchorStyles.Left
        Panel4.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel4.Controls.Add(Label9)
        Panel4.Controls.Add(neg1)
        Panel4.Controls.Add(Label8)
        Panel4.Controls.Add(editar1)
        Panel4.Controls.Add(cancel1)
        Panel4.Controls.Add(varios)
        Panel4.Controls.Add(guarda1)
        Panel4.Controls.Add(des1)
        Panel4.Controls.Add(Label2)
        Panel4.Controls.Add(cod1)
        Panel4.Controls.Add(Label1)
        Panel4.Controls.Add(txt1)
        Panel4.Controls.Add(Label3)
        Panel4.Location = New Point(193, 146)
        Panel4.Margin = New Padding(4, 3, 4, 3)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(482, 275)
        Panel4.TabIndex = 356
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Microsoft Sans Serif", 9F)
        Label9.ForeColor = Color.White
        Label9.ImeMode = ImeMode.NoControl
        Label9.Location = New Point(330, 57)
        Label9.Margin = New Padding(4, 0, 4, 0)
        Label9.Name = "Label9"
        Label9.Size = New Size(107, 15)
        Label9.TabIndex = 361
        Label9.Text = "Muestra del Boton"
        ' 
        ' neg1
        ' 
        neg1.AutoSize = True
        neg1.Enabled = False
        neg1.ForeColor = Color.White
        neg1.Location = New Point(31, 197)
        neg1.Margin = New Padding(4, 3, 4, 3)
        neg1.Name = "neg1"
        neg1.Size = New Size(167, 19)
        neg1.TabIndex = 114
        neg1.Text = "Acepta números negativos"
        neg1.UseVisualStyleBackColor = True
        ' 
        ' editar1
        ' 
        editar1.BackColor = Color.SteelBlue
        editar1.BackgroundImageLayout = ImageLayout.None
        editar1.FlatStyle = FlatStyle.Flat
        editar1.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        editar1.ForeColor = Color.White
        editar1.ImageAlign = ContentAlignment.MiddleLeft
        editar1.ImeMode = ImeMode.NoControl
        editar1.Location = New Point(350, 226)
        editar1.Margin = New Padding(4, 3, 4, 3)
        editar1.Name = "editar1"
        editar1.Size = New Size(99, 32)
        editar1.TabIndex = 113
        editar1.Text = "Editar"
        editar1.UseVisualStyleBackColor = False
        ' 
        ' cancel1
        ' 
        cancel1.BackColor = Color.Red
        cancel1.BackgroundImageLayout = ImageLayout.None
        cancel1.FlatStyle = FlatStyle.Flat
        cancel1.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        cancel1.ForeColor = SystemColors.ButtonFace
        cancel1.ImageAlign = ContentAlignment.MiddleLeft
        cancel1.ImeMode = ImeMode.NoControl
        cancel1.Location = New Point(243, 226)
        cancel1.Margin = New Padding(4, 3, 4, 3)
        cancel1.Name = "cancel1"
        cancel1.Size = New Size(99, 32)
        cancel1.TabIndex = 111
        cancel1.Text = "Cancelar"
        cancel1.UseVisualStyleBackColor = False
        ' 
        ' guarda1
        ' 
        guarda1.BackColor = Color.OliveDrab
        guarda1.BackgroundImageLayout = ImageLayout.None
        guarda1.FlatStyle = FlatStyle.Flat
        guarda1.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        guarda1.ForeColor = SystemColors.ButtonFace
        guarda1.ImageAlign = ContentAlignment.MiddleLeft
        guarda1.ImeMode = ImeMode.NoControl
        guarda1.Location = New Point(350, 226)
        guarda1.Margin = New Padding(4, 3, 4, 3)
        guarda1.Name = "guarda1"
        guarda1.Size = New Size(99, 32)
        guarda1.TabIndex = 109
        guarda1.Text = "Guardar"
        guarda1.UseVisualStyleBackColor = False
        ' 
        ' des1
        ' 
        des1.Location = New Point(31, 167)
        des1.Margin = New Padding(4, 3, 4, 3)
        des1.Name = "des1"
        des1.ReadOnly = True
        des1.Size = New Size(417, 23)
        des1.TabIndex = 58
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 9F)
        Label2.ForeColor = Color.White
        Label2.ImeMode = ImeMode.NoControl
        Label2.Location = New Point(28, 145)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(78, 15)
        Label2.TabIndex = 57
        Label2.Text = "Descripción :"
        ' 
        ' cod1
        ' 
        cod1.Location = New Point(31, 117)
        cod1.Margin = New Padding(4, 3, 4, 3)
        cod1.Name = "cod1"
        cod1.ReadOnly = True
        cod1.Size = New Size(130, 23)
        cod1.TabIndex = 56
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9F)
        Label1.ForeColor = Color.White
        Label1.ImeMode = ImeMode.NoControl
        Label1.Location = New Point(28, 95)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(52, 15)
        Label1.TabIndex = 55
        Label1.Text = "Código :"
        ' 
        ' txt1
        ' 
        txt1.Location = New Point(31, 65)
        txt1.Margin = New Padding(4, 3, 4, 3)
        txt1.Name = "txt1"
        txt1.ReadOnly = True
        txt1.Size = New Size(130, 23)
        txt1.TabIndex = 54
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(28, 43)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(98, 15)
        Label3.TabIndex = 53
        Label3.Text = "Texto del Boton :"
        ' 
        ' Botones
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 590)
        Controls.Add(Panel1)
        Controls.Add(Panel4)
        FormBorderStyle = FormBorderStyle.None
        Margin = New Padding(4, 3, 4, 3)
        Name = "Botones"
        Text = "Botones"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        Panel4.ResumeLayout(False)
        Panel4.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents rec As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents neg2 As CheckBox
    Friend WithEvents editar2 As Button
    Friend WithEvents cancel2 As Button
    Friend WithEvents guarda2 As Button
    Friend WithEvents des2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cod2 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt2 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents varios As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents neg1 As CheckBox
    Friend WithEvents editar1 As Button
    Friend WithEvents cancel1 As Button
    Friend WithEvents guarda1 As Button
    Friend WithEvents des1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cod1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txt1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
End Class
