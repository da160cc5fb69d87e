''' <summary>
''' Drives the Ventas sale screen the way a cashier would, through Turno's helpers. Each test opens
''' a shift with Turno.Abrir, takes the sale screen from the main window, rings items up and charges
''' them. It then checks, through BaseDatos.Valor, what was written to Marketdb's ventas, prod and
''' cobros tables and to the articles' stock, and reads the screen's labels.
''' Assert.Empty(Dialogos.Vistos) confirms that nothing was recorded there after Turno.Abrir cleared
''' it.
''' </summary>
Public Class VentasTests
    Inherits Prueba

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so these two articles are inserted before every
    ''' test: A1 at 1000 with 50 in stock and A2 at 500 with 30. The totals and stock checks below
    ''' start from these figures.
    ''' </summary>
    Public Sub New()
        Turno.Articulo("A1", "Leche", 1000, 50)
        Turno.Articulo("A2", "Pan", 500, 30)
    End Sub

    <Fact>
    Public Sub UnaVentaAlContadoTomaArticulosPorCodigoBusquedaYBotonYDescuentaElStock()
        Dim m As inicio_admin = Turno.Abrir()
        ' The Ventas menu item puts the sale screen in the main window's contenedor, and
        ' Turno.Pantalla reads it from there.
        m.VentasToolStripMenuItem.PerformClick()
        Dim v As Ventas = Turno.Pantalla(Of Ventas)(m)

        ' Items come in three ways: two scans of A1, a search for Pan picked by double-click and
        ' confirmed with Enter, and a Varios item of 150 added by hand.
        Turno.Escanear(v, "A1", "A1")
        v.serch.Text = "Pan"
        v.buscar.PerformClick()
        v.DvArt.CurrentCell = v.DvArt(0, 0)
        Turno.DobleClic(v.DvArt)
        Turno.Tecla(v.ingcod, Keys.Enter)
        v.varios.PerformClick()
        v.ingpre.Text = "150"
        Turno.Tecla(v.ingpre, Keys.Enter)
        v.agrega.PerformClick()
        ' Label3 counts units, not lines: 2 A1 + 1 A2 + 1 Varios = 4, while prod gets three rows.
        Assert.Equal("4", v.Label3.Text)
        Turno.CobrarContado(v)

        Assert.Empty(Dialogos.Vistos)
        ' The total is 2 × 1000 + 500 + 150 = 2650, stored with form of payment 1 from Contado and
        ' customer 0 because none was chosen.
        Assert.Equal("1:2650.00:0", CStr(BaseDatos.Valor("Marketdb", "SELECT GROUP_CONCAT(idfp, ':', tot, ':', idc) FROM ventas")))
        Assert.Equal("A1x2 A2x1 VARIOSx1", CStr(BaseDatos.Valor("Marketdb", "SELECT GROUP_CONCAT(cod, 'x', cant ORDER BY cod SEPARATOR ' ') FROM prod")))
        Assert.Equal("1:2650.00", CStr(BaseDatos.Valor("Marketdb", "SELECT GROUP_CONCAT(fp, ':', tot) FROM cobros")))
        ' Stock falls by the units sold: 50 − 2 = 48 for A1 and 30 − 1 = 29 for A2.
        Assert.Equal(48, Turno.Stock("A1"))
        Assert.Equal(29, Turno.Stock("A2"))
        ' Closing the sale empties the sale grid for the next one.
        Assert.Equal(0, Turno.Filas(v.DgvVen))
    End Sub

    ' Debito (a fixed button) and a method picked from Otras Formas de Pago add their surcharge to
    ' the sale and its payment, once, however often the buttons are pressed; Mixto charges the surcharge only on the part not paid in cash;
    ' Cuenta records the customer.
    <Fact>
    Public Sub CadaFormaDePagoCobraSuRecargoYLaCuentaGuardaElCliente()
        Call New Lf_pago().Update_fp(4, "Debito", 5)
        Call New Lf_pago().Insertar_fp("Tarjeta Credito", 10)
        Call New Lf_pago().Insertar_fp("Cheque", 0)
        Call New Lclientes().Insertar_cli("Juan Perez", "555", 1)
        Dim m As inicio_admin = Turno.Abrir()
        Dim v As Ventas = Turno.Pantalla(Of Ventas)(m)

        Turno.Escanear(v, "A1")
        ' Debito is pressed twice, then Contado brings tot back to 1000, and one more Debito gives
        ' 1000 + 5% = 1050, not a doubled surcharge.
        v.Button8.PerformClick()
        v.Button8.PerformClick()
        v.Button3.PerformClick()
        Assert.Equal(1000.ToString("C"), v.tot.Text)
        v.Button8.PerformClick()
        Assert.Equal(1050.ToString("C"), v.tot.Text)
        v.nuevo.PerformClick()

        Turno.Escanear(v, "A1")
        ' The search matches only Tarjeta Credito, and clicking its row charges its 10%: 1100. The
        ' asserts below expect this form under id 7.
        v.txtfp.Text = "Tarjeta"
        v.buscarfp.PerformClick()
        Assert.Equal(1, Turno.Filas(v.DgvFp))
        Turno.ClicFila(v.DgvFp, 0)
        v.nuevo.PerformClick()

        Turno.Escanear(v, "A1")
        v.Button5.PerformClick()
        v.nuevo.PerformClick()
        ' Mixto with 400 in cash puts the surcharge on the other 600 only: 600 × 1.10 = 660. The
        ' sale is saved at 1000 under idfp 3, and cobros gets two rows for it, 400 in form 1 and
        ' 660 in form 7.
        v.pcvm.Text = "400"
        Turno.Elegir(v.fpvm, 7)
        Assert.Equal(660.ToString("C"), v.totcob.Text)
        v.Button2.PerformClick()

        Turno.Escanear(v, "A1")
        ' Cuenta saves form 2 with idc 1 for the customer found by typing Juan.
        Turno.CobrarACuenta(v, "Juan")

        Assert.Empty(Dialogos.Vistos)
        Assert.Equal("4:1050.00:0 7:1100.00:0 3:1000.00:0 2:1000.00:1",
                     CStr(BaseDatos.Valor("Marketdb", "SELECT GROUP_CONCAT(idfp, ':', tot, ':', idc ORDER BY Id SEPARATOR ' ') FROM ventas")))
        ' cobros links each payment to its sale through idv, so sale 3 (Mixto) is the only one
        ' with two rows.
        Assert.Equal("1:4:1050.00 2:7:1100.00 3:1:400.00 3:7:660.00 4:2:1000.00",
                     CStr(BaseDatos.Valor("Marketdb", "SELECT GROUP_CONCAT(idv, ':', fp, ':', tot ORDER BY id SEPARATOR ' ') FROM cobros")))
    End Sub

    ' A promo (family 0) takes its stock from each component, times the promos sold, not from
    ' its own code.
    <Fact>
    Public Sub UnaPromoDescuentaElStockDeSusComponentes()
        Call New Lpromo().Insertar_promo("P1", "Desayuno", 0, 0, 2200)
        Call New Lpromo().Insertar_propromo("P1", "A1", 2)
        Call New Lpromo().Insertar_propromo("P1", "A2", 1)
        Dim m As inicio_admin = Turno.Abrir()
        Dim v As Ventas = Turno.Pantalla(Of Ventas)(m)

        ' Two promos and one loose A2 come to 2 × 2200 + 500 = 4900. A1 loses 2 × 2 = 4 (leaving
        ' 46) and A2 loses 2 × 1 + 1 = 3 (leaving 27).
        Turno.Escanear(v, "P1", "P1", "A2")
        Turno.CobrarContado(v)

        Assert.Equal(46, Turno.Stock("A1"))
        Assert.Equal(27, Turno.Stock("A2"))
        Assert.Equal(0, Turno.Stock("P1"))
        Assert.Equal(4900D, CDec(BaseDatos.Valor("Marketdb", "SELECT tot FROM ventas")))
    End Sub

    ' With the scale on, a weighed barcode (prefix 20, article 123, 1250 grams, check digit) adds
    ' price times weight to the total; an empty, short or unknown scale code adds nothing.
    <Fact>
    Public Sub ConBalanzaElCodigoPesadoSumaAlTotalYLosCodigosMalosNoAgreganNada()
        Turno.Articulo("123", "Queso", 2000, 10)
        ' blz turns the scale on and pre sets the barcode prefix. These are shared fields of
        ' Loginp, so Finally puts them back to 0 even when an assert fails.
        Loginp.blz = 1
        Loginp.pre = 20
        Try
            Dim m As inicio_admin = Turno.Abrir()
            Dim v As Ventas = Turno.Pantalla(Of Ventas)(m)
            ' Only the last code sells. Empty, too short, and prefix 20 with unknown article 999
            ' all add nothing. Article 123 with 01250 grams gives 2000 × 1.25 = 2500.
            Turno.Escanear(v, "", "2012", "2099900012505", "2012300012505")
            Assert.Equal(1, Turno.Filas(v.DgvVen))
            Assert.Equal(2500.ToString("C"), v.tot.Text)
            Assert.Equal("1", v.Label3.Text)
            Turno.CobrarContado(v)

            Assert.Empty(Dialogos.Vistos)
            Assert.Equal(2500D, CDec(BaseDatos.Valor("Marketdb", "SELECT tot FROM ventas")))
            ' The weighed 1.25 kg comes off the stock: 10 − 1.25 = 8.75.
            Assert.Equal(8.75, Turno.Stock("123"))
        Finally
            Loginp.blz = 0
            Loginp.pre = 0
        End Try
    End Sub

    ' An unknown code (or Enter on an empty box) adds nothing, and the next code still sells.
    <Fact>
    Public Sub UnCodigoDesconocidoNoAgregaNadaYElSiguienteSeVende()
        Dim m As inicio_admin = Turno.Abrir()
        Dim v As Ventas = Turno.Pantalla(Of Ventas)(m)

        Turno.Escanear(v, "NOEXISTE")
        ' The grid stays empty after the unknown code, which is what lets the count of 1 below
        ' come from A1 alone.
        Assert.Equal(0, Turno.Filas(v.DgvVen))
        Turno.Escanear(v, "A1")

        Assert.Empty(Dialogos.Vistos)
        Assert.Equal(1, Turno.Filas(v.DgvVen))
        Assert.Equal(1000.ToString("C"), v.tot.Text)
    End Sub

    <Fact>
    Public Sub VerVentasMuestraLasVentasDelTurnoYVerVentasLasDeLasFechasConSusArticulos()
        Call New Lclientes().Insertar_cli("Juan Perez", "555", 1)
        Dim m As inicio_admin = Turno.Abrir()
        Dim v As Ventas = Turno.Pantalla(Of Ventas)(m)
        ' The first sale is A1 + A2 paid at Contado (1500); the second is A2 on Juan's account
        ' (500).
        Turno.Escanear(v, "A1", "A2")
        Turno.CobrarContado(v)
        Turno.Escanear(v, "A2")
        Turno.CobrarACuenta(v, "Juan")

        Dim ventas As Integer, items As Integer, forma As String = "", total As String = ""
        ' verventas opens modal, so the menu click blocks. EnModal reads the form from a timer,
        ' closes it, and the assertions then run on the values copied out.
        Turno.EnModal(Of verventas)(Sub() m.VerVentasToolStripMenuItem.PerformClick(),
                                    Sub(f)
                                        ventas = Turno.Filas(f.dgvvent)
                                        Turno.ClicFila(f.dgvvent, 0)
                                        items = Turno.Filas(f.Dgvpro)
                                        forma = f.fp.Text
                                        total = f.total.Text
                                    End Sub)
        Assert.Equal(2, ventas)
        Assert.Equal(2, items)
        Assert.Equal("Contado", forma)
        ' The total shown is the shift's sum, 1500 + 500 = 2000, not the 1500 of the selected
        ' Contado sale.
        Assert.Equal(2000.ToString("C"), total)

        m.VerVentasToolStripMenuItem1.PerformClick()
        Dim vv As ver_v = Turno.Pantalla(Of ver_v)(m)
        ' The search with the form's starting dates finds both sales. Row 1 is the account sale,
        ' and its product grid holds A2 in column 2.
        vv.buscar.PerformClick()
        Assert.Equal(2, Turno.Filas(vv.dgvvent))
        Turno.ClicFila(vv.dgvvent, 1)
        Assert.Equal("Cuenta Corriente", vv.fp.Text)
        Assert.Equal(1, Turno.Filas(vv.Dgvpro))
        Assert.Equal("A2", CStr(vv.Dgvpro(2, 0).Value))
        Assert.Empty(Dialogos.Vistos)
    End Sub
End Class
