''' <summary>
''' Articulos > Familias and Articulos > Promos, through the shared forms and this program's
''' Lfamilia, Lpromo, Dpromo and Darticulos.
''' </summary>
Public Class FamiliasPromosTests
    Inherits Prueba

    Private Shared Function Valor(sql As String) As String
        Return Convert.ToString(BaseDatos.Valor("Marketdb", sql))
    End Function

    Private Shared Function AbrirPromo(p As Promos, cod As String) As Promos
        p.serch.Text = cod
        Eventos.ClicFila(p.Dgvpro, 0, "DoubleClick")
        Return p
    End Function

    <Fact>
    Public Sub UnaFamiliaYUnaPromoSeGuardanSeEditanYSeBorran()
        Dim f As New Familias
        f.Show()
        f.nuevaf.PerformClick()
        f.familia.Text = "Almacen"
        f.cont.Checked = True
        f.guardarf.PerformClick()
        Eventos.ClicFila(f.DataGridView2, 0)
        f.editarf.PerformClick()
        f.familia.Text = "Almacen seco"
        f.cont.Checked = False
        f.guardarf.PerformClick()
        Assert.Equal("Almacen seco|0", Valor("SELECT CONCAT(fam, '|', totaliza) FROM familias"))
        Assert.Equal("Almacen seco", f.DataGridView2.Item(1, 0).Value)

        ' A bundle of two yerbas and one sugar, whose code is a 13-digit barcode.
        BaseDatos.Valor("Marketdb", "INSERT INTO articulos (cod, fam, des, costo, pvp) VALUES " &
                        "('779001', 1, 'Yerba', 100, 150), ('7790000000012', 1, 'Azucar', 50, 80)")
        Dim p As New Promos
        p.Show()
        p.Button1.PerformClick()
        For Each codigo In {"779001", "779001", "7790000000012"}
            p.ingcod.Text = codigo
            Eventos.Pulsar(p.ingcod, Keys.Enter)
        Next
        p.tcod.Text = "P1"
        p.tdes.Text = "Promo yerbas"
        p.tmar.Text = "10"
        p.tpvp.Text = "300"
        Eventos.Lanzar(p.tpvp, "Leave")
        p.guarda.PerformClick()
        Assert.Equal("0|250.00|300.00", Valor("SELECT CONCAT(fam, '|', costo, '|', pvp) FROM articulos WHERE cod='P1'"))
        Assert.Equal("7790000000012:1,779001:2", Valor("SELECT GROUP_CONCAT(cod, ':', can ORDER BY cod) FROM promo WHERE idp='P1'"))

        ' Opened, each component's amount is its price times its quantity (2 x 150 + 80).
        ' Editing: the sugar row is dropped with the Delete key, and saving keeps the rest at their cost.
        AbrirPromo(p, "P1")
        Assert.Equal(2, p.DgvVen.Rows.Count)
        Assert.Equal(380.0.ToString("C"), p.Label11.Text)
        p.editar.PerformClick()
        p.DgvVen.CurrentCell = p.DgvVen.Rows(1).Cells(0)
        Dialogos.Respuestas("eliminar este producto") = DialogResult.Yes
        Eventos.Pulsar(p.DgvVen, Keys.Delete)
        Assert.Equal(1, p.DgvVen.Rows.Count)
        p.guarda.PerformClick()
        Assert.Equal("779001:2", Valor("SELECT GROUP_CONCAT(cod, ':', can) FROM promo WHERE idp='P1'"))
        Assert.Equal(200D, CDec(BaseDatos.Valor("Marketdb", "SELECT costo FROM articulos WHERE cod='P1'")))

        Dialogos.Respuestas("eliminar esta Promo") = DialogResult.Yes
        AbrirPromo(p, "P1").Button2.PerformClick()
        Assert.Equal("0", Valor("SELECT COUNT(*) FROM articulos WHERE cod='P1'"))
        Assert.Equal("0", Valor("SELECT COUNT(*) FROM promo"))
    End Sub
End Class
