''' <summary>
''' Admin > Stock Minimos and Admin > Ingresos Stock through the terminal program's Larticulos and
''' Darticulos.
''' </summary>
Public Class StockTests
    Inherits Prueba

    Public Sub New()
        BaseDatos.Valor("Marketdb", "INSERT INTO proveedores (Id, nom) VALUES (1, 'Distri Norte'), (2, 'Lacteos Sur')")
        ' cod, prov, pack cost, units per pack, unit cost, margin, price, stock, minimum, aviso
        BaseDatos.Valor("Marketdb", "INSERT INTO articulos (cod, fam, des, prov, costo_p, can_pack, costo, margen, pvp, stock, minimo, aviso) VALUES " &
                        "('A1', 1, 'Azucar', 1, 6000, 12, 500, 20, 600, 3, 5, 1), " &
                        "('A2', 1, 'Arroz', 1, 4800, 12, 400, 25, 500, 2, 5, 0), " &
                        "('A3', 1, 'Yerba', 1, 12000, 12, 1000, 25, 1300, 40, 5, 1), " &
                        "('B1', 1, 'Leche', 2, 1200, 12, 100, 30, 130, 1, 5, 1)")
    End Sub

    Private Shared Function Stock(cod As String) As Decimal
        Return CDec(BaseDatos.Valor("Marketdb", "SELECT stock FROM articulos WHERE cod='" & cod & "'"))
    End Function

    Private Shared Function Minimos(proveedor As Integer) As String()
        Dim s As New Stockmin
        s.Show()
        Eventos.Elegir(s.Cbprov, proveedor)
        Return s.DataGridView2.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    ''' <summary>
    ''' The low-stock list shows a supplier's articles at or under their minimum that ask for a
    ''' warning; an intake of two looked-up codes, one of them on two lines, adds every line, and
    ''' the list empties.
    ''' </summary>
    <Fact>
    Public Sub LosMinimosDeUnProveedorSeReponenConUnIngreso()
        Assert.Equal({"A1"}, Minimos(1))

        Dim i As New Ingstock
        i.Show()
        For Each linea In {("A1", "10"), ("A3", "6"), ("A1", "2")}
            i.codigo.Text = linea.Item1
            Eventos.Pulsar(i.codigo, Keys.Enter)
            i.cantidad.Text = linea.Item2
            i.agregar.PerformClick()
        Next
        i.ingreso.PerformClick()

        Assert.Equal("Los Stock se han Modificado con EXITO", Dialogos.Ultimo())
        Assert.Equal(15D, Stock("A1"))
        Assert.Equal(46D, Stock("A3"))
        Assert.Empty(Minimos(1))
    End Sub

    ''' <summary>
    ''' A new pack cost gives the unit cost (pack cost / units), the suggested price (unit cost
    ''' plus the margin) that replaces the price, and the stock written is the looked-up stock plus
    ''' the quantity.
    ''' </summary>
    <Fact>
    Public Sub ElIngresoRecalculaCostoYPrecioYSumaLaCantidad()
        Dim i As New Ingstock
        i.Show()
        i.codigo.Text = "A3"
        Eventos.Pulsar(i.codigo, Keys.Enter)
        Assert.Equal("Yerba", i.descri.Text)
        Assert.Equal(1000.0.ToString("C"), i.cosuni.Text)
        Assert.Equal(1250.0.ToString("C"), i.psug.Text)
        Assert.Equal(1300.0.ToString("C"), i.precio.Text)

        i.cantidad.Text = "24"
        i.cosp.Text = "14400"
        i.cantp.Text = "12"
        Eventos.Pulsar(i.cantp, Keys.Enter)
        Assert.Equal(1200.0.ToString("C"), i.cosuni.Text)
        Eventos.Lanzar(i.precio, "Leave")
        Assert.Equal(1500.0.ToString("C2"), i.precio.Text)
        i.agregar.PerformClick()
        i.ingreso.PerformClick()

        Assert.Equal("14400.00|12|1200.00|1500.00|64.000",
                     BaseDatos.Valor("Marketdb", "SELECT CONCAT_WS('|', costo_p, can_pack, costo, pvp, stock) FROM articulos WHERE cod='A3'"))
    End Sub

    ''' <summary>
    ''' A code that matches no article shows none of the article looked up before it; its line
    ''' updates nothing, so the user is told and the line stays in the grid.
    ''' </summary>
    <Fact>
    Public Sub UnCodigoQueNoExisteNoTomaLosDatosDelAnteriorYSuLineaQueda()
        Dim i As New Ingstock
        i.Show()
        For Each codigo In {"A3", "NOEXISTE"}
            i.codigo.Text = codigo
            Eventos.Pulsar(i.codigo, Keys.Enter)
        Next
        Assert.Equal("", i.descri.Text)
        Assert.Equal(0.0.ToString("C"), i.precio.Text)
        i.agregar.PerformClick()
        i.ingreso.PerformClick()

        Assert.Equal("Error al ingresar el stock de NOEXISTE", Dialogos.Ultimo())
        Assert.Equal(1, i.DataGridView1.Rows.Count)
        Assert.Equal(40D, Stock("A3"))
    End Sub
End Class
