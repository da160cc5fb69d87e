Imports System.IO
Imports System.Reflection

Public Class BackupTests
    Inherits Prueba

    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "mm_backup_" & Guid.NewGuid().ToString("N"))
    Private archivoElegido As String
    Private WithEvents reloj As New Timer With {.Interval = 100}

    Public Sub New()
        Directory.CreateDirectory(carpeta)
    End Sub

    Public Overrides Sub Dispose()
        reloj.Dispose()
        MyBase.Dispose()
        Directory.Delete(carpeta, True)
    End Sub

    ' Logs in as the administrator the way a user does, so the shared connections are in the
    ' state the program leaves them in.
    Private Shared Function Entrar() As inicio_admin
        Return EntrarComo("admin", "1234")
    End Function

    ' Types the chosen file into the open-file dialog and presses Open, as a user would; in the
    ' folder dialog, presses OK on the folder it proposes.
    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
        If dlg Is Nothing OrElse Not dlg.Visible Then Exit Sub
        Dim fd As Object = dlg.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg)
        If TypeOf fd Is FolderBrowserDialog Then
            CType(GetType(FolderBrowserDialog).GetField("okButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fd), Button).PerformClick()
            Exit Sub
        End If
        Dim campo = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fd)
        CType(campo("fileNameComboBox"), ComboBox).Text = archivoElegido
        CType(campo("openSaveButton"), Button).PerformClick()
    End Sub

    ' Keeps the backup folder in Config as Lbackup does (the program's OleDb, late bound: the
    ' test project also sees System.Data's classes of the same name).
    Private Shared Sub GuardarCarpetaEnConfig(ruta As String)
        Dim c As New Conect
        c.Conectam()
        Dim cmd As Object = Activator.CreateInstance(GetType(Conect).Assembly.GetType("System.Data.OleDb.OleDbCommand"), "UPDATE [Ruta] SET [foto] = ? WHERE ID = 1", Conect.connm)
        cmd.Parameters.AddWithValue("?", Funciones.Cifrar(ruta))
        cmd.ExecuteNonQuery()
        c.Dconm()
    End Sub

    <Fact>
    Public Sub EnUnaInstalacionNuevaLaCarpetaPropuestaExisteYRecibeLosBackups()
        Dim adm As inicio_admin = Entrar()
        reloj.Start()
        adm.GenerarBackupToolStripMenuItem.PerformClick()
        Assert.Single(Directory.GetFiles(Loginp.pathfot, "Minimarket_MU_Marketdb_*.sql"))
        Assert.Single(Directory.GetFiles(Loginp.pathfot, "Minimarket_MU_mback_*.sql"))
        Assert.Empty(Directory.GetDirectories(Application.StartupPath, "C:*"))
    End Sub

    <Fact>
    Public Sub UnBackupDeLaTiendaConVentasSeRestauraTrasVaciarLasVentas()
        GuardarCarpetaEnConfig(carpeta)
        Dim adm As inicio_admin = Entrar()
        BaseDatos.Valor("Marketdb", "INSERT INTO ventas (idv, tot, idfp, idc) VALUES (1, 1500.50, 1, 0), (1, 320, 5, 0)")

        adm.GenerarBackupToolStripMenuItem.PerformClick()
        Assert.Contains(Dialogos.Vistos, Function(t) t.Contains("cloud-ca.pem"))
        Dim market As String = Directory.GetFiles(carpeta, "Minimarket_MU_Marketdb_*.sql").Single()
        Assert.Single(Directory.GetFiles(carpeta, "Minimarket_MU_mback_*.sql"))
        Assert.Empty(Directory.GetFiles(carpeta, "Minimarket_MU_web_*.sql"))

        BaseDatos.Valor("Marketdb", "DELETE FROM ventas")
        archivoElegido = market
        Dialogos.Respuestas("restaurar el backup seleccionado en la base de datos 'Marketdb (Local)'") = DialogResult.Yes
        reloj.Start()
        adm.RestaurarBackupToolStripMenuItem.PerformClick()

        Assert.Contains("restaurado correctamente", Dialogos.Ultimo())
        Assert.Equal(1820.5D, CDec(BaseDatos.Valor("Marketdb", "SELECT SUM(tot) FROM ventas")))
    End Sub
End Class
