<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mp_config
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
        editar = New Button()
        cancel = New Button()
        guarda = New Button()
        GroupBox1 = New GroupBox()
        test = New RadioButton()
        prod = New RadioButton()
        Label3 = New Label()
        tcs = New TextBox()
        Label8 = New Label()
        tuis = New TextBox()
        Label10 = New Label()
        tta = New TextBox()
        Label11 = New Label()
        Label2 = New Label()
        TabControl1 = New TabControl()
        TabPage1 = New TabPage()
        TabPage2 = New TabPage()
        Panel2 = New Panel()
        DataGridView1 = New DataGridView()
        Nuevo = New Button()
        Button1 = New Button()
        Button2 = New Button()
        Button3 = New Button()
        tqr = New TextBox()
        Label7 = New Label()
        teid = New TextBox()
        Label12 = New Label()
        tsid = New TextBox()
        Label1 = New Label()
        tpid = New TextBox()
        Label4 = New Label()
        tnc = New TextBox()
        Label5 = New Label()
        Label9 = New Label()
        TabPage3 = New TabPage()
        Panel3 = New Panel()
        Cb_Cajas = New ComboBox()
        Button6 = New Button()
        Label15 = New Label()
        Label16 = New Label()
        Panel1.SuspendLayout()
        GroupBox1.SuspendLayout()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        TabPage2.SuspendLayout()
        Panel2.SuspendLayout()
        CType(DataGridView1, ComponentModel.ISupportInitialize).BeginInit()
        TabPage3.SuspendLayout()
        Panel3.SuspendLayout()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel1.Controls.Add(editar)
        Panel1.Controls.Add(cancel)
        Panel1.Controls.Add(guarda)
        Panel1.Controls.Add(GroupBox1)
        Panel1.Controls.Add(tcs)
        Panel1.Controls.Add(Label8)
        Panel1.Controls.Add(tuis)
        Panel1.Controls.Add(Label10)
        Panel1.Controls.Add(tta)
        Panel1.Controls.Add(Label11)
        Panel1.Controls.Add(Label2)
        Panel1.Location = New Point(327, 63)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(481, 379)
        Panel1.TabIndex = 1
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
        editar.Location = New Point(353, 328)
        editar.Margin = New Padding(4, 3, 4, 3)
        editar.Name = "editar"
        editar.Size = New Size(99, 32)
        editar.TabIndex = 341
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
        cancel.Location = New Point(245, 328)
        cancel.Margin = New Padding(4, 3, 4, 3)
        cancel.Name = "cancel"
        cancel.Size = New Size(99, 32)
        cancel.TabIndex = 340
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
        guarda.Location = New Point(353, 328)
        guarda.Margin = New Padding(4, 3, 4, 3)
        guarda.Name = "guarda"
        guarda.Size = New Size(99, 32)
        guarda.TabIndex = 339
        guarda.Text = "Guardar"
        guarda.UseVisualStyleBackColor = False
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(test)
        GroupBox1.Controls.Add(prod)
        GroupBox1.Controls.Add(Label3)
        GroupBox1.Location = New Point(34, 229)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(417, 73)
        GroupBox1.TabIndex = 338
        GroupBox1.TabStop = False
        ' 
        ' test
        ' 
        test.AutoSize = True
        test.ForeColor = Color.White
        test.Location = New Point(7, 42)
        test.Name = "test"
        test.Size = New Size(81, 19)
        test.TabIndex = 338
        test.TabStop = True
        test.Text = "Modo Test"
        test.UseVisualStyleBackColor = True
        ' 
        ' prod
        ' 
        prod.AutoSize = True
        prod.ForeColor = Color.White
        prod.Location = New Point(273, 42)
        prod.Name = "prod"
        prod.Size = New Size(121, 19)
        prod.TabIndex = 337
        prod.TabStop = True
        prod.Text = "Modo Producción"
        prod.UseVisualStyleBackColor = True
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9F)
        Label3.ForeColor = Color.White
        Label3.ImeMode = ImeMode.NoControl
        Label3.Location = New Point(7, 13)
        Label3.Margin = New Padding(4, 0, 4, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(45, 15)
        Label3.TabIndex = 335
        Label3.Text = "Modo :"
        ' 
        ' tcs
        ' 
        tcs.Location = New Point(34, 200)
        tcs.Margin = New Padding(4, 3, 4, 3)
        tcs.Name = "tcs"
        tcs.ReadOnly = True
        tcs.Size = New Size(417, 23)
        tcs.TabIndex = 72
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Microsoft Sans Serif", 9F)
        Label8.ForeColor = Color.White
        Label8.ImeMode = ImeMode.NoControl
        Label8.Location = New Point(31, 178)
        Label8.Margin = New Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New Size(82, 15)
        Label8.TabIndex = 71
        Label8.Text = "ClientSecret  :"
        ' 
        ' tuis
        ' 
        tuis.Location = New Point(34, 149)
        tuis.Margin = New Padding(4, 3, 4, 3)
        tuis.Name = "tuis"
        tuis.ReadOnly = True
        tuis.Size = New Size(417, 23)
        tuis.TabIndex = 70
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Font = New Font("Microsoft Sans Serif", 9F)
        Label10.ForeColor = Color.White
        Label10.ImeMode = ImeMode.NoControl
        Label10.Location = New Point(31, 127)
        Label10.Margin = New Padding(4, 0, 4, 0)
        Label10.Name = "Label10"
        Label10.Size = New Size(51, 15)
        Label10.TabIndex = 69
        Label10.Text = "UserID :"
        ' 
        ' tta
        ' 
        tta.Location = New Point(34, 97)
        tta.Margin = New Padding(4, 3, 4, 3)
        tta.Name = "tta"
        tta.ReadOnly = True
        tta.Size = New Size(417, 23)
        tta.TabIndex = 68
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Font = New Font("Microsoft Sans Serif", 9F)
        Label11.ForeColor = Color.White
        Label11.ImeMode = ImeMode.NoControl
        Label11.Location = New Point(31, 75)
        Label11.Margin = New Padding(4, 0, 4, 0)
        Label11.Name = "Label11"
        Label11.Size = New Size(85, 15)
        Label11.TabIndex = 67
        Label11.Text = "AccessToken :"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.DarkOrange
        Label2.Location = New Point(18, 18)
        Label2.Name = "Label2"
        Label2.Size = New Size(352, 29)
        Label2.TabIndex = 5
        Label2.Text = "Configuración Mercado Pago"
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Location = New Point(99, 47)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(1129, 500)
        TabControl1.TabIndex = 2
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(Panel1)
        TabPage1.Location = New Point(4, 24)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(3)
        TabPage1.Size = New Size(1121, 472)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Configuración"
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' TabPage2
        ' 
        TabPage2.Controls.Add(Panel2)
        TabPage2.Location = New Point(4, 24)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(3)
        TabPage2.Size = New Size(1121, 472)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Cajas"
        TabPage2.UseVisualStyleBackColor = True
        ' 
        ' Panel2
        ' 
        Panel2.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel2.Controls.Add(DataGridView1)
        Panel2.Controls.Add(Nuevo)
        Panel2.Controls.Add(Button1)
        Panel2.Controls.Add(Button2)
        Panel2.Controls.Add(Button3)
        Panel2.Controls.Add(tqr)
        Panel2.Controls.Add(Label7)
        Panel2.Controls.Add(teid)
        Panel2.Controls.Add(Label12)
        Panel2.Controls.Add(tsid)
        Panel2.Controls.Add(Label1)
        Panel2.Controls.Add(tpid)
        Panel2.Controls.Add(Label4)
        Panel2.Controls.Add(tnc)
        Panel2.Controls.Add(Label5)
        Panel2.Controls.Add(Label9)
        Panel2.Location = New Point(152, 42)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(807, 404)
        Panel2.TabIndex = 2
        ' 
        ' DataGridView1
        ' 
        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView1.Location = New Point(18, 53)
        DataGridView1.Margin = New Padding(4, 3, 4, 3)
        DataGridView1.Name = "DataGridView1"
        DataGridView1.Size = New Size(322, 324)
        DataGridView1.TabIndex = 339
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
        Nuevo.Location = New Point(555, 345)
        Nuevo.Margin = New Padding(4, 3, 4, 3)
        Nuevo.Name = "Nuevo"
        Nuevo.Size = New Size(99, 32)
        Nuevo.TabIndex = 338
        Nuevo.Text = "Nuevo"
        Nuevo.UseVisualStyleBackColor = False
        ' 
        ' Button1
        ' 
        Button1.BackColor = Color.SteelBlue
        Button1.BackgroundImageLayout = ImageLayout.None
        Button1.FlatStyle = FlatStyle.Flat
        Button1.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Button1.ForeColor = Color.White
        Button1.ImageAlign = ContentAlignment.MiddleLeft
        Button1.ImeMode = ImeMode.NoControl
        Button1.Location = New Point(683, 345)
        Button1.Margin = New Padding(4, 3, 4, 3)
        Button1.Name = "Button1"
        Button1.Size = New Size(99, 32)
        Button1.TabIndex = 337
        Button1.Text = "Editar"
        Button1.UseVisualStyleBackColor = False
        ' 
        ' Button2
        ' 
        Button2.BackColor = Color.Red
        Button2.BackgroundImageLayout = ImageLayout.None
        Button2.FlatStyle = FlatStyle.Flat
        Button2.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Button2.ForeColor = SystemColors.ButtonFace
        Button2.ImageAlign = ContentAlignment.MiddleLeft
        Button2.ImeMode = ImeMode.NoControl
        Button2.Location = New Point(555, 345)
        Button2.Margin = New Padding(4, 3, 4, 3)
        Button2.Name = "Button2"
        Button2.Size = New Size(99, 32)
        Button2.TabIndex = 336
        Button2.Text = "Cancelar"
        Button2.UseVisualStyleBackColor = False
        ' 
        ' Button3
        ' 
        Button3.BackColor = Color.OliveDrab
        Button3.BackgroundImageLayout = ImageLayout.None
        Button3.FlatStyle = FlatStyle.Flat
        Button3.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Button3.ForeColor = SystemColors.ButtonFace
        Button3.ImageAlign = ContentAlignment.MiddleLeft
        Button3.ImeMode = ImeMode.NoControl
        Button3.Location = New Point(683, 345)
        Button3.Margin = New Padding(4, 3, 4, 3)
        Button3.Name = "Button3"
        Button3.Size = New Size(99, 32)
        Button3.TabIndex = 335
        Button3.Text = "Guardar"
        Button3.UseVisualStyleBackColor = False
        ' 
        ' tqr
        ' 
        tqr.Location = New Point(360, 290)
        tqr.Margin = New Padding(4, 3, 4, 3)
        tqr.Name = "tqr"
        tqr.ReadOnly = True
        tqr.Size = New Size(417, 23)
        tqr.TabIndex = 82
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Microsoft Sans Serif", 9F)
        Label7.ForeColor = Color.White
        Label7.ImeMode = ImeMode.NoControl
        Label7.Location = New Point(357, 268)
        Label7.Margin = New Padding(4, 0, 4, 0)
        Label7.Name = "Label7"
        Label7.Size = New Size(248, 15)
        Label7.TabIndex = 81
        Label7.Text = "QR_Fijo_Link : (Es la URL de su codigo QR)"
        ' 
        ' teid
        ' 
        teid.Location = New Point(360, 238)
        teid.Margin = New Padding(4, 3, 4, 3)
        teid.Name = "teid"
        teid.ReadOnly = True
        teid.Size = New Size(417, 23)
        teid.TabIndex = 80
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Font = New Font("Microsoft Sans Serif", 9F)
        Label12.ForeColor = Color.White
        Label12.ImeMode = ImeMode.NoControl
        Label12.Location = New Point(357, 216)
        Label12.Margin = New Padding(4, 0, 4, 0)
        Label12.Name = "Label12"
        Label12.Size = New Size(394, 15)
        Label12.TabIndex = 79
        Label12.Text = "ExternalIDCaja : (Es el nombre de la caja que figura en Mercado Pago)"
        ' 
        ' tsid
        ' 
        tsid.Location = New Point(360, 185)
        tsid.Margin = New Padding(4, 3, 4, 3)
        tsid.Name = "tsid"
        tsid.ReadOnly = True
        tsid.Size = New Size(417, 23)
        tsid.TabIndex = 78
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9F)
        Label1.ForeColor = Color.White
        Label1.ImeMode = ImeMode.NoControl
        Label1.Location = New Point(357, 163)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(73, 15)
        Label1.TabIndex = 77
        Label1.Text = "SucursalID :"
        ' 
        ' tpid
        ' 
        tpid.Location = New Point(360, 134)
        tpid.Margin = New Padding(4, 3, 4, 3)
        tpid.Name = "tpid"
        tpid.ReadOnly = True
        tpid.Size = New Size(417, 23)
        tpid.TabIndex = 76
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Microsoft Sans Serif", 9F)
        Label4.ForeColor = Color.White
        Label4.ImeMode = ImeMode.NoControl
        Label4.Location = New Point(357, 112)
        Label4.Margin = New Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(60, 15)
        Label4.TabIndex = 75
        Label4.Text = "POS_ID : "
        ' 
        ' tnc
        ' 
        tnc.Location = New Point(360, 82)
        tnc.Margin = New Padding(4, 3, 4, 3)
        tnc.Name = "tnc"
        tnc.ReadOnly = True
        tnc.Size = New Size(417, 23)
        tnc.TabIndex = 74
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Microsoft Sans Serif", 9F)
        Label5.ForeColor = Color.White
        Label5.ImeMode = ImeMode.NoControl
        Label5.Location = New Point(357, 60)
        Label5.Margin = New Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(425, 15)
        Label5.TabIndex = 73
        Label5.Text = "Nombre de la Caja : (Asignele un mobre a la caja por ejempli: Caja principal)"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label9.ForeColor = Color.DarkOrange
        Label9.Location = New Point(18, 18)
        Label9.Name = "Label9"
        Label9.Size = New Size(79, 29)
        Label9.TabIndex = 5
        Label9.Text = "Cajas"
        ' 
        ' TabPage3
        ' 
        TabPage3.Controls.Add(Panel3)
        TabPage3.Location = New Point(4, 24)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New Size(1121, 472)
        TabPage3.TabIndex = 2
        TabPage3.Text = "Asignar caja"
        TabPage3.UseVisualStyleBackColor = True
        ' 
        ' Panel3
        ' 
        Panel3.BackColor = Color.FromArgb(CByte(49), CByte(66), CByte(82))
        Panel3.Controls.Add(Cb_Cajas)
        Panel3.Controls.Add(Button6)
        Panel3.Controls.Add(Label15)
        Panel3.Controls.Add(Label16)
        Panel3.Location = New Point(317, 84)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(441, 355)
        Panel3.TabIndex = 2
        ' 
        ' Cb_Cajas
        ' 
        Cb_Cajas.FormattingEnabled = True
        Cb_Cajas.Location = New Point(18, 88)
        Cb_Cajas.Name = "Cb_Cajas"
        Cb_Cajas.Size = New Size(400, 23)
        Cb_Cajas.TabIndex = 340
        ' 
        ' Button6
        ' 
        Button6.BackColor = Color.OliveDrab
        Button6.BackgroundImageLayout = ImageLayout.None
        Button6.FlatStyle = FlatStyle.Flat
        Button6.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Bold)
        Button6.ForeColor = SystemColors.ButtonFace
        Button6.ImageAlign = ContentAlignment.MiddleLeft
        Button6.ImeMode = ImeMode.NoControl
        Button6.Location = New Point(319, 144)
        Button6.Margin = New Padding(4, 3, 4, 3)
        Button6.Name = "Button6"
        Button6.Size = New Size(99, 32)
        Button6.TabIndex = 339
        Button6.Text = "Guardar"
        Button6.UseVisualStyleBackColor = False
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Font = New Font("Microsoft Sans Serif", 9F)
        Label15.ForeColor = Color.White
        Label15.ImeMode = ImeMode.NoControl
        Label15.Location = New Point(13, 70)
        Label15.Margin = New Padding(4, 0, 4, 0)
        Label15.Name = "Label15"
        Label15.Size = New Size(44, 15)
        Label15.TabIndex = 67
        Label15.Text = "Cajas :"
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Font = New Font("Microsoft Sans Serif", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label16.ForeColor = Color.DarkOrange
        Label16.Location = New Point(18, 18)
        Label16.Name = "Label16"
        Label16.Size = New Size(322, 29)
        Label16.TabIndex = 5
        Label16.Text = "Asignar caja a este equipo"
        ' 
        ' Mp_config
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1366, 594)
        Controls.Add(TabControl1)
        FormBorderStyle = FormBorderStyle.None
        MaximumSize = New Size(1366, 594)
        Name = "Mp_config"
        Text = "Mp_config"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabPage2.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Panel2.PerformLayout()
        CType(DataGridView1, ComponentModel.ISupportInitialize).EndInit()
        TabPage3.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        Panel3.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents tcs As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tuis As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents tta As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents test As RadioButton
    Friend WithEvents prod As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents editar As Button
    Friend WithEvents cancel As Button
    Friend WithEvents guarda As Button
    Friend WithEvents tqr As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents teid As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents tsid As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents tpid As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tnc As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Nuevo As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Cb_Cajas As ComboBox
    Friend WithEvents Button6 As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents DataGridView1 As DataGridView
End Class
