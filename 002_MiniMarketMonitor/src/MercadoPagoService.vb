Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports System.Threading.Tasks
Imports System.Text.Json

''' <summary>
''' Talks to the Mercado Pago REST API for a point-of-sale QR. It can place a charge, clear the
''' pending order, and look up a payment's status by external reference. All three methods share one
''' HttpClient. Each method resets that client's default headers with its own Bearer token before
''' sending. Errors are caught and returned as False or "ERROR" rather than thrown.
''' </summary>
Public Class MercadoPagoService
    Private ReadOnly _httpClient As HttpClient

    Public Sub New()
        _httpClient = New HttpClient()
    End Sub

    Public Async Function EnviarCobroAlQR(monto As Decimal, referencia As String, token As String, usuarioId As String, cajaId As String) As Task(Of Boolean)
        Try
            ' Sets only the Authorization header, and it stays on the client for later requests
            ' until replaced.
            _httpClient.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Bearer", token)

            ' The body is built by string concatenation. The amount is written three times with
            ' the invariant culture, so 1234.5 is sent as 1234.5 rather than 1234,5 under a
            ' comma-decimal culture.
            Dim json As String = "{""external_reference"": """ & referencia & """," &
                     """title"": ""Venta LorreTo""," &
                     """description"": ""Venta general""," &
                     """total_amount"": " & monto.ToString(Globalization.CultureInfo.InvariantCulture) & "," &
                     """items"": [{" &
                     """title"": ""Productos""," &
                     """description"": ""Detalle de productos""," &
                     """unit_price"": " & monto.ToString(Globalization.CultureInfo.InvariantCulture) & "," &
                     """quantity"": 1," &
                     """unit_measure"": ""unit""," &
                     """total_amount"": " & monto.ToString(Globalization.CultureInfo.InvariantCulture) & "}]}"

            Dim content As New StringContent(json, Encoding.UTF8, "application/json")
            Dim url As String = $"https://api.mercadopago.com/instore/orders/qr/seller/collectors/{usuarioId}/pos/{cajaId}/qrs"

            Dim response As HttpResponseMessage = Await _httpClient.PutAsync(url, content)

            If response.IsSuccessStatusCode Then
                Return True
            Else
                ' On a non-success status the response body is shown to the user before returning
                ' False; exceptions take the same path with the exception message.
                Dim respuestaError As String = Await response.Content.ReadAsStringAsync()
                MsgBox("Error MP: " & respuestaError)
                Return False
            End If
        Catch ex As Exception
            MsgBox("Error MP: " & ex.Message)
            Return False
        End Try
    End Function

    Public Async Function CancelarCobroEnQR() As Task(Of Boolean)
        Try
            Dim url As String = $"https://api.mercadopago.com/instore/qr/seller/collectors/{Loginp.userid}/pos/{Loginp.externalid}/orders"
            ' Clearing first removes every default header, so the Authorization added next is the
            ' only one on the shared client.
            _httpClient.DefaultRequestHeaders.Clear()
            _httpClient.DefaultRequestHeaders.Add("Authorization", $"Bearer {Loginp.token}")

            Dim response = Await _httpClient.DeleteAsync(url)
            Return response.IsSuccessStatusCode
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Async Function ConsultarEstadoPago(referencia As String) As Task(Of String)
        Try
            Dim url = $"https://api.mercadopago.com/v1/payments/search?external_reference={referencia}"
            _httpClient.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Bearer", Loginp.token)

            Dim response = Await _httpClient.GetAsync(url)
            If response.IsSuccessStatusCode Then
                Dim content = Await response.Content.ReadAsStringAsync()
                ' Only the first entry of results is read; an empty array, or a non-success
                ' status, falls through to "PENDIENTE".
                Using doc = JsonDocument.Parse(content)
                    Dim results = doc.RootElement.GetProperty("results")
                    If results.GetArrayLength() > 0 Then
                        Return results(0).GetProperty("status").GetString().ToUpper()
                    End If
                End Using
            End If
            Return "PENDIENTE"
        Catch ex As Exception
            ' Network failures, parse errors, a missing results or status property, and a null
            ' status all end here as "ERROR".
            Return "ERROR"
        End Try
    End Function

End Class
