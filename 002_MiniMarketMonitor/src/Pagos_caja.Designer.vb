<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pagos_caja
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
        Label1 = New Label()
        nuevo = New Button()
        cancel = New Button()
        guarda = New Button()
        Panel3 = New Panel()
        CBFP = New ComboBox()
        Label2 = New Label()
        ven = New Label()
        Label5 = New Label()
        tot = New TextBox()
        conc = New TextBox()
        Label3 = New Label()
        Label67 = New Label()
        Fecha = New TextBox()
        Panel3.SuspendLayout()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("Microsoft Sans Serif", 12F, FontStyle.Bold)
        Label1.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label1.ImeMode = ImeMode.NoControl
        Label1.Location = New Point(18, 12)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(59, 20)
        Label1.TabIndex = 341
        Label1.Text = "Pagos"
        ' 
        ' nuevo
        ' 
        nuevo.BackColor = Color.Orange
        nuevo.BackgroundImageLayout = ImageLayout.None
        nuevo.FlatStyle = FlatStyle.Flat
        nuevo.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        nuevo.ForeColor = Color.White
        nuevo.ImageAlign = ContentAlignment.MiddleLeft
        nuevo.ImeMode = ImeMode.NoControl
        nuevo.Location = New Point(413, 244)
        nuevo.Margin = New Padding(4, 3, 4, 3)
        nuevo.Name = "nuevo"
        nuevo.Size = New Size(99, 32)
        nuevo.TabIndex = 113
        nuevo.Text = "Nuevo"
        nuevo.UseVisualStyleBackColor = False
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
        cancel.Location = New Point(302, 244)
        cancel.Margin = New Padding(4, 3, 4, 3)
        cancel.Name = "cancel"
        cancel.Size = New Size(99, 32)
        cancel.TabIndex = 111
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
        guarda.Location = New Point(413, 244)
        guarda.Margin = New Padding(4, 3, 4, 3)
        guarda.Name = "guarda"
        guarda.Size = New Size(99, 32)
        guarda.TabIndex = 109
        guarda.Text = "Guardar"
        guarda.UseVisualStyleBackColor = False
        ' 
        ' Panel3
        ' 
        Panel3.Anchor = AnchorStyles.Left
        Panel3.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel3.Controls.Add(nuevo)
        Panel3.Controls.Add(cancel)
        Panel3.Controls.Add(Label1)
        Panel3.Controls.Add(guarda)
        Panel3.Controls.Add(CBFP)
        Panel3.Controls.Add(Label2)
        Panel3.Controls.Add(ven)
        Panel3.Controls.Add(Label5)
        Panel3.Controls.Add(tot)
        Panel3.Controls.Add(conc)
        Panel3.Controls.Add(Label3)
        Panel3.Controls.Add(Label67)
        Panel3.Controls.Add(Fecha)
        Panel3.Location = New Point(420, 156)
        Panel3.Margin = New Padding(4, 3, 4, 3)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(531, 292)
        Panel3.TabIndex = 342
        ' 
        ' CBFP
        ' 
        CBFP.FormattingEnabled = True
        CBFP.Location = New Point(18, 207)
        CBFP.Margin = New Padding(4, 3, 4, 3)
        CBFP.Name = "CBFP"
        CBFP.Size = New Size(263, 23)
        CBFP.TabIndex = 55
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 9F)
        Label2.ForeColor = Color.White
        Label2.ImeMode = ImeMode.NoControl
        Label2.Location = New Point(14, 184)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(101, 15)
        Label2.TabIndex = 335
        Label2.Text = "Forma de Pago  :"
        ' 
        ' ven
        ' 
        ven.AutoSize = True
        ven.BackColor = Color.Transparent
        ven.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        ven.ForeColor = Color.Yellow
        ven.ImeMode = ImeMode.NoControl
        ven.Location = New Point(14, 14)
        ven.Margin = New Padding(4, 0, 4, 0)
        ven.Name = "ven"
        ven.Size = New Size(0, 16)
        ven.TabIndex = 334
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Microsoft Sans Serif", 9F)
        Label5.ForeColor = Color.White
        Label5.ImeMode = ImeMode.NoControl
        Label5.Location = New Point(329, 182)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(53, 15)
        Label5.TabIndex = 56
        Label5.Text = "TOTAL  :"
        ' 
        ' tot
        ' 
        tot.BackColor = Color.White
        tot.Font = New Font("Microsoft Sans Serif", 12F, FontStyle.Bold)
        tot.Location = New Point(332, 203)
        tot.Margin = New Padding(4, 3, 4, 3)
        tot.Name = "tot"
        tot.Size = New Size(180, 26)
        tot.TabIndex = 57
        tot.Text = "0"
        tot.TextAlign = HorizontalAlignment.Center
        ' 
        ' conc
        ' 
        conc.BackColor = Color.White
        conc.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold)
        conc.Location = New Point(18, 62)
        conc.Margin = New Padding(4, 3, 4, 3)
        conc.Multiline = True
        conc.Name = "conc"
        conc.RightToLeft = RightToLeft.No
        conc.Size = New Size(495, 111)
        conc.TabIndex = 53
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(14, 42)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(68, 15)
        Label3.TabIndex = 52
        Label3.Text = "Concepto  :"
        ' 
        ' Label67
        ' 
        Label67.AutoSize = True
        Label67.Font = New Font("Microsoft Sans Serif", 9F)
        Label67.ForeColor = Color.White
        Label67.ImeMode = ImeMode.NoControl
        Label67.Location = New Point(320, 15)
        Label67.Margin = New Padding(4, 0, 4, 0)
        Label67.Name = "Label67"
        Label67.Size = New Size(47, 15)
        Label67.TabIndex = 50
        Label67.Text = "Fecha :"
        ' 
        ' Fecha
        ' 
        Fecha.BackColor = Color.White
        Fecha.Enabled = False
        Fecha.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold)
        Fecha.Location = New Point(377, 14)
        Fecha.Margin = New Padding(4, 3, 4, 3)
        Fecha.Name = "Fecha"
        Fecha.ReadOnly = True
        Fecha.RightToLeft = RightToLeft.Yes
        Fecha.Size = New Size(136, 22)
        Fecha.TabIndex = 51
        Fecha.TextAlign = HorizontalAlignment.Center
        ' 
        ' Pagos_caja
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 590)
        Controls.Add(Panel3)
        FormBorderStyle = FormBorderStyle.None
        Name = "Pagos_caja"
        Text = "Pagos_caja"
        Panel3.ResumeLayout(False)
        Panel3.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents nuevo As Button
    Friend WithEvents cancel As Button
    Friend WithEvents guarda As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents CBFP As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ven As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents tot As TextBox
    Friend WithEvents conc As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Fecha As TextBox
End Class
