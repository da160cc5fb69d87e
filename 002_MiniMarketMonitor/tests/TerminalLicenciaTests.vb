Imports System.Reflection

' The terminal on a system whose first-run screens are done. The licence server refuses (no
' cloud-ca.pem), as it does for every run.
Public Class TerminalLicenciaTests
    Inherits Prueba

    Public Sub New()
        Call New Dlicencia().iniciado()
    End Sub

    ' Starts the terminal and lets it run until it shows Login or closes the splash.
    Private Shared Function Arrancar() As Login
        Dim l As Login = IniciarPrograma()
        If l IsNot Nothing Then l.Close()
        Return l
    End Function

    <Fact>
    Public Sub UnaPruebaVencidaLlevaAAvisoYActivationFormRechazaUnCodigoInventado()
        Dim c As New Conect
        c.Conecta()
        Using cmd As New MySqlCommand("UPDATE maceta SET metro=@fe WHERE id=1", Conect.conn)
            cmd.Parameters.AddWithValue("@fe", Funciones.Cifrar(Date.Today.AddDays(-1).ToString("dd/MM/yyyy")))
            cmd.ExecuteNonQuery()
        End Using
        c.Dcon()

        Using usuario As New Activacion("ABCD-1234-EFGH-5678")
            Assert.Null(Arrancar())
            Assert.Contains("HA CADUCADO", usuario.AvisoTexto)
        End Using
        Assert.Contains("Código de activación inválido", Dialogos.Ultimo())
        Assert.Equal("", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT lucky FROM maceta WHERE id=1"))))
    End Sub

    ' The server's failure count: the terminal keeps starting below the limit and refuses at it.
    <Fact>
    Public Sub ElTerminalArrancaBajoElLimiteDeFallosYNoAlLlegar()
        Call New Llicencia().Update_licencia("SERIE-PRUEBA", "CLAVE")
        Dim lic As New Dlicencia
        lic.RegistrarFallo(4, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))
        Assert.NotNull(Arrancar())

        lic.RegistrarFallo(5, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))
        Assert.Null(Arrancar())
        Assert.Contains("no se encuentra habilitado", Dialogos.Ultimo())
    End Sub

    <Fact>
    Public Sub LosAjustesDeMercadoPagoYLaCajaGuardadosSeVenAlReabrir()
        Loginp.nivel = 1
        Dim adm As New inicio_admin
        adm.Show()
        adm.MercadoPagoToolStripMenuItem.PerformClick()
        Dim mp As Mp_config = CType(adm.contenedor.Tag, Mp_config)

        mp.editar.PerformClick()
        mp.tta.Text = "APP_USR-0001"
        mp.tuis.Text = "4455"
        mp.tcs.Text = "secreto"
        mp.prod.Checked = True
        mp.guarda.PerformClick()

        mp.TabControl1.SelectedTab = mp.TabPage2
        mp.Nuevo.PerformClick()
        mp.tnc.Text = "Caja mostrador"
        mp.tpid.Text = "POS-1"
        mp.tsid.Text = "SUC-1"
        mp.teid.Text = "CAJA1"
        mp.tqr.Text = "https://qr.example/1"
        mp.Button3.PerformClick()

        mp.TabControl1.SelectedTab = mp.TabPage3
        mp.Cb_Cajas.SelectedIndex = 0
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mp.Cb_Cajas, {EventArgs.Empty})
        mp.Button6.PerformClick()

        ' Reopened with the account read again from the database.
        Loginp.token = Nothing
        Loginp.userid = Nothing
        Loginp.clientsecret = Nothing
        Loginp.modo = 1
        adm.MercadoPagoToolStripMenuItem.PerformClick()
        mp = CType(adm.contenedor.Tag, Mp_config)
        Assert.Equal({"APP_USR-0001", "4455", "secreto"}, {mp.tta.Text, mp.tuis.Text, mp.tcs.Text})
        Assert.True(mp.prod.Checked)
        Assert.Equal("Caja mostrador", CStr(mp.DataGridView1.Rows(0).Cells(1).Value))
        Assert.Equal("Caja mostrador", mp.Cb_Cajas.Text)
    End Sub
End Class
