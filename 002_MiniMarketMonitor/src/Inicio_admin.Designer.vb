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
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(inicio_admin))
        Panel1 = New Panel()
        PictureBox1 = New PictureBox()
        Label4 = New Label()
        Label1 = New Label()
        Panel2 = New Panel()
        MenuStrip1 = New MenuStrip()
        ToolStripMenuItem1 = New ToolStripMenuItem()
        VerVentasToolStripMenuItem = New ToolStripMenuItem()
        ClientesToolStripMenuItem = New ToolStripMenuItem()
        ClientesToolStripMenuItem1 = New ToolStripMenuItem()
        CuentasCtesToolStripMenuItem = New ToolStripMenuItem()
        ArticulosToolStripMenuItem = New ToolStripMenuItem()
        ArtículosToolStripMenuItem = New ToolStripMenuItem()
        FamiliasToolStripMenuItem = New ToolStripMenuItem()
        PromosToolStripMenuItem = New ToolStripMenuItem()
        CajaToolStripMenuItem = New ToolStripMenuItem()
        PagosToolStripMenuItem = New ToolStripMenuItem()
        RetirosToolStripMenuItem = New ToolStripMenuItem()
        InicioDeCajaToolStripMenuItem = New ToolStripMenuItem()
        AdToolStripMenuItem = New ToolStripMenuItem()
        ProveedoresToolStripMenuItem = New ToolStripMenuItem()
        VendedoresToolStripMenuItem = New ToolStripMenuItem()
        StockMinimosToolStripMenuItem = New ToolStripMenuItem()
        IngresosStockToolStripMenuItem = New ToolStripMenuItem()
        CajasToolStripMenuItem = New ToolStripMenuItem()
        PagosRealizadosToolStripMenuItem = New ToolStripMenuItem()
        VerVentasToolStripMenuItem1 = New ToolStripMenuItem()
        AjustesToolStripMenuItem = New ToolStripMenuItem()
        DatosToolStripMenuItem = New ToolStripMenuItem()
        FPagoToolStripMenuItem = New ToolStripMenuItem()
        BotonesToolStripMenuItem = New ToolStripMenuItem()
        EquiposToolStripMenuItem = New ToolStripMenuItem()
        ConfigToolStripMenuItem = New ToolStripMenuItem()
        MercadoPagoToolStripMenuItem = New ToolStripMenuItem()
        VersíonToolStripMenuItem = New ToolStripMenuItem()
        contenedor = New Panel()
        Timer1 = New Timer(components)
        VerCierreToolStripMenuItem = New ToolStripMenuItem()
        Panel1.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        Panel2.SuspendLayout()
        MenuStrip1.SuspendLayout()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.AutoSize = True
        Panel1.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Panel1.BackColor = Color.Black
        Panel1.Controls.Add(PictureBox1)
        Panel1.Controls.Add(Label4)
        Panel1.Controls.Add(Label1)
        Panel1.Dock = DockStyle.Top
        Panel1.Location = New Point(0, 0)
        Panel1.Margin = New Padding(0)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(1350, 63)
        Panel1.TabIndex = 0
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(0, 0)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(220, 60)
        PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox1.TabIndex = 0
        PictureBox1.TabStop = False
        ' 
        ' Label4
        ' 
        Label4.Anchor = AnchorStyles.Right
        Label4.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.LightGray
        Label4.Location = New Point(1105, 9)
        Label4.Name = "Label4"
        Label4.Size = New Size(230, 15)
        Label4.TabIndex = 4
        Label4.Text = "Nivel"
        Label4.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label1
        ' 
        Label1.Anchor = AnchorStyles.Right
        Label1.Font = New Font("Segoe UI", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = Color.LightGray
        Label1.Location = New Point(1105, 33)
        Label1.Name = "Label1"
        Label1.Size = New Size(230, 15)
        Label1.TabIndex = 5
        Label1.Text = "Label1"
        Label1.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Panel2
        ' 
        Panel2.AutoSize = True
        Panel2.Controls.Add(MenuStrip1)
        Panel2.Dock = DockStyle.Top
        Panel2.Location = New Point(0, 63)
        Panel2.Margin = New Padding(0)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(1350, 33)
        Panel2.TabIndex = 3
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.AutoSize = False
        MenuStrip1.BackColor = SystemColors.ActiveCaption
        MenuStrip1.Items.AddRange(New ToolStripItem() {ToolStripMenuItem1, ClientesToolStripMenuItem, ArticulosToolStripMenuItem, CajaToolStripMenuItem, AdToolStripMenuItem, AjustesToolStripMenuItem})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Size = New Size(1350, 33)
        MenuStrip1.TabIndex = 2
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' ToolStripMenuItem1
        ' 
        ToolStripMenuItem1.DropDownItems.AddRange(New ToolStripItem() {VerVentasToolStripMenuItem, VerCierreToolStripMenuItem})
        ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        ToolStripMenuItem1.Size = New Size(53, 29)
        ToolStripMenuItem1.Text = "Ventas"
        ' 
        ' VerVentasToolStripMenuItem
        ' 
        VerVentasToolStripMenuItem.Name = "VerVentasToolStripMenuItem"
        VerVentasToolStripMenuItem.Size = New Size(180, 22)
        VerVentasToolStripMenuItem.Text = "Ver ventas"
        ' 
        ' ClientesToolStripMenuItem
        ' 
        ClientesToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ClientesToolStripMenuItem1, CuentasCtesToolStripMenuItem})
        ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        ClientesToolStripMenuItem.Size = New Size(61, 29)
        ClientesToolStripMenuItem.Text = "Clientes"
        ' 
        ' ClientesToolStripMenuItem1
        ' 
        ClientesToolStripMenuItem1.Name = "ClientesToolStripMenuItem1"
        ClientesToolStripMenuItem1.Size = New Size(146, 22)
        ClientesToolStripMenuItem1.Text = "Clientes"
        ' 
        ' CuentasCtesToolStripMenuItem
        ' 
        CuentasCtesToolStripMenuItem.Name = "CuentasCtesToolStripMenuItem"
        CuentasCtesToolStripMenuItem.Size = New Size(146, 22)
        CuentasCtesToolStripMenuItem.Text = "Cuentas Ctes."
        ' 
        ' ArticulosToolStripMenuItem
        ' 
        ArticulosToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ArtículosToolStripMenuItem, FamiliasToolStripMenuItem, PromosToolStripMenuItem})
        ArticulosToolStripMenuItem.Name = "ArticulosToolStripMenuItem"
        ArticulosToolStripMenuItem.Size = New Size(66, 29)
        ArticulosToolStripMenuItem.Text = "Articulos"
        ' 
        ' ArtículosToolStripMenuItem
        ' 
        ArtículosToolStripMenuItem.Name = "ArtículosToolStripMenuItem"
        ArtículosToolStripMenuItem.Size = New Size(121, 22)
        ArtículosToolStripMenuItem.Text = "Artículos"
        ' 
        ' FamiliasToolStripMenuItem
        ' 
        FamiliasToolStripMenuItem.Name = "FamiliasToolStripMenuItem"
        FamiliasToolStripMenuItem.Size = New Size(121, 22)
        FamiliasToolStripMenuItem.Text = "Familias"
        ' 
        ' PromosToolStripMenuItem
        ' 
        PromosToolStripMenuItem.Name = "PromosToolStripMenuItem"
        PromosToolStripMenuItem.Size = New Size(121, 22)
        PromosToolStripMenuItem.Text = "Promos"
        ' 
        ' CajaToolStripMenuItem
        ' 
        CajaToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {PagosToolStripMenuItem, RetirosToolStripMenuItem, InicioDeCajaToolStripMenuItem})
        CajaToolStripMenuItem.Name = "CajaToolStripMenuItem"
        CajaToolStripMenuItem.Size = New Size(42, 29)
        CajaToolStripMenuItem.Text = "Caja"
        ' 
        ' PagosToolStripMenuItem
        ' 
        PagosToolStripMenuItem.Name = "PagosToolStripMenuItem"
        PagosToolStripMenuItem.Size = New Size(143, 22)
        PagosToolStripMenuItem.Text = "Pagos"
        ' 
        ' RetirosToolStripMenuItem
        ' 
        RetirosToolStripMenuItem.Name = "RetirosToolStripMenuItem"
        RetirosToolStripMenuItem.Size = New Size(143, 22)
        RetirosToolStripMenuItem.Text = "Retiros"
        ' 
        ' InicioDeCajaToolStripMenuItem
        ' 
        InicioDeCajaToolStripMenuItem.Name = "InicioDeCajaToolStripMenuItem"
        InicioDeCajaToolStripMenuItem.Size = New Size(143, 22)
        InicioDeCajaToolStripMenuItem.Text = "Inicio de caja"
        ' 
        ' AdToolStripMenuItem
        ' 
        AdToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ProveedoresToolStripMenuItem, VendedoresToolStripMenuItem, StockMinimosToolStripMenuItem, IngresosStockToolStripMenuItem, CajasToolStripMenuItem, PagosRealizadosToolStripMenuItem, VerVentasToolStripMenuItem1})
        AdToolStripMenuItem.Name = "AdToolStripMenuItem"
        AdToolStripMenuItem.Size = New Size(55, 29)
        AdToolStripMenuItem.Text = "Admin"
        ' 
        ' ProveedoresToolStripMenuItem
        ' 
        ProveedoresToolStripMenuItem.Name = "ProveedoresToolStripMenuItem"
        ProveedoresToolStripMenuItem.Size = New Size(170, 22)
        ProveedoresToolStripMenuItem.Text = "Proveedores"
        ' 
        ' VendedoresToolStripMenuItem
        ' 
        VendedoresToolStripMenuItem.Name = "VendedoresToolStripMenuItem"
        VendedoresToolStripMenuItem.Size = New Size(170, 22)
        VendedoresToolStripMenuItem.Text = "Vendedores"
        ' 
        ' StockMinimosToolStripMenuItem
        ' 
        StockMinimosToolStripMenuItem.Name = "StockMinimosToolStripMenuItem"
        StockMinimosToolStripMenuItem.Size = New Size(170, 22)
        StockMinimosToolStripMenuItem.Text = "Stock Minimos"
        ' 
        ' IngresosStockToolStripMenuItem
        ' 
        IngresosStockToolStripMenuItem.Name = "IngresosStockToolStripMenuItem"
        IngresosStockToolStripMenuItem.Size = New Size(170, 22)
        IngresosStockToolStripMenuItem.Text = "Ingresos Stock"
        ' 
        ' CajasToolStripMenuItem
        ' 
        CajasToolStripMenuItem.Name = "CajasToolStripMenuItem"
        CajasToolStripMenuItem.Size = New Size(170, 22)
        CajasToolStripMenuItem.Text = "Ver Cajas y Totales"
        ' 
        ' PagosRealizadosToolStripMenuItem
        ' 
        PagosRealizadosToolStripMenuItem.Name = "PagosRealizadosToolStripMenuItem"
        PagosRealizadosToolStripMenuItem.Size = New Size(170, 22)
        PagosRealizadosToolStripMenuItem.Text = "Pagos Realizados"
        ' 
        ' VerVentasToolStripMenuItem1
        ' 
        VerVentasToolStripMenuItem1.Name = "VerVentasToolStripMenuItem1"
        VerVentasToolStripMenuItem1.Size = New Size(170, 22)
        VerVentasToolStripMenuItem1.Text = "Ver Ventas"
        ' 
        ' AjustesToolStripMenuItem
        ' 
        AjustesToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {DatosToolStripMenuItem, FPagoToolStripMenuItem, BotonesToolStripMenuItem, EquiposToolStripMenuItem, ConfigToolStripMenuItem, MercadoPagoToolStripMenuItem, VersíonToolStripMenuItem})
        AjustesToolStripMenuItem.Name = "AjustesToolStripMenuItem"
        AjustesToolStripMenuItem.Size = New Size(57, 29)
        AjustesToolStripMenuItem.Text = "Ajustes"
        ' 
        ' DatosToolStripMenuItem
        ' 
        DatosToolStripMenuItem.Name = "DatosToolStripMenuItem"
        DatosToolStripMenuItem.Size = New Size(173, 22)
        DatosToolStripMenuItem.Text = "Datos"
        ' 
        ' FPagoToolStripMenuItem
        ' 
        FPagoToolStripMenuItem.Name = "FPagoToolStripMenuItem"
        FPagoToolStripMenuItem.Size = New Size(173, 22)
        FPagoToolStripMenuItem.Text = "F. Pago"
        ' 
        ' BotonesToolStripMenuItem
        ' 
        BotonesToolStripMenuItem.Name = "BotonesToolStripMenuItem"
        BotonesToolStripMenuItem.Size = New Size(173, 22)
        BotonesToolStripMenuItem.Text = "Botones"
        ' 
        ' EquiposToolStripMenuItem
        ' 
        EquiposToolStripMenuItem.Name = "EquiposToolStripMenuItem"
        EquiposToolStripMenuItem.Size = New Size(173, 22)
        EquiposToolStripMenuItem.Text = "Equipos"
        ' 
        ' ConfigToolStripMenuItem
        ' 
        ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        ConfigToolStripMenuItem.Size = New Size(173, 22)
        ConfigToolStripMenuItem.Text = "Config"
        ' 
        ' MercadoPagoToolStripMenuItem
        ' 
        MercadoPagoToolStripMenuItem.Name = "MercadoPagoToolStripMenuItem"
        MercadoPagoToolStripMenuItem.Size = New Size(173, 22)
        MercadoPagoToolStripMenuItem.Text = "Mercado Pago"
        ' 
        ' VersíonToolStripMenuItem
        ' 
        VersíonToolStripMenuItem.Name = "VersíonToolStripMenuItem"
        VersíonToolStripMenuItem.Size = New Size(173, 22)
        VersíonToolStripMenuItem.Text = "Acerca del Sistema"
        ' 
        ' contenedor
        ' 
        contenedor.AutoSize = True
        contenedor.BackColor = SystemColors.AppWorkspace
        contenedor.Dock = DockStyle.Fill
        contenedor.Location = New Point(0, 96)
        contenedor.Margin = New Padding(0)
        contenedor.Name = "contenedor"
        contenedor.Size = New Size(1350, 585)
        contenedor.TabIndex = 4
        ' 
        ' Timer1
        ' 
        Timer1.Enabled = True
        ' 
        ' VerCierreToolStripMenuItem
        ' 
        VerCierreToolStripMenuItem.Name = "VerCierreToolStripMenuItem"
        VerCierreToolStripMenuItem.Size = New Size(180, 22)
        VerCierreToolStripMenuItem.Text = "Ver Cierre"
        ' 
        ' inicio_admin
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        AutoSize = True
        BackColor = SystemColors.Control
        ClientSize = New Size(1350, 681)
        Controls.Add(contenedor)
        Controls.Add(Panel2)
        Controls.Add(Panel1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        IsMdiContainer = True
        MaximumSize = New Size(1366, 768)
        MinimumSize = New Size(1364, 718)
        Name = "inicio_admin"
        RightToLeft = RightToLeft.No
        StartPosition = FormStartPosition.CenterScreen
        Text = "Dorsavia - MiniMarket"
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        Panel2.ResumeLayout(False)
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents contenedor As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label4 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents VerVentasToolStripMenuItem As ToolStripMenuItem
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
    Friend WithEvents MercadoPagoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VersíonToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PromosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InicioDeCajaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerVentasToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PagosRealizadosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerCierreToolStripMenuItem As ToolStripMenuItem
End Class
