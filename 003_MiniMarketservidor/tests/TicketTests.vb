Imports System.IO
Imports AspNetCore.Reporting

Public Class TicketTests
    Inherits Prueba

    ''' <summary>Prints the sale and waits for the PDF printer (./run's CUPS queue PDF) to write it.</summary>
    Private Shared Function Imprimir(idVenta As Integer) As String
        ' The folder where the PDF queue writes; the files already there are noted so the new
        ' ticket is found by difference.
        Dim carpeta As String = Environment.GetEnvironmentVariable("MM_TICKETS_DIR")
        Dim antes As String() = Directory.GetFiles(carpeta, "*.pdf")
        TicketPrinter.ImprimirTicket(idVenta)
        Dim nuevo As String = Nothing
        Esperas.Esperar(Function()
                            nuevo = Directory.GetFiles(carpeta, "*.pdf").Except(antes).FirstOrDefault()
                            ' A file that exists but is still empty is not taken, so the wait
                            ' lasts until the printer has written it.
                            Return nuevo IsNot Nothing AndAlso New FileInfo(nuevo).Length > 0
                        End Function)
        Return nuevo
    End Function

    Private Shared Function Fuente(nombre As String) As DataTable
        ' LocalReport.Ultimo keeps the data sources of the last report; Single fails if the name
        ' is missing or appears twice.
        Return LocalReport.Ultimo.fuentes.Single(Function(f) f.Key = nombre).Value
    End Function

    <Fact>
    Public Sub ElTicketDeUnaVentaSaleEnLaImpresoraConSusFilasYElAnchoElegido()
        Loginp.id = 1
        Dim lv As New Lventas()
        ' A sale of 1850: two yerbas at 600 (1200) plus one pack of galletitas at 650.
        Dim idVenta As Integer = lv.Insertar_ven(1850.0, 1, 0)
        Dim lp As New Lproductos()
        lp.Insertar_pro(idVenta, "7790001", 2, "Yerba 500g", 600.0, 1200.0, 1)
        lp.Insertar_pro(idVenta, "7790002", 1, "Galletitas", 650.0, 650.0, 1)
        ' The cash collection is what makes the Ventas source show forma "Contado".
        lv.Insertar_cob(idVenta, 1, 1850.0)
        Loginp.nimp = "PDF"

        ' imp 1 chooses ticket58.rdlc; imp 2 below chooses Ticket80.rdlc.
        Loginp.imp = 1
        Assert.NotNull(Imprimir(idVenta))
        Assert.Equal("ticket58.rdlc", Path.GetFileName(LocalReport.Ultimo.rutaReporte))
        Dim venta As DataRow = Fuente("Ventas").Rows.Cast(Of DataRow).Single()
        Assert.Equal(idVenta, CInt(venta("Id")))
        Assert.Equal(1850D, CDec(venta("tot")))
        Assert.Equal("Contado", CStr(venta("forma")))
        Assert.Equal({"Yerba 500g", "Galletitas"}, Fuente("prod").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("des"))).ToArray())

        Loginp.imp = 2
        Assert.NotNull(Imprimir(idVenta))
        Assert.Equal("Ticket80.rdlc", Path.GetFileName(LocalReport.Ultimo.rutaReporte))
        ' Neither print shows a dialog.
        Assert.Empty(Dialogos.Vistos)
    End Sub

    <Fact>
    Public Sub LaImpresoraElegidaEnAjustesVuelveTrasReiniciar()
        ' A fresh install starts with printing off (imp 0).
        Assert.True(New startc().inicio(Nothing))
        Assert.Equal(0, Loginp.imp)
        ' 2 twice: the second time Ajustes is saved as it opens, as when only another setting changes.
        For Each eleccion In {2, 2, 0, 1}
            Dim f As New Ajustes()
            f.Show()
            ' Only a change sets the buttons, so the second 2 saves the form exactly as it opened.
            If eleccion <> Loginp.imp Then
                ' 0 turns printing off; 1 and 2 turn it on with the 58 or 80 width.
                If eleccion = 0 Then f.noprint.Checked = True Else f.siprint.Checked = True
                If eleccion = 1 Then f.R58.Checked = True
                If eleccion = 2 Then f.R80.Checked = True
                Loginp.nimp = "PDF" ' as picking it in the printer list does
            End If
            f.guarda1.PerformClick()
            f.Close()

            ' Set to values no choice produces, so the checks below pass only if inicio reads the
            ' choice back from storage.
            Loginp.imp = -1
            Loginp.nimp = ""
            Assert.True(New startc().inicio(Nothing))
            Assert.Equal(eleccion, Loginp.imp)
            Assert.Equal(If(eleccion = 0, "no", "PDF"), Loginp.nimp)
            Dim v As New verventas()
            v.Show()
            ' The print button in verventas shows only when a printer is chosen.
            Assert.Equal(eleccion <> 0, v.Bimp.Visible)
            v.Close()
        Next
    End Sub
End Class
