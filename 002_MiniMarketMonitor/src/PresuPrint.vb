Imports AspNetCore.Reporting
Imports System.IO
Imports System.Text

''' <summary>
''' Renders a quote through the Presu.rdlc report into an image and sends that page to a named
''' printer. ImprimirPresu loads the quote header, its line items and the business data row, and
''' adds the logo if one exists. It then passes all four tables to the report under dataset names.
''' </summary>
Module PresuPrint
    ''' <summary>
    ''' Runs once before the module is first used, making code-page encodings available before any
    ''' report renders.
    ''' </summary>
    Sub New()
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
    End Sub
    Public Sub ImprimirPresu(id As Integer, prin As String)
        Dim presu, prodpres, datos As New DataTable

        Dim QueryPresu As String = "SELECT id, idv, strftime('%d/%m/%Y', fecha) AS fecha, nom, total, est FROM Presu WHERE id=" & id
        ' imp is each line's quantity times price; for example, can 3 and pre 150 give 450.
        Dim queryprodpres As String = "SELECT *, (can * pre) AS imp FROM prodpre WHERE idp=" & id
        Dim querydatos As String = "Select * From datos WHERE id = 1"
        presu = Funciones.selectdt(QueryPresu)
        prodpres = Funciones.selectdt(queryprodpres)
        datos = Funciones.selectdt(querydatos)

        ' Crear instancia de Dlicencia para obtener el logo
        Dim licenciaManager As New Dlicencia()
        Dim logoBytes As Byte() = licenciaManager.ObtenerLogoBytes()

        ' Crear DataTable para el logo
        Dim dtLogo As New DataTable()
        dtLogo.Columns.Add("Logo", GetType(Byte()))
        ' Without a logo the table keeps its column but has no rows, so the report still gets a
        ' logo dataset.
        If logoBytes IsNot Nothing Then
            Dim logoRow = dtLogo.NewRow()
            logoRow("Logo") = logoBytes
            dtLogo.Rows.Add(logoRow)
        End If

        Dim rdlcFile As String


        rdlcFile = "Presu.rdlc"


        Dim rdlcPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reportes", rdlcFile)
        If Not File.Exists(rdlcPath) Then
            MessageBox.Show("No se encontró el archivo RDLC: " & rdlcPath)
            Exit Sub
        End If
        Dim report As New LocalReport(rdlcPath)

        ' Agregar el DataTable al reporte
        report.AddDataSource("Presu", presu)
        report.AddDataSource("propre", prodpres)
        report.AddDataSource("datos", datos)
        report.AddDataSource("logo", dtLogo)
        Dim parameters As New Dictionary(Of String, String)
        ' Only page 1 is rendered, as an image, with no report parameters.
        Dim reportResult As ReportResult = report.Execute(RenderType.Image, 1, parameters)

        ' The stream stays open around printing because an image from FromStream needs its source
        ' for its whole lifetime. The image is disposed first, in Finally.
        Using ms As New MemoryStream(reportResult.MainStream)
            Dim imgReport As Image = Image.FromStream(ms)
            Try
                Dim pd As New System.Drawing.Printing.PrintDocument()
                pd.PrinterSettings.PrinterName = prin
                AddHandler pd.PrintPage, Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                                             e.Graphics.DrawImage(imgReport, 0, 0)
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
