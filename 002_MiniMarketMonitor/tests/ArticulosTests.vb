''' <summary>
''' Articulos > Artículos through the terminal program's Larticulos and Darticulos.
''' </summary>
Public Class ArticulosTests
    Inherits Prueba

    Public Sub New()
        BaseDatos.Valor("Marketdb", "INSERT INTO proveedores (Id, nom) VALUES (1, 'Distri Norte')")
        BaseDatos.Valor("Marketdb", "INSERT INTO familias (Id, fam) VALUES (1, 'Almacen')")
    End Sub

    Private Shared Function Fila() As String
        Return CStr(BaseDatos.Valor("Marketdb", "SELECT CONCAT_WS('|', des, prov, fam, costo_p, can_pack, costo, margen, pvp, stock, minimo, ideal, aviso) FROM articulos"))
    End Function

    ''' <summary>
    ''' Pack cost and price are saved as shown in their boxes, both for a new article whose price
    ''' comes from the margin and for a clicked row saved with only its description changed.
    ''' </summary>
    <Fact>
    Public Sub UnArticuloSeGuardaSeBuscaYSeEditaConSusPrecios()
        Dim a As New Articulo
        a.Show()
        a.Nuevo.PerformClick()
        a.cod.Text = "779001"
        a.des.Text = "Yerba 1kg"
        a.Cbprov.SelectedValue = 1
        a.CBfam.SelectedValue = 1
        a.cosp.Text = "12000"
        a.cp.Text = "12"
        a.mar.Text = "30"
        a.sin.Text = "20"
        a.sm.Text = "5"
        a.sa.Text = "40"
        Assert.Equal(1300.0.ToString("C2"), a.pv.Text)
        a.guarda.PerformClick()
        Assert.Equal("Yerba 1kg|1|1|12000.00|12|1000.00|30|1300.00|40.000|5|20|1", Fila())

        ' Opened again, found by part of its name, clicked and saved with a new description.
        a = New Articulo
        a.Show()
        a.serch.Text = "yerba"
        a.buscar.PerformClick()
        Eventos.ClicFila(a.DataGridView1, 0)
        Assert.Equal(1300.0.ToString("C"), a.pv.Text)
        a.editar.PerformClick()
        a.des.Text = "Yerba Playadito 1kg"
        a.guarda.PerformClick()
        Assert.Equal("Yerba Playadito 1kg|1|1|12000.00|12|1000.00|30|1300.00|40.000|5|20|1", Fila())
        Assert.Equal("Yerba Playadito 1kg", a.DataGridView1.Item(2, 0).Value)
    End Sub
End Class
