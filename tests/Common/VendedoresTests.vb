Imports System.Reflection

''' <summary>
''' Tests the Vendedores and pass forms against the vendedores and tickets tables. A seller is
''' created, read back by clicking its row, edited, and has its password changed and then reset. A
''' second test checks that clicking another seller replaces the ticket list and total instead of
''' keeping the previous seller's.
''' </summary>
Public Class VendedoresTests
    Inherits Prueba

    ''' <summary>Clicks a grid row as the user does: the row becomes current, then the grid's Click runs.</summary>
    Friend Shared Sub ClicEnFila(grilla As DataGridView, fila As Integer)
        ' A DataGridView rejects an invisible cell as its current cell, so the first visible cell
        ' is used.
        grilla.CurrentCell = grilla.Rows(fila).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        ' OnClick is protected, so it is reached by reflection. Because it is virtual, the call
        ' runs the grid's own override and raises Click.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grilla, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub UnVendedorNuevoSeGuardaConSusDatosEnSuLugarYCambiaOReiniciaSuClave()
        Dim f As New Vendedores
        f.Show()
        f.Nuevo.PerformClick()
        f.Nombre.Text = "Juan Perez"
        f.telfono.Text = "555-1234"
        f.direccion.Text = "Calle Falsa 123"
        f.ciudad.Text = "Rosario"
        f.email.Text = "juan@example.com"
        f.ususario.Text = "juanp"
        f.Cbniv.SelectedValue = 2
        f.guarda.PerformClick()

        Dim id As Integer = CInt(BaseDatos.Valor("mback", "SELECT Id FROM vendedores WHERE usua='juanp'"))
        ' No password was typed, yet 1234 is expected. That is the same value Update_pass restores
        ' at the end.
        Assert.Equal("Calle Falsa 123|Rosario|juan@example.com|1234|2",
                     CStr(BaseDatos.Valor("mback", "SELECT CONCAT_WS('|', dir, ciu, ema, passw, nivel) FROM vendedores WHERE Id=" & id)))
        ' The row is found by the Id in cell 0 rather than by its position in the grid.
        ClicEnFila(f.DataGridView1, f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = id).Index)
        Assert.Equal({"Calle Falsa 123", "Rosario", "juan@example.com"}, {f.direccion.Text, f.ciudad.Text, f.email.Text})

        f.editar.PerformClick()
        f.telfono.Text = "555-9999"
        f.guarda.PerformClick()
        Assert.Equal("555-9999", CStr(BaseDatos.Valor("mback", "SELECT tel FROM vendedores WHERE Id=" & id)))

        ' The test expects the pass form to act on the seller whose id is in Loginp.id.
        Loginp.id = id
        Dim p As New pass
        p.Show()
        ' With both boxes still empty, the test expects the mismatch message rather than a save.
        p.guarda2.PerformClick()
        Assert.Equal("Las contraseñas deben ser iguales", Dialogos.Ultimo())
        p.tpas1.Text = "clave9"
        p.tpas2.Text = "clave9"
        p.guarda2.PerformClick()
        Assert.Equal("clave9", CStr(BaseDatos.Valor("mback", "SELECT passw FROM vendedores WHERE Id=" & id)))
        Call New Lvendedor().Update_pass(id)
        Assert.Equal("1234", CStr(BaseDatos.Valor("mback", "SELECT passw FROM vendedores WHERE Id=" & id)))
    End Sub

    <Fact>
    Public Sub UnVendedorSinRetirosImpagosMuestraUnaListaVaciaTrasOtroQueLosTiene()
        BaseDatos.Valor("mback", "INSERT INTO vendedores (Id, nom, usua, passw, nivel) VALUES (2, 'Marta Gomez', 'marta', '1234', 2)")
        ' Both tickets belong to seller 1, the first grid row, so the total is 1500.50 + 250 =
        ' 1750.50, shown in local currency.
        BaseDatos.Valor("Marketdb", "INSERT INTO tickets (idv, para, conc, imp) VALUES (1, 1, 'Adelanto', 1500.50), (1, 1, 'Vale', 250)")
        Dim f As New Vendedores
        f.Show()
        ClicEnFila(f.DataGridView1, 0)
        Assert.Equal(1750.5D.ToString("C"), f.Totcc.Text)

        ClicEnFila(f.DataGridView1, 1)
        Assert.Equal("Tickets de : Marta Gomez", f.Label7.Text)
        ' The new-row placeholder is left out, so only real ticket rows count, and none may remain
        ' from seller 1.
        Assert.Empty(f.DataGridView2.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow))
        Assert.Equal(0D.ToString("C"), f.Totcc.Text)
    End Sub
End Class
