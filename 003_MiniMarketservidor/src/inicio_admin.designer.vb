<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inicio_admin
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inicio_admin))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CerrarTurnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuentasCtesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArticulosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FamiliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PromosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetirosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InicioDeCajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockMinimosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngresosStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CajasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagosRealizadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerVentasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjustesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FPagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BotonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EquiposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersíonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.contenedor = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RestaurarBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1350, 63)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(220, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.LightGray
        Me.Label4.Location = New System.Drawing.Point(1105, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(230, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Nivel"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightGray
        Me.Label1.Location = New System.Drawing.Point(1105, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.Controls.Add(Me.MenuStrip1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 63)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1350, 33)
        Me.Panel2.TabIndex = 3
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ClientesToolStripMenuItem, Me.ArticulosToolStripMenuItem, Me.CajaToolStripMenuItem, Me.AdToolStripMenuItem, Me.AjustesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1350, 33)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VentasToolStripMenuItem, Me.VerVentasToolStripMenuItem, Me.CerrarTurnoToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(53, 29)
        Me.ToolStripMenuItem1.Text = "Ventas"
        '
        'VentasToolStripMenuItem
        '
        Me.VentasToolStripMenuItem.Name = "VentasToolStripMenuItem"
        Me.VentasToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.VentasToolStripMenuItem.Text = "Ventas"
        '
        'VerVentasToolStripMenuItem
        '
        Me.VerVentasToolStripMenuItem.Name = "VerVentasToolStripMenuItem"
        Me.VerVentasToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.VerVentasToolStripMenuItem.Text = "Ver ventas"
        '
        'CerrarTurnoToolStripMenuItem
        '
        Me.CerrarTurnoToolStripMenuItem.Name = "CerrarTurnoToolStripMenuItem"
        Me.CerrarTurnoToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.CerrarTurnoToolStripMenuItem.Text = "Cerrar Turno"
        '
        'ClientesToolStripMenuItem
        '
        Me.ClientesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientesToolStripMenuItem1, Me.CuentasCtesToolStripMenuItem})
        Me.ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        Me.ClientesToolStripMenuItem.Size = New System.Drawing.Size(61, 29)
        Me.ClientesToolStripMenuItem.Text = "Clientes"
        '
        'ClientesToolStripMenuItem1
        '
        Me.ClientesToolStripMenuItem1.Name = "ClientesToolStripMenuItem1"
        Me.ClientesToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ClientesToolStripMenuItem1.Text = "Clientes"
        '
        'CuentasCtesToolStripMenuItem
        '
        Me.CuentasCtesToolStripMenuItem.Name = "CuentasCtesToolStripMenuItem"
        Me.CuentasCtesToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.CuentasCtesToolStripMenuItem.Text = "Cuentas Ctes."
        '
        'ArticulosToolStripMenuItem
        '
        Me.ArticulosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArtículosToolStripMenuItem, Me.FamiliasToolStripMenuItem, Me.PromosToolStripMenuItem})
        Me.ArticulosToolStripMenuItem.Name = "ArticulosToolStripMenuItem"
        Me.ArticulosToolStripMenuItem.Size = New System.Drawing.Size(66, 29)
        Me.ArticulosToolStripMenuItem.Text = "Articulos"
        '
        'ArtículosToolStripMenuItem
        '
        Me.ArtículosToolStripMenuItem.Name = "ArtículosToolStripMenuItem"
        Me.ArtículosToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ArtículosToolStripMenuItem.Text = "Artículos"
        '
        'FamiliasToolStripMenuItem
        '
        Me.FamiliasToolStripMenuItem.Name = "FamiliasToolStripMenuItem"
        Me.FamiliasToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.FamiliasToolStripMenuItem.Text = "Familias"
        '
        'PromosToolStripMenuItem
        '
        Me.PromosToolStripMenuItem.Name = "PromosToolStripMenuItem"
        Me.PromosToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.PromosToolStripMenuItem.Text = "Promos"
        '
        'CajaToolStripMenuItem
        '
        Me.CajaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PagosToolStripMenuItem, Me.RetirosToolStripMenuItem, Me.InicioDeCajaToolStripMenuItem})
        Me.CajaToolStripMenuItem.Name = "CajaToolStripMenuItem"
        Me.CajaToolStripMenuItem.Size = New System.Drawing.Size(42, 29)
        Me.CajaToolStripMenuItem.Text = "Caja"
        '
        'PagosToolStripMenuItem
        '
        Me.PagosToolStripMenuItem.Name = "PagosToolStripMenuItem"
        Me.PagosToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PagosToolStripMenuItem.Text = "Pagos"
        '
        'RetirosToolStripMenuItem
        '
        Me.RetirosToolStripMenuItem.Name = "RetirosToolStripMenuItem"
        Me.RetirosToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.RetirosToolStripMenuItem.Text = "Retiros"
        '
        'InicioDeCajaToolStripMenuItem
        '
        Me.InicioDeCajaToolStripMenuItem.Name = "InicioDeCajaToolStripMenuItem"
        Me.InicioDeCajaToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.InicioDeCajaToolStripMenuItem.Text = "Inicio de caja"
        '
        'AdToolStripMenuItem
        '
        Me.AdToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProveedoresToolStripMenuItem, Me.VendedoresToolStripMenuItem, Me.StockMinimosToolStripMenuItem, Me.IngresosStockToolStripMenuItem, Me.CajasToolStripMenuItem, Me.PagosRealizadosToolStripMenuItem, Me.VerVentasToolStripMenuItem1})
        Me.AdToolStripMenuItem.Name = "AdToolStripMenuItem"
        Me.AdToolStripMenuItem.Size = New System.Drawing.Size(55, 29)
        Me.AdToolStripMenuItem.Text = "Admin"
        '
        'ProveedoresToolStripMenuItem
        '
        Me.ProveedoresToolStripMenuItem.Name = "ProveedoresToolStripMenuItem"
        Me.ProveedoresToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ProveedoresToolStripMenuItem.Text = "Proveedores"
        '
        'VendedoresToolStripMenuItem
        '
        Me.VendedoresToolStripMenuItem.Name = "VendedoresToolStripMenuItem"
        Me.VendedoresToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VendedoresToolStripMenuItem.Text = "Vendedores"
        '
        'StockMinimosToolStripMenuItem
        '
        Me.StockMinimosToolStripMenuItem.Name = "StockMinimosToolStripMenuItem"
        Me.StockMinimosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.StockMinimosToolStripMenuItem.Text = "Stock Minimos"
        '
        'IngresosStockToolStripMenuItem
        '
        Me.IngresosStockToolStripMenuItem.Name = "IngresosStockToolStripMenuItem"
        Me.IngresosStockToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.IngresosStockToolStripMenuItem.Text = "Ingresos Stock"
        '
        'CajasToolStripMenuItem
        '
        Me.CajasToolStripMenuItem.Name = "CajasToolStripMenuItem"
        Me.CajasToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CajasToolStripMenuItem.Text = "Ver Cajas y Totales"
        '
        'PagosRealizadosToolStripMenuItem
        '
        Me.PagosRealizadosToolStripMenuItem.Name = "PagosRealizadosToolStripMenuItem"
        Me.PagosRealizadosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PagosRealizadosToolStripMenuItem.Text = "Pagos Realizados"
        '
        'VerVentasToolStripMenuItem1
        '
        Me.VerVentasToolStripMenuItem1.Name = "VerVentasToolStripMenuItem1"
        Me.VerVentasToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.VerVentasToolStripMenuItem1.Text = "Ver Ventas"
        '
        'AjustesToolStripMenuItem
        '
        Me.AjustesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosToolStripMenuItem, Me.FPagoToolStripMenuItem, Me.BotonesToolStripMenuItem, Me.EquiposToolStripMenuItem, Me.ConfigToolStripMenuItem, Me.GenerarBackupToolStripMenuItem, Me.RestaurarBackupToolStripMenuItem, Me.VersíonToolStripMenuItem})
        Me.AjustesToolStripMenuItem.Name = "AjustesToolStripMenuItem"
        Me.AjustesToolStripMenuItem.Size = New System.Drawing.Size(57, 29)
        Me.AjustesToolStripMenuItem.Text = "Ajustes"
        '
        'DatosToolStripMenuItem
        '
        Me.DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        Me.DatosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DatosToolStripMenuItem.Text = "Datos"
        '
        'FPagoToolStripMenuItem
        '
        Me.FPagoToolStripMenuItem.Name = "FPagoToolStripMenuItem"
        Me.FPagoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FPagoToolStripMenuItem.Text = "F. Pago"
        '
        'BotonesToolStripMenuItem
        '
        Me.BotonesToolStripMenuItem.Name = "BotonesToolStripMenuItem"
        Me.BotonesToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BotonesToolStripMenuItem.Text = "Botones"
        '
        'EquiposToolStripMenuItem
        '
        Me.EquiposToolStripMenuItem.Name = "EquiposToolStripMenuItem"
        Me.EquiposToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EquiposToolStripMenuItem.Text = "Equipos"
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ConfigToolStripMenuItem.Text = "Config"
        '
        'VersíonToolStripMenuItem
        '
        Me.VersíonToolStripMenuItem.Name = "VersíonToolStripMenuItem"
        Me.VersíonToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.VersíonToolStripMenuItem.Text = "Acerca del Sistema"
        '
        'contenedor
        '
        Me.contenedor.AutoSize = True
        Me.contenedor.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.contenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contenedor.Location = New System.Drawing.Point(0, 96)
        Me.contenedor.Margin = New System.Windows.Forms.Padding(0)
        Me.contenedor.Name = "contenedor"
        Me.contenedor.Size = New System.Drawing.Size(1350, 585)
        Me.contenedor.TabIndex = 4
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'RestaurarBackupToolStripMenuItem
        '
        Me.RestaurarBackupToolStripMenuItem.Name = "RestaurarBackupToolStripMenuItem"
        Me.RestaurarBackupToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.RestaurarBackupToolStripMenuItem.Text = "Restaurar Backup"
        '
        'GenerarBackupToolStripMenuItem
        '
        Me.GenerarBackupToolStripMenuItem.Name = "GenerarBackupToolStripMenuItem"
        Me.GenerarBackupToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.GenerarBackupToolStripMenuItem.Text = "Generar Backup"
        '
        'inicio_admin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1350, 681)
        Me.Controls.Add(Me.contenedor)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MaximumSize = New System.Drawing.Size(1366, 768)
        Me.MinimumSize = New System.Drawing.Size(1364, 718)
        Me.Name = "inicio_admin"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dorsavia - MiniMarket"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents contenedor As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label4 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents VentasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerVentasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CerrarTurnoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClientesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClientesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents CuentasCtesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArticulosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArtículosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FamiliasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CajaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PagosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RetirosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProveedoresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VendedoresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StockMinimosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IngresosStockToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CajasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AjustesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FPagoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BotonesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EquiposToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConfigToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VersíonToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PromosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InicioDeCajaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerVentasToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PagosRealizadosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RestaurarBackupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GenerarBackupToolStripMenuItem As ToolStripMenuItem
End Class
