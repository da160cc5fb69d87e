<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivationForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActivationForm))
        LabelTitle = New Label()
        LabelHwid = New Label()
        TxtHwid = New TextBox()
        BtnCopy = New Button()
        LabelCode = New Label()
        TxtCode = New TextBox()
        BtnActivate = New Button()
        BtnCancel = New Button()
        SuspendLayout()
        ' 
        ' LabelTitle
        ' 
        LabelTitle.Font = New Font("Microsoft Sans Serif", 16F, FontStyle.Bold)
        LabelTitle.ForeColor = Color.FromArgb(99, 102, 241)
        LabelTitle.Location = New Point(12, 19)
        LabelTitle.Name = "LabelTitle"
        LabelTitle.Size = New Size(460, 35)
        LabelTitle.TabIndex = 0
        LabelTitle.Text = "Activación de Licencia Dorsavia"
        LabelTitle.TextAlign = ContentAlignment.TopCenter
        ' 
        ' LabelHwid
        ' 
        LabelHwid.AutoSize = True
        LabelHwid.Font = New Font("Segoe UI", 9F, FontStyle.Bold)
        LabelHwid.ForeColor = Color.FromArgb(226, 232, 240)
        LabelHwid.Location = New Point(20, 68)
        LabelHwid.Name = "LabelHwid"
        LabelHwid.Size = New Size(231, 15)
        LabelHwid.TabIndex = 1
        LabelHwid.Text = "ID de Hardware de esta PC (Fingerprint):"
        ' 
        ' TxtHwid
        ' 
        TxtHwid.BackColor = Color.FromArgb(15, 23, 42)
        TxtHwid.BorderStyle = BorderStyle.FixedSingle
        TxtHwid.Font = New Font("Consolas", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        TxtHwid.ForeColor = Color.FromArgb(56, 189, 248)
        TxtHwid.Location = New Point(23, 90)
        TxtHwid.Name = "TxtHwid"
        TxtHwid.ReadOnly = True
        TxtHwid.Size = New Size(325, 25)
        TxtHwid.TabIndex = 2
        TxtHwid.TextAlign = HorizontalAlignment.Center
        ' 
        ' BtnCopy
        ' 
        BtnCopy.BackColor = Color.FromArgb(30, 41, 59)
        BtnCopy.FlatStyle = FlatStyle.Flat
        BtnCopy.Font = New Font("Segoe UI", 9F, FontStyle.Bold)
        BtnCopy.ForeColor = Color.White
        BtnCopy.Location = New Point(354, 89)
        BtnCopy.Name = "BtnCopy"
        BtnCopy.Size = New Size(107, 26)
        BtnCopy.TabIndex = 3
        BtnCopy.Text = "Copiar ID"
        BtnCopy.UseVisualStyleBackColor = False
        ' 
        ' LabelCode
        ' 
        LabelCode.AutoSize = True
        LabelCode.Font = New Font("Segoe UI", 9F, FontStyle.Bold)
        LabelCode.ForeColor = Color.FromArgb(226, 232, 240)
        LabelCode.Location = New Point(20, 137)
        LabelCode.Name = "LabelCode"
        LabelCode.Size = New Size(181, 15)
        LabelCode.TabIndex = 4
        LabelCode.Text = "Ingrese el código de activación:"
        ' 
        ' TxtCode
        ' 
        TxtCode.BackColor = Color.FromArgb(15, 23, 42)
        TxtCode.BorderStyle = BorderStyle.FixedSingle
        TxtCode.Font = New Font("Consolas", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TxtCode.ForeColor = Color.FromArgb(16, 185, 129)
        TxtCode.Location = New Point(23, 159)
        TxtCode.Multiline = True
        TxtCode.Name = "TxtCode"
        TxtCode.ScrollBars = ScrollBars.Vertical
        TxtCode.Size = New Size(438, 142)
        TxtCode.TabIndex = 5
        ' 
        ' BtnActivate
        ' 
        BtnActivate.BackColor = Color.FromArgb(99, 102, 241)
        BtnActivate.FlatStyle = FlatStyle.Flat
        BtnActivate.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        BtnActivate.ForeColor = Color.White
        BtnActivate.Location = New Point(202, 319)
        BtnActivate.Name = "BtnActivate"
        BtnActivate.Size = New Size(259, 38)
        BtnActivate.TabIndex = 6
        BtnActivate.Text = "Registrar y Activar Licencia"
        BtnActivate.UseVisualStyleBackColor = False
        ' 
        ' BtnCancel
        ' 
        BtnCancel.BackColor = Color.FromArgb(15, 23, 42)
        BtnCancel.FlatStyle = FlatStyle.Flat
        BtnCancel.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        BtnCancel.ForeColor = Color.FromArgb(148, 163, 184)
        BtnCancel.Location = New Point(23, 319)
        BtnCancel.Name = "BtnCancel"
        BtnCancel.Size = New Size(163, 38)
        BtnCancel.TabIndex = 7
        BtnCancel.Text = "Salir sin Activar"
        BtnCancel.UseVisualStyleBackColor = False
        ' 
        ' ActivationForm
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(42, 52, 93)
        ClientSize = New Size(484, 381)
        Controls.Add(BtnCancel)
        Controls.Add(BtnActivate)
        Controls.Add(TxtCode)
        Controls.Add(LabelCode)
        Controls.Add(BtnCopy)
        Controls.Add(TxtHwid)
        Controls.Add(LabelHwid)
        Controls.Add(LabelTitle)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MinimizeBox = False
        Name = "ActivationForm"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Activación del Servidor Dorsavia"
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents LabelTitle As Label
    Friend WithEvents LabelHwid As Label
    Friend WithEvents TxtHwid As TextBox
    Friend WithEvents BtnCopy As Button
    Friend WithEvents LabelCode As Label
    Friend WithEvents TxtCode As TextBox
    Friend WithEvents BtnActivate As Button
    Friend WithEvents BtnCancel As Button
End Class
