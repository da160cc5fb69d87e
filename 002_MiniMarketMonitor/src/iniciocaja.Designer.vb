<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class iniciocaja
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
        Panel1 = New Panel()
        cancelar = New Button()
        editarf = New Button()
        guardarf = New Button()
        tcam = New TextBox()
        Label1 = New Label()
        Panel1.SuspendLayout()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel1.Controls.Add(cancelar)
        Panel1.Controls.Add(editarf)
        Panel1.Controls.Add(guardarf)
        Panel1.Controls.Add(tcam)
        Panel1.Controls.Add(Label1)
        Panel1.Location = New Point(436, 153)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(495, 113)
        Panel1.TabIndex = 17
        ' 
        ' cancelar
        ' 
        cancelar.BackColor = Color.Red
        cancelar.BackgroundImageLayout = ImageLayout.None
        cancelar.FlatStyle = FlatStyle.Flat
        cancelar.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        cancelar.ForeColor = Color.White
        cancelar.ImageAlign = ContentAlignment.MiddleLeft
        cancelar.ImeMode = ImeMode.NoControl
        cancelar.Location = New Point(249, 46)
        cancelar.Margin = New Padding(4, 3, 4, 3)
        cancelar.Name = "cancelar"
        cancelar.Size = New Size(99, 32)
        cancelar.TabIndex = 116
        cancelar.Text = "Cancelar"
        cancelar.UseVisualStyleBackColor = False
        ' 
        ' editarf
        ' 
        editarf.BackColor = Color.SteelBlue
        editarf.BackgroundImageLayout = ImageLayout.None
        editarf.FlatStyle = FlatStyle.Flat
        editarf.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        editarf.ForeColor = Color.White
        editarf.ImageAlign = ContentAlignment.MiddleLeft
        editarf.ImeMode = ImeMode.NoControl
        editarf.Location = New Point(368, 46)
        editarf.Margin = New Padding(4, 3, 4, 3)
        editarf.Name = "editarf"
        editarf.Size = New Size(99, 32)
        editarf.TabIndex = 115
        editarf.Text = "Editar"
        editarf.UseVisualStyleBackColor = False
        ' 
        ' guardarf
        ' 
        guardarf.BackColor = Color.OliveDrab
        guardarf.BackgroundImageLayout = ImageLayout.None
        guardarf.FlatStyle = FlatStyle.Flat
        guardarf.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        guardarf.ForeColor = SystemColors.ButtonFace
        guardarf.ImageAlign = ContentAlignment.MiddleLeft
        guardarf.ImeMode = ImeMode.NoControl
        guardarf.Location = New Point(368, 46)
        guardarf.Margin = New Padding(4, 3, 4, 3)
        guardarf.Name = "guardarf"
        guardarf.Size = New Size(99, 32)
        guardarf.TabIndex = 114
        guardarf.Text = "Guardar"
        guardarf.UseVisualStyleBackColor = False
        ' 
        ' tcam
        ' 
        tcam.Location = New Point(71, 53)
        tcam.Name = "tcam"
        tcam.Size = New Size(141, 23)
        tcam.TabIndex = 111
        tcam.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("Segoe UI", 10F)
        Label1.ForeColor = Color.White
        Label1.Location = New Point(67, 24)
        Label1.Name = "Label1"
        Label1.Size = New Size(145, 19)
        Label1.TabIndex = 11
        Label1.Text = "Cambio Inicio de caja :"
        ' 
        ' iniciocaja
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 590)
        Controls.Add(Panel1)
        FormBorderStyle = FormBorderStyle.None
        Name = "iniciocaja"
        Text = "iniciocaja"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents tcam As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents editarf As Button
    Friend WithEvents guardarf As Button
    Friend WithEvents cancelar As Button
End Class
