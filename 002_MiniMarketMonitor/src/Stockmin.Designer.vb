<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Stockmin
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
        Panel5 = New Panel()
        Cbprov = New ComboBox()
        Label9 = New Label()
        DataGridView2 = New DataGridView()
        Panel5.SuspendLayout()
        CType(DataGridView2, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Panel5
        ' 
        Panel5.Anchor = AnchorStyles.Left
        Panel5.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel5.Controls.Add(Cbprov)
        Panel5.Controls.Add(Label9)
        Panel5.Controls.Add(DataGridView2)
        Panel5.Location = New Point(144, 36)
        Panel5.Margin = New Padding(4, 3, 4, 3)
        Panel5.Name = "Panel5"
        Panel5.Size = New Size(1078, 489)
        Panel5.TabIndex = 340
        ' 
        ' Cbprov
        ' 
        Cbprov.FormattingEnabled = True
        Cbprov.Location = New Point(16, 35)
        Cbprov.Margin = New Padding(4, 3, 4, 3)
        Cbprov.Name = "Cbprov"
        Cbprov.Size = New Size(370, 23)
        Cbprov.TabIndex = 368
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Microsoft Sans Serif", 9F)
        Label9.ForeColor = Color.White
        Label9.ImeMode = ImeMode.NoControl
        Label9.Location = New Point(13, 13)
        Label9.Margin = New Padding(4, 0, 4, 0)
        Label9.Name = "Label9"
        Label9.Size = New Size(69, 15)
        Label9.TabIndex = 367
        Label9.Text = "Proveedor :"
        ' 
        ' DataGridView2
        ' 
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.AllowUserToResizeRows = False
        DataGridView2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView2.Location = New Point(16, 69)
        DataGridView2.Margin = New Padding(4, 3, 4, 3)
        DataGridView2.Name = "DataGridView2"
        DataGridView2.Size = New Size(1044, 403)
        DataGridView2.TabIndex = 0
        ' 
        ' Stockmin
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 590)
        Controls.Add(Panel5)
        FormBorderStyle = FormBorderStyle.None
        Name = "Stockmin"
        Text = "Stockmin"
        Panel5.ResumeLayout(False)
        Panel5.PerformLayout()
        CType(DataGridView2, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents Panel5 As Panel
    Friend WithEvents Cbprov As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents DataGridView2 As DataGridView
End Class
