<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aviso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aviso))
        PictureBox1 = New PictureBox()
        PictureBox2 = New PictureBox()
        Label1 = New Label()
        Label2 = New Label()
        Label3 = New Label()
        Button1 = New Button()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(-2, 12)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(226, 80)
        PictureBox1.TabIndex = 0
        PictureBox1.TabStop = False
        ' 
        ' PictureBox2
        ' 
        PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), Image)
        PictureBox2.Location = New Point(8, 98)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New Size(216, 181)
        PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox2.TabIndex = 1
        PictureBox2.TabStop = False
        ' 
        ' Label1
        ' 
        Label1.Font = New Font("Microsoft Sans Serif", 15.75F)
        Label1.ForeColor = Color.Yellow
        Label1.Location = New Point(241, 12)
        Label1.Name = "Label1"
        Label1.Size = New Size(256, 67)
        Label1.TabIndex = 2
        Label1.Text = "No es posible acceder al sistema"
        Label1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label2
        ' 
        Label2.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Label2.ForeColor = Color.White
        Label2.Location = New Point(241, 82)
        Label2.Name = "Label2"
        Label2.Size = New Size(256, 26)
        Label2.TabIndex = 3
        Label2.Text = "Posibles causas :"
        Label2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label3
        ' 
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImageAlign = ContentAlignment.MiddleLeft
        Label3.Location = New Point(241, 113)
        Label3.Name = "Label3"
        Label3.Size = New Size(256, 165)
        Label3.TabIndex = 4
        Label3.Text = "causa"
        ' 
        ' Button1
        ' 
        Button1.BackColor = Color.DarkOrchid
        Button1.BackgroundImageLayout = ImageLayout.None
        Button1.FlatStyle = FlatStyle.Flat
        Button1.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Button1.ForeColor = Color.White
        Button1.ImageAlign = ContentAlignment.MiddleLeft
        Button1.ImeMode = ImeMode.NoControl
        Button1.Location = New Point(231, 243)
        Button1.Margin = New Padding(4, 3, 4, 3)
        Button1.Name = "Button1"
        Button1.Size = New Size(266, 32)
        Button1.TabIndex = 376
        Button1.Text = "Ingresar Código de activación"
        Button1.UseVisualStyleBackColor = False
        ' 
        ' Aviso
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = SystemColors.ActiveCaptionText
        ClientSize = New Size(509, 292)
        Controls.Add(Button1)
        Controls.Add(Label3)
        Controls.Add(Label2)
        Controls.Add(Label1)
        Controls.Add(PictureBox2)
        Controls.Add(PictureBox1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximumSize = New Size(525, 442)
        Name = "Aviso"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Dorsavia - Aviso Importante"
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox2, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Button1 As Button
End Class
