<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cliente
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
        nombre = New TextBox()
        telfono = New TextBox()
        avi = New CheckBox()
        guarda = New Button()
        cancel = New Button()
        editar = New Button()
        nuevo = New Button()
        Label3 = New Label()
        saldo = New Label()
        Label1 = New Label()
        Label8 = New Label()
        Label2 = New Label()
        DgvCli = New DataGridView()
        Panel1.SuspendLayout()
        CType(DgvCli, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel1.Controls.Add(nombre)
        Panel1.Controls.Add(telfono)
        Panel1.Controls.Add(avi)
        Panel1.Controls.Add(guarda)
        Panel1.Controls.Add(cancel)
        Panel1.Controls.Add(editar)
        Panel1.Controls.Add(nuevo)
        Panel1.Controls.Add(Label3)
        Panel1.Controls.Add(saldo)
        Panel1.Controls.Add(Label1)
        Panel1.Controls.Add(Label8)
        Panel1.Controls.Add(Label2)
        Panel1.Controls.Add(DgvCli)
        Panel1.Location = New Point(428, 65)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(510, 485)
        Panel1.TabIndex = 0
        ' 
        ' nombre
        ' 
        nombre.Location = New Point(18, 390)
        nombre.Name = "nombre"
        nombre.Size = New Size(219, 23)
        nombre.TabIndex = 56
        ' 
        ' telfono
        ' 
        telfono.Location = New Point(245, 391)
        telfono.Name = "telfono"
        telfono.Size = New Size(119, 23)
        telfono.TabIndex = 55
        ' 
        ' avi
        ' 
        avi.AutoSize = True
        avi.ForeColor = Color.White
        avi.Location = New Point(400, 393)
        avi.Name = "avi"
        avi.Size = New Size(81, 19)
        avi.TabIndex = 54
        avi.Text = "Habilitado"
        avi.UseVisualStyleBackColor = True
        ' 
        ' guarda
        ' 
        guarda.BackColor = Color.FromArgb(CByte(0), CByte(192), CByte(0))
        guarda.BackgroundImageLayout = ImageLayout.Center
        guarda.FlatStyle = FlatStyle.Flat
        guarda.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        guarda.ForeColor = Color.White
        guarda.Location = New Point(381, 432)
        guarda.Name = "guarda"
        guarda.Size = New Size(119, 31)
        guarda.TabIndex = 53
        guarda.Text = "Guardar"
        guarda.UseVisualStyleBackColor = False
        ' 
        ' cancel
        ' 
        cancel.BackColor = Color.Red
        cancel.BackgroundImageLayout = ImageLayout.Center
        cancel.FlatStyle = FlatStyle.Flat
        cancel.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        cancel.ForeColor = Color.White
        cancel.Location = New Point(245, 432)
        cancel.Name = "cancel"
        cancel.Size = New Size(119, 31)
        cancel.TabIndex = 52
        cancel.Text = "Cancelar"
        cancel.UseVisualStyleBackColor = False
        ' 
        ' editar
        ' 
        editar.BackColor = Color.FromArgb(CByte(128), CByte(128), CByte(255))
        editar.BackgroundImageLayout = ImageLayout.Center
        editar.FlatStyle = FlatStyle.Flat
        editar.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        editar.ForeColor = Color.White
        editar.Location = New Point(381, 432)
        editar.Name = "editar"
        editar.Size = New Size(119, 31)
        editar.TabIndex = 51
        editar.Text = "Editar"
        editar.UseVisualStyleBackColor = False
        ' 
        ' nuevo
        ' 
        nuevo.BackColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        nuevo.BackgroundImageLayout = ImageLayout.Center
        nuevo.FlatStyle = FlatStyle.Flat
        nuevo.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        nuevo.ForeColor = Color.White
        nuevo.Location = New Point(245, 432)
        nuevo.Name = "nuevo"
        nuevo.Size = New Size(119, 31)
        nuevo.TabIndex = 50
        nuevo.Text = "Nuevo"
        nuevo.UseVisualStyleBackColor = False
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.ForeColor = Color.White
        Label3.Location = New Point(18, 417)
        Label3.Name = "Label3"
        Label3.Size = New Size(42, 15)
        Label3.TabIndex = 49
        Label3.Text = "Saldo :"
        ' 
        ' saldo
        ' 
        saldo.BackColor = Color.Black
        saldo.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        saldo.ForeColor = Color.Chartreuse
        saldo.Location = New Point(18, 432)
        saldo.Name = "saldo"
        saldo.Size = New Size(219, 35)
        saldo.TabIndex = 48
        saldo.Text = "0"
        saldo.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.ForeColor = Color.White
        Label1.Location = New Point(245, 373)
        Label1.Name = "Label1"
        Label1.Size = New Size(59, 15)
        Label1.TabIndex = 46
        Label1.Text = "Teléfono :"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.ForeColor = Color.White
        Label8.Location = New Point(15, 374)
        Label8.Name = "Label8"
        Label8.Size = New Size(57, 15)
        Label8.TabIndex = 44
        Label8.Text = "Nombre :"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.DarkOrange
        Label2.Location = New Point(18, 18)
        Label2.Name = "Label2"
        Label2.Size = New Size(109, 29)
        Label2.TabIndex = 5
        Label2.Text = "Clientes"
        ' 
        ' DgvCli
        ' 
        DgvCli.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DgvCli.Location = New Point(18, 50)
        DgvCli.Name = "DgvCli"
        DgvCli.Size = New Size(482, 317)
        DgvCli.TabIndex = 4
        ' 
        ' cliente
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 594)
        Controls.Add(Panel1)
        FormBorderStyle = FormBorderStyle.None
        Name = "cliente"
        StartPosition = FormStartPosition.CenterParent
        Text = "cliente"
        WindowState = FormWindowState.Maximized
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        CType(DgvCli, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents DgvCli As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents saldo As Label
    Friend WithEvents editar As Button
    Friend WithEvents nuevo As Button
    Friend WithEvents guarda As Button
    Friend WithEvents cancel As Button
    Friend WithEvents avi As CheckBox
    Friend WithEvents nombre As TextBox
    Friend WithEvents telfono As TextBox
End Class
