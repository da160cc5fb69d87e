Public Class EquiposTests
    Implements IDisposable

    Public Sub New()
        BaseDatos.Reiniciar()
        Dialogos.Vigilar()
        Loginp.lic = 3
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Esperas.CerrarFormularios()
    End Sub

    ''' <summary>Clicks the PC's row, picks enabled or disabled, and saves.</summary>
    Private Shared Sub Guardar(f As Equipos, nombre As String, habilitar As Boolean)
        VendedoresTests.ClicEnFila(f.DataGridView1, f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(2).Value) = nombre).Index)
        If habilitar Then f.habi.Checked = True Else f.Des.Checked = True
        f.guarda1.PerformClick()
    End Sub

    <Fact>
    Public Sub HabilitarUnaTerminalNoPasaDeLosEquiposDeLaLicencia()
        Loginp.equipo = "SERVIDOR"
        Call New Llogin().Insertar_cpu("CPU-S")
        Dim l As New Llogin
        For Each caja As String In {"CAJA2", "CAJA3", "CAJA4"}
            l.Insertar_cpu_terminal("CPU-" & caja, caja)
        Next
        Call New Dlogin().habilita(4, 0)
        Dim f As New Equipos
        f.Show()
        Assert.Equal({"1", "1", "1", "0"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).ToArray())

        Guardar(f, "CAJA4", True)
        Assert.Equal("Su licencia soporta 3 Equipos habilitados", Dialogos.Ultimo())

        Guardar(f, "CAJA3", False)
        Guardar(f, "CAJA4", True)
        Assert.Equal({"1", "1", "0", "1"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).ToArray())
    End Sub
End Class
