<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Version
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Version))
        PictureBox1 = New PictureBox()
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
        Panel1 = New Panel()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel1.SuspendLayout()
        SuspendLayout()
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(3, 3)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(221, 62)
        PictureBox1.TabIndex = 0
        PictureBox1.TabStop = False
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Font = New Font("Segoe UI", 10F)
        Label24.Location = New Point(54, 99)
        Label24.Name = "Label24"
        Label24.Size = New Size(129, 19)
        Label24.TabIndex = 134
        Label24.Text = "Vesion del Sistema :"
        Label24.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Segoe UI", 10F)
        Label25.Location = New Point(135, 197)
        Label25.Name = "Label25"
        Label25.Size = New Size(48, 19)
        Label25.TabIndex = 133
        Label25.Text = "Serial :"
        Label25.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.Font = New Font("Segoe UI", 10F)
        Label26.Location = New Point(89, 171)
        Label26.Name = "Label26"
        Label26.Size = New Size(94, 19)
        Label26.TabIndex = 132
        Label26.Text = "Licencia para :"
        Label26.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.Font = New Font("Segoe UI", 10F)
        Label29.Location = New Point(71, 147)
        Label29.Name = "Label29"
        Label29.Size = New Size(112, 19)
        Label29.TabIndex = 131
        Label29.Text = "Tipo de Licencia :"
        Label29.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Font = New Font("Segoe UI", 10F)
        Label30.Location = New Point(54, 123)
        Label30.Name = "Label30"
        Label30.Size = New Size(129, 19)
        Label30.TabIndex = 130
        Label30.Text = "Vesion del Sistema :"
        Label30.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label19.Location = New Point(191, 99)
        Label19.Name = "Label19"
        Label19.Size = New Size(127, 17)
        Label19.TabIndex = 129
        Label19.Text = "Vesion del Sistema :"
        Label19.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label20.Location = New Point(191, 197)
        Label20.Name = "Label20"
        Label20.Size = New Size(47, 17)
        Label20.TabIndex = 128
        Label20.Text = "Serial :"
        Label20.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label21.Location = New Point(191, 171)
        Label21.Name = "Label21"
        Label21.Size = New Size(92, 17)
        Label21.TabIndex = 127
        Label21.Text = "Licencia para :"
        Label21.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label22.Location = New Point(191, 146)
        Label22.Name = "Label22"
        Label22.Size = New Size(110, 17)
        Label22.TabIndex = 126
        Label22.Text = "Tipo de Licencia :"
        Label22.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold)
        Label23.Location = New Point(191, 123)
        Label23.Name = "Label23"
        Label23.Size = New Size(127, 17)
        Label23.TabIndex = 125
        Label23.Text = "Vesion del Sistema :"
        Label23.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.Black
        Panel1.Controls.Add(PictureBox1)
        Panel1.Location = New Point(-2, -2)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(435, 68)
        Panel1.TabIndex = 376
        ' 
        ' Version
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(421, 231)
        Controls.Add(Panel1)
        Controls.Add(Label24)
        Controls.Add(Label25)
        Controls.Add(Label26)
        Controls.Add(Label29)
        Controls.Add(Label30)
        Controls.Add(Label19)
        Controls.Add(Label20)
        Controls.Add(Label21)
        Controls.Add(Label22)
        Controls.Add(Label23)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "Version"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Acerca del Sistema"
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Panel1 As Panel
End Class
