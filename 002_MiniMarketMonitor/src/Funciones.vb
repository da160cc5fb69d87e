' Shared helpers for MySQL queries, authenticated AES encryption, loading encrypted AI settings,
' and outgoing HTTP calls. The query helpers work over three shared connections on Conect (connx,
' conn and connq), open them as needed, and most close them again before returning. Cifrar and
' Descifrar derive their keys from a secret read from a native library through ObtenerSecreto.
' Gemini runs a query built from another secret, decrypts the row into Loginp fields, and
' ObtenerFichaTecnica calls it first so those fields are filled before it builds its request. The
' query helpers, apart from combo, report failures in a message box and return an empty or default
' result instead of throwing.
Imports System.IO
Imports System.Text
Imports System.Net.Http
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json.Linq

Module Funciones
#Region "GESTOR REMOTO DE SECRETOS"
    ''' <summary>
    ''' Each native export writes its secret as text into the StringBuilder passed in, so the
    ''' builder's capacity sets how much room the native side has.
    ''' </summary>
    <DllImport("CoreSys.dll", EntryPoint:="GetAesKey", CallingConvention:=CallingConvention.Cdecl)>
    Private Sub GetAesKey(ByVal buffer As Text.StringBuilder)
    End Sub
    <DllImport("CoreSys.dll", EntryPoint:="GetQryGemini", CallingConvention:=CallingConvention.Cdecl)>
    Private Sub GetQryGemini(ByVal buffer As Text.StringBuilder)
    End Sub
    <DllImport("CoreSys.dll", EntryPoint:="GetNodeApi", CallingConvention:=CallingConvention.Cdecl)>
    Private Sub GetNodeApi(ByVal buffer As Text.StringBuilder)
    End Sub


    'Considerar los ID de las KEYS
    'ID 6 = AES KEY
    'ID 7 = QRY GEMINI 
    'ID 8 = Servidor de Mensajería
    Private Function ObtenerSecreto(id As Integer) As String
        ' A capacity of 255 lets the native code write up to that many characters into the
        ' marshaled buffer.
        Dim buffer As New System.Text.StringBuilder(255)
        Select Case id
            Case 6 : GetAesKey(buffer)
            Case 7 : GetQryGemini(buffer)
            Case 8 : GetNodeApi(buffer)
        End Select
        ' Marshaled text can carry trailing NUL characters or padding, so these are stripped
        ' before the secret is used as a key, query fragment or URL.
        Dim res = buffer.ToString().Replace(vbNullChar, "").Trim()
        ' PARCHE DE SEGURIDAD: Borra el StringBuilder antes de que el GC lo agarre
        buffer.Clear()
        Return res
    End Function
#End Region
    Dim dt As New DataTable
    ''' <summary>
    ''' Shared client with a three-minute timeout, used by ObtenerFichaTecnica. The methods that
    ''' declare their own local client variable shadow this field and use a new client per call.
    ''' </summary>
    Private ReadOnly client As New System.Net.Http.HttpClient With {
    .Timeout = TimeSpan.FromMinutes(3)
    }

    ''' <summary>
    ''' Runs a query on Conect.connx and buffers every row into a new DataTable. The Finally block
    ''' closes the connection on success and on failure. A failed query shows the query text in a
    ''' message box and returns an empty or partly loaded table.
    ''' </summary>
    Public Function selectdt(query As String) As DataTable
        Dim dt As New DataTable
        Try
            If Conect.connx.State <> ConnectionState.Open Then Conect.connx.Open()
            Using cmdd As New MySqlCommand(query, Conect.connx)
                Using dr As MySqlDataReader = cmdd.ExecuteReader()
                    dt.Load(dr)
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error en selectdt: " & ex.Message & vbCrLf & "Query: " & query, MsgBoxStyle.ApplicationModal)
        Finally
            If Conect.connx.State <> ConnectionState.Closed Then Conect.connx.Close()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Same pattern as selectdt, but on Conect.conn.
    ''' </summary>
    Public Function selectdtc(query As String) As DataTable
        Dim dt As New DataTable
        Try
            If Conect.conn.State <> ConnectionState.Open Then Conect.conn.Open()
            Using cmdd As New MySqlCommand(query, Conect.conn)
                Using dr As MySqlDataReader = cmdd.ExecuteReader()
                    dt.Load(dr)
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error en selectdt: " & ex.Message & vbCrLf & "Query: " & query, MsgBoxStyle.ApplicationModal)
        Finally
            If Conect.conn.State <> ConnectionState.Closed Then Conect.conn.Close()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Variant on Conect.connq that can rebuild the connection. If connq is Nothing, or opening it
    ''' throws, a new Conect calls Conectaq to set it up before the command runs.
    ''' </summary>
    Public Function selectdtq(query As String) As DataTable
        Dim dt As New DataTable
        Try
            If Conect.connq Is Nothing Then
                Dim c As New Conect
                c.Conectaq()
            Else
                Try
                    If Conect.connq.State <> ConnectionState.Open Then Conect.connq.Open()
                Catch ex As Exception
                    Dim r As New Conect
                    r.Conectaq()
                End Try
            End If

            Using cmdd As New MySqlCommand(query, Conect.connq)
                Using dr As MySqlDataReader = cmdd.ExecuteReader()
                    dt.Load(dr)
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error en selectdtq: " & ex.Message & vbCrLf & "Query: " & query, MsgBoxStyle.ApplicationModal)
        Finally
            ' Errors while closing connq are swallowed so the method can still return the table it
            ' loaded.
            If Conect.connq IsNot Nothing AndAlso Conect.connq.State <> ConnectionState.Closed Then
                Try
                    Conect.connq.Close()
                Catch
                End Try
            End If
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Thin alias that gives callers a second name for selectdtq.
    ''' </summary>
    Public Function selectdq(query As String) As DataTable
        Return selectdtq(query)
    End Function

    ''' <summary>
    ''' Returns a live reader on Conect.connx and leaves the connection open, because the reader
    ''' still needs it. The caller must close the reader when done. On failure it shows a message
    ''' and returns Nothing, so callers must check for Nothing first.
    ''' </summary>
    Public Function selectdr(query As String) As MySqlDataReader
        Dim dr As MySqlDataReader
        Try
            ' Open is only attempted when the state is exactly Closed. Any other non-open state
            ' passes through to ExecuteReader.
            If Conect.connx.State = ConnectionState.Closed Then Conect.connx.Open()
            Dim cmd As New MySqlCommand(query, Conect.connx)
            ' El DataReader debe ser devuelto y manejado por el que llama al método
            dr = cmd.ExecuteReader()
            ' Ya NO usamos Using/End Using aquí. Se esperaría que el código que llama 
            ' en Loginp.vb use un 'End Using' o .Close() *después* de leer los datos.
        Catch ex As Exception
            MessageBox.Show("Error en selectdr: " & ex.Message)
            dr = Nothing
        End Try
        Return dr
    End Function
    ''' <summary>
    ''' Same contract as selectdr, but on Conect.conn.
    ''' </summary>
    Public Function selectdrc(query As String) As MySqlDataReader
        Dim dr As MySqlDataReader
        Try
            If Conect.conn.State = ConnectionState.Closed Then Conect.conn.Open()
            Dim cmd As New MySqlCommand(query, Conect.conn)
            ' El DataReader debe ser devuelto y manejado por el que llama al método
            dr = cmd.ExecuteReader()
            ' Ya NO usamos Using/End Using aquí. Se esperaría que el código que llama 
            ' en Loginp.vb use un 'End Using' o .Close() *después* de leer los datos.
        Catch ex As Exception
            MessageBox.Show("Error en selectdr: " & ex.Message)
            dr = Nothing
        End Try
        Return dr
    End Function

    ''' <summary>
    ''' Unlike the other table helpers, this has no Try, so connection and query exceptions reach
    ''' the caller.
    ''' </summary>
    Public Function combo(query As String) As DataTable
        If Conect.connx.State <> ConnectionState.Open Then Conect.connx.Open()
        Dim dt As New DataTable
        Using cmd As New MySqlCommand(query, Conect.connx)
            Using dr As MySqlDataReader = cmd.ExecuteReader()
                dt.Load(dr)
                Return dt
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Runs a scalar query on Conect.connx and turns the first column of the first row into an
    ''' Integer.
    ''' </summary>
    Public Function contador(query As String) As Integer
        Dim conteo As Integer = 0

        Try
            ' 1. Asegurarse de que la conexión global 'connx' esté abierta
            If Conect.connx.State = ConnectionState.Closed Then
                Conect.connx.Open()
            End If

            ' 2. Usar 'cmd' para ejecutar el escalar
            Using cmd As New MySqlCommand(query, Conect.connx)
                Dim resultado = cmd.ExecuteScalar()

                ' ExecuteScalar gives Nothing when no row comes back, and DBNull when the value is
                ' NULL (for example SUM over no rows). Both leave conteo at 0.
                If resultado IsNot Nothing AndAlso resultado IsNot DBNull.Value Then
                    ' Convert.ToInt32 accepts the 64-bit value MySQL returns for COUNT. A value
                    ' above Int32.MaxValue throws OverflowException, which is caught below, and
                    ' the method returns 0.
                    conteo = Convert.ToInt32(resultado)
                End If
                ' Returning from inside Using and Try still runs the Finally block, so connx is
                ' closed on this path too.
                Return conteo
            End Using
        Catch ex As Exception
            MessageBox.Show("Error en contador (ExecuteScalar): " & ex.Message)
        Finally
            If Conect.connx.State = ConnectionState.Open Then
                Conect.connx.Close()
            End If
        End Try

        Return conteo
    End Function
#Region "Conf Gemini"
    ''' <summary>
    ''' Loads the AI endpoint settings tied to id into the shared Loginp fields and returns True
    ''' only when a row is found and no exception occurs.
    ''' </summary>
    Public Function Gemini(ByVal id As Integer) As Boolean
        Dim status As Boolean = False
        Try
            ' 1. Abre la conexión a la BD (asegúrate que 'conn' no esté cerrada)
            If Conect.conn.State = ConnectionState.Closed Then
                Conect.conn.Open()
            End If
            ' The id is appended as plain digits to the query text taken from the secret. For
            ' example, id 3 adds "3" to the end of that text.
            Dim query As String = ObtenerSecreto(7) & id ' se obtiene la consulta y se concatena con el id
            Dim mensaje1 As String = String.Empty
            ' 2. Crea el comando
            Dim cmd As New MySqlCommand(query, Conect.conn)
            query = String.Empty

            ' 3. Ejecuta y lee los resultados
            Dim dr As MySqlDataReader = cmd.ExecuteReader()

            ' Only the first row is read. If there is no row, status stays False and the Loginp
            ' fields keep their earlier values.
            If dr.Read() Then ' Usa dr.Read() para leer la fila
                ' 4. Asigna a las variables globales
                Loginp.gpass = Descifrar(dr("clave"))
                Loginp.gurl = Descifrar(dr("url"))
                Loginp.gmod = Descifrar(dr("modelo"))
                Loginp.ginst1 = Descifrar(dr("instrucciones"))
                status = True
            End If
        Catch ex As Exception
            MsgBox("Error al cargar ruta: " & ex.Message, MsgBoxStyle.Critical)
            status = False
        Finally
            ' 5. Cierra la conexión global
            If Conect.conn.State = ConnectionState.Open Then
                Conect.conn.Close()
            End If
        End Try
        Return status
    End Function
#End Region
#Region "Cifrado AES Seguro (CBC, PKCS7, SHA512)"

    ''' <summary>
    ''' Compares two byte arrays without stopping at the first difference. Each byte pair is XORed
    ''' and ORed into diferencia, so the loop always runs the full length. A null argument or a
    ''' length mismatch returns False at once.
    ''' </summary>
    Private Function CompararEnTiempoConstante(ByVal a As Byte(), ByVal b As Byte()) As Boolean
        If a Is Nothing OrElse b Is Nothing OrElse a.Length <> b.Length Then
            Return False
        End If

        Dim diferencia As Integer = 0
        For i As Integer = 0 To a.Length - 1
            ' Usamos XOR bit a bit. Si alguno no es cero, el hash es incorrecto y diferencia lo notificará.
            ' No regresamos la respuesta de inmediato para no revelar la velocidad de la comparación al atacante
            diferencia = diferencia Or (a(i) Xor b(i))
        Next
        Return diferencia = 0 ' Regresamos true solo si la diferencia sigue siendo literalmente cero.
    End Function

    ''' <summary>
    ''' Encrypts text and returns Base64 of IV(16) + AES-CBC ciphertext + HMAC-SHA256(32). For
    ''' example, a 5-byte UTF-8 string pads to one 16-byte block, giving 16+16+32 = 64 bytes, which
    ''' is 88 Base64 characters. Null or empty input returns an empty string.
    ''' </summary>
    Public Function Cifrar(texto As String) As String
        If String.IsNullOrEmpty(texto) Then Return ""

        Dim keySource As String = ObtenerSecreto(6)
        Dim keyBytes As Byte() = Encoding.UTF8.GetBytes(keySource)
        Dim keyHash As Byte(), encKey As Byte(), macKey As Byte()

        ' SHA-512 of the secret gives 64 bytes. The first 32 become the AES-256 key and the last
        ' 32 the HMAC key, so one secret yields two independent keys.
        Using sha512 As SHA512 = SHA512.Create()
            keyHash = sha512.ComputeHash(keyBytes)
        End Using

        ' LIMPIEZA INMEDIATA DEL VECTOR BASE
        keySource = String.Empty
        Array.Clear(keyBytes, 0, keyBytes.Length)

        ' ReDim with upper bound 31 makes 32-byte arrays.
        ReDim encKey(31) : ReDim macKey(31)
        Array.Copy(keyHash, 0, encKey, 0, 32)
        Array.Copy(keyHash, 32, macKey, 0, 32)
        Array.Clear(keyHash, 0, keyHash.Length)

        Using aes As New AesManaged()
            aes.Key = encKey
            aes.Mode = CipherMode.CBC
            aes.Padding = PaddingMode.PKCS7
            ' A fresh random IV on each call means the same text gives different output every
            ' time. The IV is stored in the output so Descifrar can recover it.
            aes.GenerateIV()

            Dim iv As Byte() = aes.IV
            Dim encryptor As ICryptoTransform = aes.CreateEncryptor()
            Dim plainBytes As Byte() = Encoding.UTF8.GetBytes(texto)
            Dim cipherBytes As Byte() = encryptor.TransformFinalBlock(plainBytes, 0, plainBytes.Length)

            Dim ivAndCipher(iv.Length + cipherBytes.Length - 1) As Byte
            Buffer.BlockCopy(iv, 0, ivAndCipher, 0, iv.Length)
            Buffer.BlockCopy(cipherBytes, 0, ivAndCipher, iv.Length, cipherBytes.Length)

            Dim signature As Byte()
            ' The MAC covers the IV and the ciphertext together, so Descifrar can reject a changed
            ' IV or ciphertext before it decrypts anything.
            Using hmac As New HMACSHA256(macKey)
                signature = hmac.ComputeHash(ivAndCipher)
            End Using
            Array.Clear(macKey, 0, macKey.Length)
            Array.Clear(encKey, 0, encKey.Length)

            Dim finalOutput(ivAndCipher.Length + signature.Length - 1) As Byte
            Buffer.BlockCopy(ivAndCipher, 0, finalOutput, 0, ivAndCipher.Length)
            Buffer.BlockCopy(signature, 0, finalOutput, ivAndCipher.Length, signature.Length)

            Return Convert.ToBase64String(finalOutput)
        End Using
    End Function

    ''' <summary>
    ''' Reverses Cifrar's layout with the same key derivation. Any failure, including bad Base64, a
    ''' short input, a MAC mismatch or bad padding, returns an empty string, which looks the same as
    ''' an encrypted empty value.
    ''' </summary>
    Public Function Descifrar(textoCifrado As String) As String
        If String.IsNullOrEmpty(textoCifrado) Then Return ""
        Try
            Dim keySource As String = ObtenerSecreto(6)
            Dim keyBytes As Byte() = Encoding.UTF8.GetBytes(keySource)
            Dim keyHash As Byte(), encKey As Byte(), macKey As Byte()

            Using sha512 As SHA512 = SHA512.Create()
                keyHash = sha512.ComputeHash(keyBytes)
            End Using

            keySource = String.Empty ' Primer Murder
            Array.Clear(keyBytes, 0, keyBytes.Length) ' Segundo Murder
            ReDim encKey(31) : ReDim macKey(31)
            Array.Copy(keyHash, 0, encKey, 0, 32)
            Array.Copy(keyHash, 32, macKey, 0, 32)
            Array.Clear(keyHash, 0, keyHash.Length)

            Dim cipherBytesAll As Byte() = Convert.FromBase64String(textoCifrado)
            ' 64 bytes is the smallest valid input: a 16-byte IV, one 16-byte block and a 32-byte
            ' tag.
            If cipherBytesAll.Length < 64 Then Return ""

            Dim receivedSignature(31) As Byte
            Buffer.BlockCopy(cipherBytesAll, cipherBytesAll.Length - 32, receivedSignature, 0, 32)

            ' In VB the upper bound is Length-33, so the array holds everything but the last 32
            ' tag bytes. For example, 64 bytes in gives 32 bytes here.
            Dim ivAndCipher(cipherBytesAll.Length - 33) As Byte
            Buffer.BlockCopy(cipherBytesAll, 0, ivAndCipher, 0, ivAndCipher.Length)

            Dim computedSignature As Byte()
            Using hmac As New HMACSHA256(macKey)
                computedSignature = hmac.ComputeHash(ivAndCipher)
            End Using
            Array.Clear(macKey, 0, macKey.Length)

            ' The tag is checked before any decryption, so changed data never reaches the
            ' decryptor.
            If Not CompararEnTiempoConstante(receivedSignature, computedSignature) Then
                Array.Clear(encKey, 0, encKey.Length)
                Return ""
            End If

            Using aes As New AesManaged()
                aes.Key = encKey
                aes.Mode = CipherMode.CBC
                aes.Padding = PaddingMode.PKCS7

                Dim iv(15) As Byte
                Buffer.BlockCopy(ivAndCipher, 0, iv, 0, 16)
                aes.IV = iv

                ' The upper bound Length-17 gives Length-16 bytes, which is the ciphertext after
                ' the IV. For example, 32 bytes in ivAndCipher leave 16.
                Dim actualCipherBytes(ivAndCipher.Length - 17) As Byte
                Buffer.BlockCopy(ivAndCipher, 16, actualCipherBytes, 0, actualCipherBytes.Length)

                Dim decryptor As ICryptoTransform = aes.CreateDecryptor()
                Dim plainBytes As Byte() = decryptor.TransformFinalBlock(actualCipherBytes, 0, actualCipherBytes.Length)
                Array.Clear(encKey, 0, encKey.Length)
                Return Encoding.UTF8.GetString(plainBytes)
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Reads oficial.value_sell from the public Bluelytics API as a Decimal. A non-success status
    ''' throws, and parse errors also reach the caller.
    ''' </summary>
    Public Async Function ObtenerDolarOficialVentaAsync() As Task(Of Decimal)
        Using client As New Net.Http.HttpClient()
            Dim url As String = "https://api.bluelytics.com.ar/v2/latest"

            Dim response = Await client.GetAsync(url)
            If response.IsSuccessStatusCode Then
                Dim json As String = Await response.Content.ReadAsStringAsync()
                Dim root = System.Text.Json.JsonDocument.Parse(json).RootElement
                Dim oficial = root.GetProperty("oficial")
                Return oficial.GetProperty("value_sell").GetDecimal()
            Else
                Throw New Exception("Error al acceder a la API de Bluelytics.")
            End If
        End Using
    End Function
    ''' <summary>
    ''' Returns either the generated text or a string starting with "Error", and never throws, so
    ''' callers must inspect the text.
    ''' </summary>
    Public Async Function ObtenerFichaTecnica(descripcion As String, id As Integer) As Task(Of String)
        ' Verificamos que este ID tenga permiso para la generación de fichas técnicas
        If Not Gemini(id) Then Return "Error: No se pudieron cargar las credenciales desde la base de datos."

        Try
            ' Forzar TLS 1.2 para la petición API de GEMINI
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12 Or System.Net.SecurityProtocolType.Tls13

            ' The URL is built as base URL + model + ":generateContent?key=" + key, all taken from
            ' the fields Gemini just loaded.
            Dim url As String = $"{Loginp.gurl}{Loginp.gmod}:generateContent?key={Loginp.gpass}"

            ' Reemplazamos el placeholder con la descripción del producto
            Dim instruccionCompleta As String = Loginp.ginst1.Replace("{PRODUCTO}", descripcion)
            ' Produces the body {"contents":[{"parts":[{"text":...}]}]}, with the stored
            ' instruction whose {PRODUCTO} placeholder has been replaced by the product
            ' description.
            Dim jsonBody As String = Newtonsoft.Json.JsonConvert.SerializeObject(New With {
            .contents = New Object() {New With {
                .parts = New Object() {New With {
                    .text = instruccionCompleta
                }}
            }}
        })

            Dim content As New StringContent(jsonBody, Text.Encoding.UTF8, "application/json")
            Dim response As System.Net.Http.HttpResponseMessage = Await client.PostAsync(url, content)

            ' The body is read before the status is checked, so an API error message can be passed
            ' back to the caller.
            Dim responseString As String = Await response.Content.ReadAsStringAsync()

            If Not response.IsSuccessStatusCode Then Return "Error de API: " & responseString

            Dim jsonObj As JObject = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JObject)(responseString)
            ' Takes candidates[0].content.parts[0].text. If any step of that path is missing, an
            ' exception is raised and reported by the Catch block below.
            Dim textoGenerado As String = jsonObj("candidates")(0)("content")("parts")(0)("text").ToString()

            Return textoGenerado.Trim()
        Catch ex As Exception
            Return "Error en el proceso: " & ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Async Sub, so callers cannot await it or see its errors. Every outcome is reported to the
    ''' user through a message box.
    ''' </summary>
    Async Sub AlertaWhatsApp(tel As String, msg As String)
        Try
            Using client As New System.Net.Http.HttpClient()
                Dim msgCliente As String = msg
                If Not String.IsNullOrEmpty(msgCliente) Then
                    ' Turns the escape sequences \r\n, \n and \r, written as plain text, into real
                    ' line breaks. \r\n must come first; otherwise its two parts would be replaced
                    ' one at a time as separate characters.
                    msgCliente = msgCliente.Replace("\r\n", Microsoft.VisualBasic.vbCrLf)
                    msgCliente = msgCliente.Replace("\n", Microsoft.VisualBasic.vbLf)
                    msgCliente = msgCliente.Replace("\r", Microsoft.VisualBasic.vbCr)
                End If

                ' "@c.us" is appended to the phone number to form the recipient id sent to the
                ' messaging server.
                Dim jsonPayload As String = Newtonsoft.Json.JsonConvert.SerializeObject(New With {
                    .telefono = tel & "@c.us",
                    .mensaje = msgCliente
                })

                Dim httpContent As New Net.Http.StringContent(jsonPayload, System.Text.Encoding.UTF8, "application/json")

                Dim SecretoURL As String = ObtenerSecreto(8)
                Dim response = Await client.PostAsync(SecretoURL, httpContent)

                SecretoURL = String.Empty ' Limpieza sucia, pero efectiva. Aqui no hay Array.Clear()

                Dim result As String = (Await response.Content.ReadAsStringAsync()).Trim()
                ' The server's trimmed reply decides the message: "OK" means the message was sent,
                ' "Error" means the number has no WhatsApp, and any other text is shown as it is.
                Select Case result
                    Case "OK"
                        MsgBox("Mensaje enviado", MsgBoxStyle.ApplicationModal)
                    Case "Error"
                        MsgBox("El teléfono no tiene WhatsApp", MsgBoxStyle.ApplicationModal)
                    Case Else
                        MsgBox(result, MsgBoxStyle.ApplicationModal)
                End Select
            End Using
        Catch ex As Exception
            MsgBox("Error al enviar WhatsApp: " & ex.Message, MsgBoxStyle.ApplicationModal)
        End Try
    End Sub
    ''' <summary>
    ''' Silent version of AlertaWhatsApp: it posts the same payload but ignores the reply and
    ''' swallows every exception, so the caller gets no feedback.
    ''' </summary>
    Async Sub AlertaWhatsApp2(tel As String, msg As String)
        Try
            Using client As New Net.Http.HttpClient()

                Dim msgCliente As String = msg
                If Not String.IsNullOrEmpty(msgCliente) Then
                    msgCliente = msgCliente.Replace("\r\n", Microsoft.VisualBasic.vbCrLf)
                    msgCliente = msgCliente.Replace("\n", Microsoft.VisualBasic.vbLf)
                    msgCliente = msgCliente.Replace("\r", Microsoft.VisualBasic.vbCr)
                End If

                Dim jsonPayload As String = Newtonsoft.Json.JsonConvert.SerializeObject(New With {
            .telefono = tel & "@c.us",
            .mensaje = msgCliente
        })

                Dim httpContent As New Net.Http.StringContent(jsonPayload, System.Text.Encoding.UTF8, "application/json")

                Dim url As String = ObtenerSecreto(8)
                Await client.PostAsync(url, httpContent)

                url = String.Empty

            End Using
        Catch ex As Exception
        End Try
    End Sub
End Module
