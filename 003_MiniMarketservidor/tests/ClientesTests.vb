''' <summary>
''' Clientes > Clientes and Clientes > Cuentas Ctes., through the shared forms and this program's
''' Lclientes, Lpagos and Dpagos.
''' </summary>
Public Class ClientesTests
    Inherits Prueba

    Public Sub New()
        Loginp.id = 1
    End Sub

    Private Shared Function Abrir(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        Return f
    End Function

    Private Shared Sub Ejecutar(sql As String)
        BaseDatos.Valor("Marketdb", sql)
    End Sub

    <Fact>
    Public Sub UnClienteSeAgregaEditaSeHabilitaYPagaSuCuentaConRecargo()
        Dim c As cliente = Abrir(Of cliente)()
        c.nuevo.PerformClick()
        c.nombre.Text = "Ana Perez"
        c.telfono.Text = "4455"
        c.guarda.PerformClick()
        Assert.Equal("Ana Perez", c.DgvCli.Item(1, 0).Value)
        Dim id As Integer = CInt(c.DgvCli.Item(0, 0).Value)

        ' Reopened from the menu: the customer is edited and disabled, then enabled again.
        c = Abrir(Of cliente)()
        Eventos.ClicFila(c.DgvCli, 0)
        c.editar.PerformClick()
        c.nombre.Text = "Ana Gomez"
        c.avi.Checked = False
        c.guarda.PerformClick()
        Assert.Equal("Ana Gomez", c.DgvCli.Item(1, 0).Value)
        ' The boxes are empty after saving, so Editar waits for a row to be picked.
        Assert.False(c.editar.Enabled)
        Eventos.ClicFila(c.DgvCli, 0)
        Assert.False(c.avi.Checked)
        c.editar.PerformClick()
        c.avi.Checked = True
        c.guarda.PerformClick()
        Assert.Equal("1", BaseDatos.Valor("Marketdb", "SELECT hab FROM clientes WHERE Id=" & id).ToString())

        ' A credit sale of 1500; Debito carries a 10 % surcharge.
        Ejecutar("INSERT INTO ventas (idv, tot, idfp, idc) VALUES (1, 1500, 2, " & id & ")")
        Ejecutar("UPDATE f_pago SET rec=10 WHERE Id=4")
        Dim q As Cuentas = Abrir(Of Cuentas)()
        Eventos.Elegir(q.Cbclientes, id)
        Assert.Equal(1500.0.ToString("C"), q.Label5.Text)
        q.bpagos.PerformClick()
        q.tap.Text = "1000"
        Eventos.Elegir(q.fpvm, 4)
        Assert.Equal(1100.0.ToString("C"), q.totcob.Text)
        Assert.Equal(500.0.ToString("C"), q.Lsa.Text)
        ' A corrected amount is not saved until the method is picked again and the totals follow it.
        q.tap.Text = "800"
        Assert.False(q.Button2.Enabled)
        q.tap.Text = "1000"
        Eventos.Elegir(q.fpvm, 4)
        q.Button2.PerformClick()

        Assert.Equal("1000.00|4|1", BaseDatos.Valor("Marketdb", "SELECT CONCAT(tot, '|', fp, '|', idv) FROM pagoscc WHERE idc=" & id))
        Assert.Equal(1000.0.ToString("C"), q.Tpag.Text)
        Assert.Equal(500.0.ToString("C"), q.Label5.Text)
    End Sub

    ''' <summary>
    ''' The balance is sales minus account payments, each summed per customer before joining, in
    ''' the customer list and in the account screen, and choosing another customer starts over.
    ''' </summary>
    <Fact>
    Public Sub ElSaldoEsVentasMenosPagosPorCliente()
        Ejecutar("INSERT INTO clientes (Id, nom) VALUES (1, 'Uno'), (2, 'Dos'), (3, 'Tres')")
        Ejecutar("INSERT INTO ventas (idv, tot, idfp, idc) VALUES (1, 1000, 2, 1), (1, 500, 2, 1), (1, 700, 2, 2), (1, 90, 1, 0)")
        Ejecutar("INSERT INTO pagoscc (idc, idv, tot, fp) VALUES (1, 1, 300, 1), (1, 1, 200, 1)")

        Dim c As cliente = Abrir(Of cliente)()
        Dim saldos = c.DgvCli.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CInt(r.Cells(0).Value), Function(r) CDbl(r.Cells(4).Value))
        Assert.Equal(1000.0, saldos(1))
        Assert.Equal(700.0, saldos(2))
        Assert.Equal(0.0, saldos(3))

        Dim q As Cuentas = Abrir(Of Cuentas)()
        Eventos.Elegir(q.Cbclientes, 1)
        Assert.Equal(1500.0.ToString("C"), q.Tcomp.Text)
        Assert.Equal(500.0.ToString("C"), q.Tpag.Text)
        Assert.Equal(1000.0.ToString("C"), q.Label5.Text)
        Eventos.Elegir(q.Cbclientes, 2)
        Assert.Equal(0.0.ToString("C"), q.Tpag.Text)
        Assert.Equal(700.0.ToString("C"), q.Label5.Text)
        Assert.Equal("Administrador", q.DgvCli.Item(4, 0).Value)
    End Sub
End Class
