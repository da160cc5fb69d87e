Imports System.Reflection

Public Class VendedoresTests
    Implements IDisposable

    Public Sub New()
        BaseDatos.Reiniciar()
        Dialogos.Vigilar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Esperas.CerrarFormularios()
    End Sub

    ''' <summary>Clicks a grid row as the user does: the row becomes current, then the grid's Click runs.</summary>
    Friend Shared Sub ClicEnFila(grilla As DataGridView, fila As Integer)
        grilla.CurrentCell = grilla.Rows(fila).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grilla, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub UnVendedorNuevoSeGuardaConSusDatosEnSuLugar()
        Dim f As New Vendedores
        f.Show()
        f.Nuevo.PerformClick()
        f.Nombre.Text = "Ana Gomez"
        f.direccion.Text = "Mitre 45"
        f.ciudad.Text = "Funes"
        f.email.Text = "ana@example.com"
        f.ususario.Text = "anag"
        f.Cbniv.SelectedValue = 2
        f.guarda.PerformClick()

        Assert.Equal("Mitre 45|Funes|ana@example.com|1234|2",
                     CStr(BaseDatos.Valor("mback", "SELECT CONCAT_WS('|', dir, ciu, ema, passw, nivel) FROM vendedores WHERE usua='anag'")))
        ClicEnFila(f.DataGridView1, f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(6).Value) = "anag").Index)
        Assert.Equal({"Mitre 45", "Funes", "ana@example.com"}, {f.direccion.Text, f.ciudad.Text, f.email.Text})
    End Sub
End Class
