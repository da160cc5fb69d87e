''' <summary>
''' Drives the cash-drawer screens from the administrator's menu as a user would: Turno opens a
''' shift, finds the screen the menu click opened, and each amount is typed and then left with
''' Turno.Salir before the save button is clicked. The tests then check the last message shown, the
''' rows written to Marketdb or mback, and the shared Loginp value. The second test chains three
''' screens, so the withdrawals and the payments list see the payment saved first.
''' </summary>
Public Class CajaTests
    Inherits Prueba

    <Fact>
    Public Sub InicioDeCajaGuardaElImporte()
        Dim m As inicio_admin = Turno.Abrir()
        m.InicioDeCajaToolStripMenuItem.PerformClick()
        Dim ic As iniciocaja = Turno.Pantalla(Of iniciocaja)(m)

        ic.editarf.PerformClick()
        ic.tcam.Text = "5000"
        Turno.Salir(ic.tcam)
        ic.guardarf.PerformClick()

        Assert.Equal("El Importe de Caja se ha guardado con EXITO", Dialogos.Ultimo())
        ' The stored caja is encrypted, so it is compared after Funciones.Descifrar; Loginp.caja
        ' must hold the same amount as a number.
        Assert.Equal("5000", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT caja FROM maceta WHERE id=1"))))
        Assert.Equal(5000, Loginp.caja)
    End Sub

    <Fact>
    Public Sub UnPagoYUnRetiroQuedanRegistradosYPagosRealizadosListaElPago()
        Dim m As inicio_admin = Turno.Abrir()
        m.PagosToolStripMenuItem.PerformClick()
        Dim p As Pagos_caja = Turno.Pantalla(Of Pagos_caja)(m)
        p.nuevo.PerformClick()
        p.conc.Text = "Proveedor leche"
        ' Method id 1 is stored as fp and is what P_realizados later shows as Contado.
        p.CBFP.SelectedValue = 1
        p.tot.Text = "800"
        Turno.Salir(p.tot)
        p.guarda.PerformClick()

        m.RetirosToolStripMenuItem.PerformClick()
        Dim r As Retiros_caja = Turno.Pantalla(Of Retiros_caja)(m)
        r.nuevo.PerformClick()
        r.conc.Text = "Adelanto"
        r.tot.Text = "300"
        Turno.Salir(r.tot)
        r.guarda.PerformClick()
        Assert.Equal(1, Turno.Filas(r.DataGridView2))
        Assert.Equal(300.ToString("C"), r.Total.Text)
        ' A new withdrawal saved with the amount box left at its 0 does not repeat the last amount.
        r.nuevo.PerformClick()
        r.conc.Text = "Vale"
        r.guarda.PerformClick()
        Assert.Equal(300.ToString("C"), r.Total.Text)

        m.PagosRealizadosToolStripMenuItem.PerformClick()
        Dim pr As P_realizados = Turno.Pantalla(Of P_realizados)(m)
        pr.buscar.PerformClick()
        Turno.ClicFila(pr.DataGridView2, 0)
        Assert.Equal("Proveedor leche", pr.conc.Text)
        Assert.Equal("Contado", pr.Label8.Text)
        Assert.Equal(800.ToString("C"), pr.tot.Text)

        ' One pagos row: idv 1, the concept, tot 800.00 and fp 1.
        Assert.Equal("1:Proveedor leche:800.00:1", CStr(BaseDatos.Valor("Marketdb", "SELECT GROUP_CONCAT(idv, ':', con, ':', tot, ':', fp) FROM pagos")))
        ' Both withdrawals ordered by id, each with idv 1, para 1 and pag 0: Adelanto at 300.00
        ' and Vale at 0.00.
        Assert.Equal("1:1:Adelanto:300.00:0,1:1:Vale:0.00:0", CStr(BaseDatos.Valor("Marketdb", "SELECT GROUP_CONCAT(idv, ':', para, ':', conc, ':', imp, ':', pag ORDER BY id) FROM tickets")))
    End Sub
End Class
