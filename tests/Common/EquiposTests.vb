''' <summary>
''' Tests the Equipos form against the nucleo table, where each PC's name and its enabled and server
''' flags are stored encrypted by Funciones.Cifrar. Each test writes PCs straight to the database,
''' opens the form, saves a change through Guardar, and checks the grid, the stored flag and the
''' licence limit of 3 that the constructor sets.
''' </summary>
Public Class EquiposTests
    Inherits Prueba

    Public Sub New()
        ' This is the limit the second test reaches, and its expected message quotes the same
        ' number.
        Loginp.lic = 3
    End Sub

    ''' <summary>Registers a PC as the programs do: every column of nucleo written by Cifrar.</summary>
    Private Shared Sub Registrar(nombre As String, habilitado As Integer, servidor As Integer)
        Dim c As New Conect
        c.Conecta()
        ' Only these four columns are set, so the table assigns id. The first test's id=2 relies
        ' on the fresh database from Prueba numbering rows in insertion order.
        Using cmd As New MySqlCommand("INSERT INTO nucleo (grano, river, muni, mozo) VALUES (@g, @r, @m, @s)", Conect.conn)
            cmd.Parameters.AddWithValue("@g", Funciones.Cifrar("CPU-" & nombre))
            cmd.Parameters.AddWithValue("@r", Funciones.Cifrar(nombre))
            cmd.Parameters.AddWithValue("@m", Funciones.Cifrar(CStr(habilitado)))
            cmd.Parameters.AddWithValue("@s", Funciones.Cifrar(CStr(servidor)))
            cmd.ExecuteNonQuery()
        End Using
        c.Dcon()
    End Sub

    Private Shared Function Habilitado(nombre As String, f As Equipos) As String
        ' Cell 2 holds the decrypted name and cell 3 the enabled flag as text. First throws if no
        ' row has that name.
        Return CStr(f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(2).Value) = nombre).Cells(3).Value)
    End Function

    ''' <summary>Clicks the terminal's row, picks enabled or disabled, and saves.</summary>
    Private Shared Sub Guardar(f As Equipos, nombre As String, habilitar As Boolean)
        VendedoresTests.ClicEnFila(f.DataGridView1, f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(2).Value) = nombre).Index)
        If habilitar Then f.habi.Checked = True Else f.Des.Checked = True
        f.guarda1.PerformClick()
    End Sub

    <Fact>
    Public Sub ListaLosEquiposDescifradosYDeshabilitaUnaTerminal()
        Registrar("SERVIDOR", 1, 1)
        Registrar("CAJA2", 1, 0)
        Dim f As New Equipos
        f.Show()
        Assert.Equal({"SERVIDOR", "CAJA2"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
        Assert.Equal("1", Habilitado("CAJA2", f))

        Guardar(f, "CAJA2", False)
        Assert.Equal("0", Habilitado("CAJA2", f))
        Assert.Equal("0", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT muni FROM nucleo WHERE id=2"))))
    End Sub

    <Fact>
    Public Sub HabilitarUnaTerminalNoPasaDeLosEquiposDeLaLicencia()
        Registrar("SERVIDOR", 1, 1)
        Registrar("CAJA2", 1, 0)
        Registrar("CAJA3", 1, 0)
        Registrar("CAJA4", 0, 0)
        Dim f As New Equipos
        f.Show()

        ' SERVIDOR, CAJA2 and CAJA3 are already enabled, so a fourth would go past 3. The save is
        ' refused with the licence message, and CAJA4 stays 0.
        Guardar(f, "CAJA4", True)
        Assert.Equal("Su licencia soporta 3 Equipos habilitados", Dialogos.Ultimo())
        Assert.Equal("0", Habilitado("CAJA4", f))

        ' Disabling CAJA3 brings the count down to 2, which leaves room for CAJA4. The flags
        ' become 1,1,0,1 and the count is 3.
        Guardar(f, "CAJA3", False)
        Guardar(f, "CAJA4", True)
        Assert.Equal({"1", "1", "0", "1"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).ToArray())
        Assert.Equal(3, CInt(New Llogin().Cant_cpu()))
    End Sub
End Class
