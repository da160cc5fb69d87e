Public Class HelperMoneda

    Public Shared Property CargandoDatos As Boolean = False

    ' Convierte "$ 4.500" o "4.500" a 4500
    Public Shared Function ParaNumero(ByVal texto As String) As Decimal
        If String.IsNullOrEmpty(texto) Then Return 0
        Dim limpio As String = texto.Replace("$", "").Replace(".", "").Trim()
        Dim resultado As Decimal
        Decimal.TryParse(limpio, resultado)
        Return resultado
    End Function

    ' Formateo suave mientras escribís: NO mueve el cursor de lugar raro
    Public Shared Sub FormatoEscribiendo(ByVal txt As TextBox)
        If CargandoDatos OrElse Not txt.Focused OrElse String.IsNullOrEmpty(txt.Text) Then Return
        Try
            Dim posActual As Integer = txt.SelectionStart
            Dim longAntes As Integer = txt.Text.Length

            ' Nos quedamos solo con los números y formateamos
            Dim numeros As String = New String(txt.Text.Where(Function(c) Char.IsDigit(c)).ToArray())
            If numeros.Length > 0 Then
                Dim val As Decimal = Decimal.Parse(numeros)
                txt.Text = val.ToString("#,##0")
                Dim nuevoAncho As Integer = txt.Text.Length
                ' Corremos el cursor según cuántos caracteres sumó el formato
                txt.SelectionStart = Math.Max(0, Math.Min(posActual + (nuevoAncho - longAntes), txt.Text.Length))
            End If
        Catch
            ' si el usuario pone rarezas, NO tocamos el texto pa no romper nada
        End Try
    End Sub

End Class
