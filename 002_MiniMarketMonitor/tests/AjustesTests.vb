Imports System.Reflection

Public Class AjustesTests
    Inherits Prueba

    <Fact>
    Public Sub LaBalanzaGuardadaSeLeeAlArrancarYSigueAlGuardarOtraVez()
        Dim f As New Ajustes
        f.Show()
        f.siblz.Checked = True
        f.ComboBox2.SelectedItem = 27
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.ComboBox2, {EventArgs.Empty})
        f.guarda1.PerformClick()
        Assert.Equal("1|27", CStr(BaseDatos.Valor("mback", "SELECT CONCAT_WS('|', blz, pre) FROM licencia WHERE Id=1")))

        Loginp.blz = 0
        Loginp.pre = 0
        Call New Lstart().Licencia()
        Dim g As New Ajustes
        g.Show()
        Assert.True(g.siblz.Checked)
        Assert.Equal(27, g.ComboBox2.SelectedItem)
        g.guarda1.PerformClick()
        Assert.Equal("1|27", CStr(BaseDatos.Valor("mback", "SELECT CONCAT_WS('|', blz, pre) FROM licencia WHERE Id=1")))
    End Sub
End Class
