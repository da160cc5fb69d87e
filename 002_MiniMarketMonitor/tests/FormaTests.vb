Imports System.Reflection

Public Class FormaTests
    Inherits Prueba

    ''' <summary>Picks a row of the grid as a click on it does.</summary>
    Private Shared Sub ElegirFila(f As Forma, fila As Integer)
        f.DataGridView2.CurrentCell = f.DataGridView2.Rows(fila).Cells(0)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.DataGridView2, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AgregaUnaFormaDePagoYLaEdita()
        Using f As New Forma
            f.Show()
            f.nuevaf.PerformClick()
            f.tforma.Text = "Cheque"
            f.trec.Text = "5"
            f.guardarf.PerformClick()
            Assert.Equal("Cheque", BaseDatos.Valor("Marketdb", "SELECT forma FROM f_pago WHERE Id > 6"))
            Assert.Equal(5D, CDec(BaseDatos.Valor("Marketdb", "SELECT rec FROM f_pago WHERE Id > 6")))

            ElegirFila(f, 6)
            Assert.Equal("Cheque", f.tforma.Text)
            f.editarf.PerformClick()
            f.tforma.Text = "Cheque a 30 días"
            f.trec.Text = 7.5.ToString()
            f.guardarf.PerformClick()
            Assert.Equal(7L, CLng(BaseDatos.Valor("Marketdb", "SELECT COUNT(*) FROM f_pago")))
            Assert.Equal("Cheque a 30 días", BaseDatos.Valor("Marketdb", "SELECT forma FROM f_pago WHERE Id > 6"))
            Assert.Equal(7.5D, CDec(BaseDatos.Valor("Marketdb", "SELECT rec FROM f_pago WHERE Id > 6")))

            ' The fixed methods the sale screens use keep their names: only the surcharge is edited.
            ElegirFila(f, 0)
            f.editarf.PerformClick()
            Assert.True(f.tforma.ReadOnly)
            Assert.False(f.trec.ReadOnly)
        End Using
    End Sub
End Class
