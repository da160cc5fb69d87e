Imports System.IO
Imports System.Globalization
Imports MySql.Data.MySqlClient


''' <summary>
''' Clase encargada de generar backups (.sql) de la base de datos.
''' </summary>
Public Class Dbackup
    Inherits Conect

    ''' <summary>
    ''' Exporta toda la base de datos conectada a un archivo .sql legible,
    ''' incluyendo definición de tablas e inserts.
    ''' </summary>
    ''' <param name="cn">Conexión activa a la base de datos.</param>
    ''' <param name="rutaArchivo">Ruta completa donde se guardará el .sql.</param>
    ''' <param name="etiqueta">Etiqueta descriptiva del backup (DIARIO/SEMANAL/QUINCENAL).</param>
    ''' <param name="sistema">Nombre del sistema.</param>
    Public Function ExportarSql(cn As MySqlConnection, rutaArchivo As String, etiqueta As String, sistema As String) As Boolean
        ' Works only on the cn passed in and never calls Conectax or Dconx. The caller must open
        ' it beforehand and close it afterwards.
        Try
            ' False overwrites an existing file instead of appending.
            Using sw As New StreamWriter(rutaArchivo, False, System.Text.Encoding.UTF8)

                '— Cabecera profesional y clara —
                sw.WriteLine("-- Sistema: " & sistema)
                sw.WriteLine("-- Backup " & etiqueta)
                sw.WriteLine("-- Generado: " & Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))
                ' Foreign key checks are off so DROP, CREATE and INSERT can run in SHOW TABLES
                ' order without parent-before-child ordering. They are re-enabled at the end.
                sw.WriteLine("SET FOREIGN_KEY_CHECKS=0;")
                sw.WriteLine()

                '— Obtener lista de tablas —
                Dim tablas As New List(Of String)
                Using cmdTables As New MySqlCommand("SHOW TABLES", cn)
                    Using rsTables = cmdTables.ExecuteReader()
                        While rsTables.Read()
                            tablas.Add(rsTables.GetString(0))
                        End While
                    End Using
                End Using

                '— Backup de estructuras y datos —
                For Each tabla In tablas

                    ' Obtener e imprimir el DDL (estructura) de la tabla
                    Using cmdCreate As New MySqlCommand($"SHOW CREATE TABLE `{tabla}`", cn)
                        Using rsCreate As MySqlDataReader = cmdCreate.ExecuteReader()
                            If rsCreate.Read() Then
                                ' Quitamos la definición anterior para regenerarla completa
                                sw.WriteLine($"DROP TABLE IF EXISTS `{tabla}`;")
                                ' Column 1 of SHOW CREATE TABLE holds the full CREATE statement,
                                ' and column 0 holds the name.
                                sw.WriteLine(rsCreate.GetString(1) & ";")
                                sw.WriteLine()
                            End If
                        End Using
                    End Using

                    ' Obtener e imprimir los inserts
                    Using cmdData As New MySqlCommand($"SELECT * FROM `{tabla}`", cn)
                        Using rsData As MySqlDataReader = cmdData.ExecuteReader()
                            ' Listing the columns in every INSERT keeps the restore independent of
                            ' the target's column order.
                            Dim columnas As New List(Of String)
                            For i = 0 To rsData.FieldCount - 1
                                columnas.Add("`" & rsData.GetName(i) & "`")
                            Next

                            ' One INSERT per row. An empty table produces only its CREATE and a
                            ' blank line.
                            While rsData.Read()
                                Dim values As New List(Of String)
                                For i = 0 To rsData.FieldCount - 1
                                    values.Add(FormatearValor(rsData, i))
                                Next
                                sw.WriteLine(
                                $"INSERT INTO `{tabla}` ({String.Join(", ", columnas)}) VALUES ({String.Join(", ", values)});")
                            End While
                            sw.WriteLine()
                        End Using
                    End Using
                Next

                sw.WriteLine("SET FOREIGN_KEY_CHECKS=1;")
            End Using

            Return True

        Catch ex As Exception
            ' The file may already be partly written when this runs. Using has closed it with
            ' whatever was written.
            MsgBox($"Error generando backup de {etiqueta}: {ex.Message}", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Formatea un valor para INSERT asegurando compatibilidad con MySQL.
    ''' </summary>
    Private Function FormatearValor(r As MySqlDataReader, i As Integer) As String
        ' NULL goes out unquoted so it restores as NULL, not as text.
        If r.IsDBNull(i) Then Return "NULL"

        Dim v = r.GetValue(i)

        Select Case True
            Case TypeOf v Is Boolean
                ' MySQL stores BOOL as TINYINT, so 1 and 0 restore exactly.
                Return If(CBool(v), "1", "0")

            Case TypeOf v Is Byte OrElse
             TypeOf v Is SByte OrElse
             TypeOf v Is Int16 OrElse
             TypeOf v Is UInt16 OrElse
             TypeOf v Is Int32 OrElse
             TypeOf v Is UInt32 OrElse
             TypeOf v Is Int64 OrElse
             TypeOf v Is UInt64
                ' Invariant culture keeps the text independent of the machine's regional settings.
                Return Convert.ToString(v, CultureInfo.InvariantCulture)

            Case TypeOf v Is Single OrElse
             TypeOf v Is Double OrElse
             TypeOf v Is Decimal
                ' Invariant culture always uses a point. Under a comma-decimal culture 12,5 would
                ' otherwise be written and break the INSERT. Single and Double use round-trip
                ' format so no digits are lost.
                If TypeOf v Is Decimal Then Return CDec(v).ToString(CultureInfo.InvariantCulture)
                If TypeOf v Is Single Then Return CSng(v).ToString("R", CultureInfo.InvariantCulture)
                Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)

            Case TypeOf v Is Date
                ' MySQL literal format with a 24-hour clock. Fractional seconds are dropped.
                Return "'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss") & "'"

            Case TypeOf v Is Byte()
                Dim bytes() As Byte = v
                If bytes.Length = 0 Then Return "''"
                ' Hex literal without separators, e.g. bytes 0A and FF give 0x0AFF.
                Return "0x" & BitConverter.ToString(bytes).Replace("-", "")

            Case Else
                ' Strings and any other type are quoted as text. EscapeString escapes quotes and
                ' backslashes so the value cannot end the literal.
                Return "'" & MySqlHelper.EscapeString(v.ToString()) & "'"
        End Select
    End Function
End Class
