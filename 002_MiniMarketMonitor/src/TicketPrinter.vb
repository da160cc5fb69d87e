Imports AspNetCore.Reporting
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing ' Se usa para imprimir

''' <summary>
''' Prints a sale receipt. Sale and product rows come from venta_ticket and prod_ticket for the sale
''' id, and the logo is added when present. The 58 mm or 80 mm layout is rendered to one image and
''' printed on the printer named in Loginp.nimp. The steps match PresuPrint, except that the layout
''' and printer come from Loginp.
''' </summary>
Module TicketPrinter
    Sub New()
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
    End Sub


    Public Sub ImprimirTicket(id As Integer)
        Dim ventas, prod_venta As New DataTable

        Dim dven As New Dventas
        ventas = dven.venta_ticket(id)
        Dim dprod As New Dproductos
        prod_venta = dprod.prod_ticket(id)




        ' Crear instancia de Dlicencia para obtener el logo
        Dim licenciaManager As New Dlicencia()
        Dim logoBytes As Byte() = licenciaManager.ObtenerLogoBytes()

        ' Crear DataTable para el logo
        Dim dtLogo As New DataTable()
        dtLogo.Columns.Add("Logo", GetType(Byte()))
        If logoBytes IsNot Nothing Then
            Dim logoRow = dtLogo.NewRow()
            logoRow("Logo") = logoBytes
            dtLogo.Rows.Add(logoRow)
        End If

        ' Seleccionar el archivo RDLC según una opción (por ejemplo, 1 para 58mm)
        Dim rdlcFile As String


        ' Any value of Loginp.imp other than 1, such as 2 or 0, falls to Ticket80.rdlc.
        rdlcFile = If(Loginp.imp = 1, "ticket58.rdlc", "Ticket80.rdlc")


        Dim rdlcPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reportes", rdlcFile)
        If Not File.Exists(rdlcPath) Then
            MessageBox.Show("No se encontró el archivo RDLC: " & rdlcPath)
            Exit Sub
        End If
        Dim report As New LocalReport(rdlcPath)

        ' Agregar el DataTable al reporte
        report.AddDataSource("Ventas", ventas)
        ' The names "Ventas", "prod" and "logo" are matched to the datasets declared in the
        ' selected RDLC, so both layouts must use them.
        report.AddDataSource("prod", prod_venta)
        report.AddDataSource("logo", dtLogo)
        Dim parameters As New Dictionary(Of String, String)
        Dim reportResult As ReportResult = report.Execute(RenderType.Image, 1, parameters)

        Using ms As New MemoryStream(reportResult.MainStream)
            Dim imgReport As Image = Image.FromStream(ms)
            Try
                Dim pd As New System.Drawing.Printing.PrintDocument()
                pd.PrinterSettings.PrinterName = Loginp.nimp
                AddHandler pd.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                             e.Graphics.DrawImage(imgReport, 0, 0)
                                             ' Prints one page only: the image is drawn at the
                                             ' page origin at its own size, and the job then ends.
                                             e.HasMorePages = False
                                         End Sub
                pd.Print()
            Finally
                If imgReport IsNot Nothing Then
                    imgReport.Dispose()
                End If
            End Try
        End Using

    End Sub

End Module
