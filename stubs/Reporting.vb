' Stand-in for the AspNetCore.Reporting package (an RDLC report renderer, not served here): it
' renders the report's name and the rows of the data sources it was given, as lines of text and
' their images, into a PNG.
Imports System.IO
Imports System.Drawing.Imaging

Namespace Global.AspNetCore.Reporting

    Public Enum RenderType
        Image
    End Enum

    Public Class ReportResult
        Public Property MainStream As Byte()
    End Class

    Public Class LocalReport
        ' What the last report executed was made from (its file and data sources), for tests.
        Public Shared Ultimo As LocalReport
        Public ReadOnly rutaReporte As String
        Public ReadOnly fuentes As New List(Of KeyValuePair(Of String, DataTable))

        Public Sub New(rdlcPath As String)
            rutaReporte = rdlcPath
        End Sub

        Public Sub AddDataSource(name As String, table As DataTable)
            fuentes.Add(New KeyValuePair(Of String, DataTable)(name, table))
        End Sub

        ''' <summary>
        ''' type, pageIndex and parameters are ignored. Whatever is asked for, one PNG of text lines
        ''' and images comes back, without the RDLC layout or the report parameters the real
        ''' renderer applies.
        ''' </summary>
        Public Function Execute(type As RenderType, pageIndex As Integer, parameters As Dictionary(Of String, String)) As ReportResult
            Ultimo = Me
            Dim lineas As New List(Of String) From {Path.GetFileNameWithoutExtension(rutaReporte)}
            Dim imagenes As New List(Of Image)
            For Each fuente In fuentes
                lineas.Add("[" & fuente.Key & "]")
                For Each fila As DataRow In fuente.Value.Rows
                    Dim textos As New List(Of String)
                    For Each valor In fila.ItemArray
                        If TypeOf valor Is Byte() Then
                            imagenes.Add(Image.FromStream(New MemoryStream(DirectCast(valor, Byte()))))
                        Else
                            textos.Add(Convert.ToString(valor))
                        End If
                    Next
                    If textos.Count > 0 Then lineas.Add(String.Join(" | ", textos))
                Next
            Next

            Using letra As New Font(FontFamily.GenericMonospace, 8)
                Dim ancho As Integer = 1, alto As Integer = 1
                Using medida As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(medida)
                    For Each linea In lineas
                        ancho = Math.Max(ancho, CInt(Math.Ceiling(g.MeasureString(linea, letra).Width)))
                    Next
                    alto = CInt(Math.Ceiling(letra.GetHeight(g))) * lineas.Count
                End Using
                For Each imagen In imagenes
                    ancho = Math.Max(ancho, imagen.Width)
                    alto += imagen.Height
                Next

                Using pagina As New Bitmap(ancho, alto), g As Graphics = Graphics.FromImage(pagina)
                    g.Clear(Color.White)
                    Dim y As Single = 0
                    For Each imagen In imagenes
                        g.DrawImage(imagen, 0, y, imagen.Width, imagen.Height)
                        y += imagen.Height
                    Next
                    For Each linea In lineas
                        g.DrawString(linea, letra, Brushes.Black, 0, y)
                        y += letra.GetHeight(g)
                    Next
                    Using ms As New MemoryStream()
                        pagina.Save(ms, ImageFormat.Png)
                        Return New ReportResult With {.MainStream = ms.ToArray()}
                    End Using
                End Using
            End Using
        End Function
    End Class

End Namespace
