''' <summary>
''' Admin > Proveedores through this program's own Lproveedor and Dproveedores: contact and mobile
''' are saved in their own columns and shown back in their own boxes.
''' </summary>
Public Class ProveedoresTests
    Inherits Prueba

    <Fact>
    Public Sub UnProveedorSeGuardaSeEditaYSeMuestraTalComoSeEscribio()
        Dim p As New Proveedores
        p.Show()
        p.Nuevo.PerformClick()
        p.Nombre.Text = "Distri Norte"
        p.telfono.Text = "4111"
        p.contacto.Text = "Carlos"
        p.celular.Text = "15999"
        p.comentario.Text = "Martes"
        p.guarda.PerformClick()
        Assert.Equal("Distri Norte|4111|Carlos|15999|Martes",
                     BaseDatos.Valor("Marketdb", "SELECT CONCAT_WS('|', nom, tel, con, cel, com) FROM proveedores"))

        Eventos.ClicFila(p.DataGridView1, 0)
        Assert.Equal("Carlos", p.contacto.Text)
        Assert.Equal("15999", p.celular.Text)
        p.editar.PerformClick()
        p.celular.Text = "15000"
        p.guarda.PerformClick()
        Assert.Equal("Carlos|15000", BaseDatos.Valor("Marketdb", "SELECT CONCAT(con, '|', cel) FROM proveedores"))
    End Sub
End Class
