Imports System.IO
Imports System.Text

Public Class CierreTests
    Inherits Prueba

    ''' <summary>
    ''' Every test starts with article A1, which the totals below show selling at 1000 a unit, and
    ''' one customer, Juan Perez, used by CobrarACuenta.
    ''' </summary>
    Public Sub New()
        Turno.Articulo("A1", "Leche", 1000, 50)
        Call New Lclientes().Insertar_cli("Juan Perez", "555", 1)
    End Sub

    ''' <summary>The messages the SMTP stand-in (stubs/smtp.py) kept, as received.</summary>
    Private Shared Function Correos() As String()
        Dim carpeta As String = Path.Combine(BaseDatos.Raiz(), ".run", "smtp", "mail")
        ' A missing mail folder gives an empty array, so the list taken before closing still works
        ' on a first run.
        Return If(Directory.Exists(carpeta), Directory.GetFiles(carpeta, "*.eml"), New String() {})
    End Function

    ''' <summary>The body of a kept message, decoded when it came in base64.</summary>
    Private Shared Function Cuerpo(mensaje As String) As String
        ' Splits at the first blank line into headers and body; the limit of 2 keeps blank lines
        ' inside the body intact.
        Dim partes() As String = mensaje.Split({vbLf & vbLf}, 2, StringSplitOptions.None)
        If Not partes(0).Contains("Content-Transfer-Encoding: base64") Then Return partes(1)
        ' The base64 body is wrapped over several lines, so the line feeds are removed before
        ' decoding it as UTF-8.
        Return Encoding.UTF8.GetString(Convert.FromBase64String(partes(1).Replace(vbLf, "")))
    End Function

    <Fact>
    Public Sub CerrarTurnoEnviaElInformeRegistraLaCajaYCierraLosLogueos()
        Call New Ldatos().new_dat("Almacen", "Calle 1", "Rosario", "RI", "dueno@tienda.local")
        Dim m As inicio_admin = Turno.Abrir()
        ' Set after the shift opens; with ema at 1 the closing sends its report by mail, as the
        ' first message checked at 186 shows.
        Loginp.ema = 1
        Dim v As Ventas = Turno.Pantalla(Of Ventas)(m)
        Turno.Escanear(v, "A1")
        Turno.CobrarContado(v)
        ' The messages already kept, so the one this closing sends is found by difference at 188.
        Dim antes() As String = Correos()

        m.CerrarTurnoToolStripMenuItem.PerformClick()
        Dim c As Cerrar = Turno.Pantalla(Of Cerrar)(m)
        Assert.Equal(1000.ToString("C"), c.tcaja.Text)
        Dialogos.Respuestas("Ingreso nuevo Turno?") = DialogResult.Yes
        ' Answering Yes to a new shift restarts the program, so the click runs inside
        ' Turno.SinReiniciar.
        Turno.SinReiniciar(Sub() c.cancel.PerformClick())

        ' The first message seen is the report itself, checked against cajas.msg at 193, so
        ' skipping it leaves the three messages in the order shown.
        Assert.Equal({"El cierre de Caja ha sido enviado por email.", "El Cierre de caja se registro con EXITO", "Ingreso nuevo Turno?"},
                     Dialogos.Vistos.Skip(1))
        Dim mensaje As String = File.ReadAllText(Correos().Except(antes).Single())
        Assert.Contains("To: dueno@tienda.local", mensaje)
        Assert.Contains("Subject: Cierre de Caja", mensaje)
        Assert.Contains("Total efectivo en Caja : " & 1000.ToString("C"), Cuerpo(mensaje))
        ' One cajas row: seller 1 with Venta_total 1000.00, the single cash sale.
        Assert.Equal("1:1000.00", CStr(BaseDatos.Valor("Marketdb", "SELECT GROUP_CONCAT(vendedor, ':', Venta_total) FROM cajas")))
        Assert.Equal(Dialogos.Vistos(0), CStr(BaseDatos.Valor("Marketdb", "SELECT msg FROM cajas")))
        Assert.Equal(0L, CLng(BaseDatos.Valor("Marketdb", "SELECT COUNT(*) FROM logueos WHERE cerrado=0")))
        ' Yes to a new shift restarts the program: Application.Exit has closed the main window.
        Assert.True(m.IsDisposed)
    End Sub

    ' A mail server that cannot be reached shows its error, and the closing is still recorded.
    <Fact>
    Public Sub SiElCorreoNoSePuedeEnviarElCierreIgualSeRegistra()
        Call New Ldatos().new_dat("Almacen", "Calle 1", "Rosario", "RI", "dueno@tienda.local")
        ' Port 1 makes the mail send fail, so the second message starts with "Error: " while the
        ' closing is still saved.
        BaseDatos.Valor("mback", "UPDATE config SET port=1")
        Dim m As inicio_admin = Turno.Abrir()
        Loginp.ema = 1

        m.CerrarTurnoToolStripMenuItem.PerformClick()
        Dim c As Cerrar = Turno.Pantalla(Of Cerrar)(m)
        Dialogos.Respuestas("Ingreso nuevo Turno?") = DialogResult.Yes
        Turno.SinReiniciar(Sub() c.cancel.PerformClick())

        Assert.StartsWith("Error: ", Dialogos.Vistos(1))
        Assert.Equal("El Cierre de caja se registro con EXITO", Dialogos.Vistos(2))
        Assert.Equal(1L, CLng(BaseDatos.Valor("Marketdb", "SELECT COUNT(*) FROM cajas")))
        Assert.Equal(0L, CLng(BaseDatos.Valor("Marketdb", "SELECT COUNT(*) FROM logueos WHERE cerrado=0")))
    End Sub

    ' Cash in the drawer: cash sales and cash payments on account in, withdrawals (tickets) and
    ' cash payments out; other methods and what came before the shift began stay out.
    <Fact>
    Public Sub ElTotalEnCajaSumaLoCobradoAlContadoYRestaRetirosYPagosAlContado()
        Dim m As inicio_admin = Turno.Abrir()
        Dim v As Ventas = Turno.Pantalla(Of Ventas)(m)
        Turno.Escanear(v, "A1", "A1", "A1")
        Turno.CobrarContado(v)
        ' The new login is recorded more than a second after the first sale, which keeps that 3000
        ' out of the new shift's totals.
        Threading.Thread.Sleep(1100)
        Call New Llogin().insert_log()

        Turno.Escanear(v, "A1")
        Turno.CobrarContado(v)
        Turno.Escanear(v, "A1")
        v.Button8.PerformClick()
        v.nuevo.PerformClick()
        Turno.Escanear(v, "A1", "A1")
        Turno.CobrarACuenta(v, "Juan")
        Call New Lpagos().Insertar_pag(1, 1, 200, 1)
        Call New Lpagos().Insertar_pag(1, 1, 50, 4)
        Call New Ltickets().Insertar_tic(1, 1, "Adelanto", 300, 0)
        Call New Ltickets().Insertar_pag(1, "Proveedor", 400, 1)
        Call New Ltickets().Insertar_pag(1, "Luz", 100, 4)

        m.CerrarTurnoToolStripMenuItem.PerformClick()
        Dim c As Cerrar = Turno.Pantalla(Of Cerrar)(m)
        ' Sales count 4000 (the 1000 cash sale, the A1 closed through Button8 and 2000 on
        ' account); cash in the drawer is 1000 + 200 − 300 − 400 = 500, leaving out the 50 and 100
        ' paid by method 4.
        Assert.Equal(4000.ToString("C"), c.totalv.Text)
        Assert.Equal(1000.ToString("C"), c.vcont.Text)
        Assert.Equal(200.ToString("C"), c.pcont.Text)
        Assert.Equal((-300).ToString("C"), c.tcont.Text)
        Assert.Equal((-400).ToString("C"), c.Pagos.Text)
        Assert.Equal(500.ToString("C"), c.tcaja.Text)
    End Sub

    <Fact>
    Public Sub VerCajasListaLosCierresPorSuFecha()
        Dim m As inicio_admin = Turno.Abrir()
        ' The closing is dated today, so a range ending yesterday finds nothing and one ending
        ' today finds it.
        Call New Lcierre().Insertar_caja(5700, "informe del turno")

        m.CajasToolStripMenuItem.PerformClick()
        Dim cj As Cajas = Turno.Pantalla(Of Cajas)(m)
        cj.DateTimePicker1.Value = Date.Today.AddDays(-1)
        cj.DateTimePicker2.Value = Date.Today.AddDays(-1)
        cj.buscar.PerformClick()
        Assert.Equal(0, Turno.Filas(cj.DataGridView1))

        cj.DateTimePicker2.Value = Date.Today
        cj.buscar.PerformClick()
        Assert.Equal(1, Turno.Filas(cj.DataGridView1))
        Assert.Equal("Administrador", CStr(cj.DataGridView1(6, 0).Value))
        Assert.Equal(5700.ToString("C"), cj.Total.Text)
        Turno.DobleClic(cj.DataGridView1)
        Assert.Equal("informe del turno", cj.mssg.Text)
        ' No dialog follows the double click, so the last message is the one Insertar_caja showed.
        Assert.Equal("El Cierre de caja se registro con EXITO", Dialogos.Ultimo())
    End Sub
End Class
