Imports System.Reflection

Public Class AjustesTests
    Inherits Prueba

    ''' <summary>Starts the program as its menu entry does and waits for the login form.</summary>
    Private Shared Sub Arrancar()
        IniciarPrograma()
        Esperas.CerrarFormularios()
    End Sub

    <Fact>
    Public Sub LosDatosDeLaEmpresaSeGuardanYSeVenAlVolver()
        Dim f As New Datos_sis
        f.Show()
        f.editar.PerformClick()
        f.nom.Text = "Almacen Don Pepe"
        f.dire.Text = "San Martin 500"
        f.ciu.Text = "Rosario"
        f.fiscal.Text = "Monotributo"
        f.email.Text = "caja@donpepe.test"
        f.guarda.PerformClick()

        Assert.Equal("Almacen Don Pepe|San Martin 500|Rosario|Monotributo|caja@donpepe.test",
                     CStr(BaseDatos.Valor("Marketdb", "SELECT CONCAT_WS('|', nom, dir, ciu, cat, ema) FROM datos WHERE Id=1")))
        Dim g As New Datos_sis
        g.Show()
        Assert.Equal({"Almacen Don Pepe", "Rosario", "caja@donpepe.test"}, {g.nom.Text, g.ciu.Text, g.email.Text})
    End Sub

    <Fact>
    Public Sub ElMenuAbreLasFormasDePagoYGuardaUnBotonRapido()
        Loginp.nivel = 1
        Loginp.ini = 1
        Dim a As New inicio_admin
        a.Show()
        a.FPagoToolStripMenuItem.PerformClick()
        Assert.IsType(Of Forma)(a.contenedor.Tag)

        a.BotonesToolStripMenuItem.PerformClick()
        Dim b As Botones = DirectCast(a.contenedor.Tag, Botones)
        b.editar1.PerformClick()
        b.txt1.Text = "Pan"
        b.cod1.Text = "PAN"
        b.des1.Text = "Pan por kilo"
        b.neg1.Checked = True
        b.guarda1.PerformClick()
        Assert.Equal("Pan|PAN|Pan por kilo|1", CStr(BaseDatos.Valor("Marketdb", "SELECT CONCAT_WS('|', txt, cod, des, neg) FROM botones WHERE Id=1")))

        a.BotonesToolStripMenuItem.PerformClick()
        b = DirectCast(a.contenedor.Tag, Botones)
        Assert.Equal("Pan", b.txt1.Text)
        Assert.True(b.neg1.Checked)
    End Sub

    <Fact>
    Public Sub LaConfiguracionDeMailBalanzaYLogoSigueTrasReiniciarYAcercaMuestraLaLicencia()
        Arrancar()
        Dim f As New Ajustes
        f.Show()
        f.simail.Checked = True
        f.siblz.Checked = True
        f.ComboBox2.SelectedItem = 23
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.ComboBox2, {EventArgs.Empty})
        f.guarda1.PerformClick()
        f.TabControl1.SelectedTab = f.TabPage2
        f.PictureBox1.Image = New Drawing.Bitmap(40, 20)
        f.Button1.PerformClick()
        Assert.Equal("1|23", CStr(BaseDatos.Valor("mback", "SELECT CONCAT_WS('|', blz, pre) FROM licencia WHERE Id=1")))

        Loginp.ema = 0
        Loginp.blz = 0
        Loginp.pre = 0
        Arrancar()
        Dim g As New Ajustes
        g.Show()
        Assert.True(g.simail.Checked AndAlso g.siblz.Checked)
        Assert.Equal(23, g.ComboBox2.SelectedItem)
        Assert.NotNull(g.PictureBox1.Image)
        g.guarda1.PerformClick()
        Assert.Equal("1|23", CStr(BaseDatos.Valor("mback", "SELECT CONCAT_WS('|', blz, pre) FROM licencia WHERE Id=1")))
        Assert.Equal("1", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT paquete FROM maceta WHERE id=1"))))

        Dim v As New MiniMarket_servidor.Version
        v.Show()
        Dim maceta As Func(Of String, String) = Function(c) Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT " & c & " FROM maceta WHERE id=1")))
        Assert.Equal({"V" & maceta("hilo"), "Licencia para " & maceta("vaso") & " PC", maceta("lucky")},
                     {v.Label23.Text, v.Label21.Text, v.Label20.Text})
        Assert.StartsWith("DEMO - Vencimiento " & Date.ParseExact(maceta("metro"), "dd/MM/yyyy", Nothing).ToShortDateString(), v.Label22.Text)
    End Sub
End Class
