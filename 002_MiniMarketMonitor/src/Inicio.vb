Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Collections.Concurrent

Public Class Inicio

    ' Clase auxiliar para almacenar información del servidor encontrado
    Private Class ServidorInfo
        Public Property Nombre As String
        Public Property Ip As String

        ''' <summary>
        ''' The ListBox shows this text for each item.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Nombre
        End Function
    End Class

    ' Variable para controlar si se ha probado la conexión exitosamente
    Private connectionTested As Boolean = False

    Private Sub Inicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnGuardar.Enabled = False
        lblEstado.Text = "Estado: No verificado"
        lblEstado.ForeColor = Color.Gray
        
        ' Pre-cargar la ruta guardada
        Try
            ' Solo pre-cargar si pathbd no es una ruta de archivo
            If Not String.IsNullOrWhiteSpace(Loginp.pathbd) AndAlso 
               Not Loginp.pathbd.Contains(":\") AndAlso Not Loginp.pathbd.Contains("/") Then
                txtRuta.Text = Loginp.pathbd
            End If
        Catch ex As Exception
            ' Si falla, dejar vacío
        End Try
        
        ' Iniciar búsqueda automática de servidores en la red local
        BuscarServidorAsync()
    End Sub

    Private Sub lstServidores_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstServidores.SelectedIndexChanged
        Dim servidor = TryCast(lstServidores.SelectedItem, ServidorInfo)
        If servidor IsNot Nothing Then
            ' The text must be set before the flags. Setting it raises TextChanged, which runs
            ' ResetTestState and would undo them.
            txtRuta.Text = servidor.Ip
            ' Marcar como "conexión exitosa" automáticamente al seleccionar de la lista
            connectionTested = True
            btnGuardar.Enabled = True
            lblEstado.Text = $"Estado: ¡Conexión Exitosa! ({servidor.Ip})"
            lblEstado.ForeColor = Color.Green
        End If
    End Sub

    ' Función para buscar servidores MySQL en la red local
    Private Function BuscarServidoresEnRed() As List(Of ServidorInfo)
        Dim servidoresEncontrados As New List(Of ServidorInfo)
        Dim ipsConPuerto3306 As New ConcurrentDictionary(Of String, Boolean)
        
        ' Obtener subredes locales del equipo
        Dim basesRed = ObtenerBasesRedLocal()
        
        ' With no usable IPv4 interface the result is empty, and the caller reports that no server
        ' was found.
        If basesRed.Count = 0 Then Return servidoresEncontrados
        
        ' Escanear cada subred en paralelo
        Dim opcionesParalelo As New ParallelOptions With {
            .MaxDegreeOfParallelism = 60 ' Múltiples threads para escaneo rápido
        }

        For Each baseRed In basesRed
            Parallel.For(1, 255, opcionesParalelo, Sub(i)
                Dim ipActual As String = baseRed & i.ToString()
                
                ' Intentar conectar al puerto MySQL 3306 con timeout breve (400ms)
                Try
                    Using tcpClient As New TcpClient()
                        Dim connectTask = tcpClient.ConnectAsync(ipActual, 3306)
                        
                        ' A refused port faults the connect task, so Wait throws and the Catch
                        ' skips the address. Only a connect that finishes within 400 ms counts.
                        If connectTask.Wait(400) Then
                            If tcpClient.Connected Then
                                ' The keys are the full addresses with port 3306 open. The Boolean
                                ' value is never read, and TryAdd ignores duplicates.
                                ipsConPuerto3306.TryAdd(ipActual, True)
                            End If
                        End If
                    End Using
                Catch
                    ' Ignorar errores de conexión
                End Try
            End Sub)
        Next

        ' Probar conexión MySQL para cada IP encontrada con puerto abierto
        For Each ip In ipsConPuerto3306.Keys
            ' This loop must stay sequential because each probe rewrites the shared Loginp.pathbd.
            ' The Finally restores it whether the probe succeeds, fails or throws.
            Dim pathOriginal = Loginp.pathbd
            Loginp.pathbd = ip

            Try
                Dim conex As New Conect()
                If conex.Conecta(True) Then
                    If conex.Conectax(True) Then
                        conex.Dcon()
                        conex.Dconx()
                        
                        ' Servidor encontrado
                        Dim nombreServidor As String = ip
                        Try
                            Dim entry = System.Net.Dns.GetHostEntry(ip)
                            If Not String.IsNullOrWhiteSpace(entry.HostName) Then
                                nombreServidor = $"{entry.HostName} ({ip})"
                            End If
                        Catch
                            ' Si no se puede resolver el nombre, usar solo la IP
                        End Try
                        
                        servidoresEncontrados.Add(New ServidorInfo With {
                            .Nombre = nombreServidor,
                            .Ip = ip
                        })
                    End If
                End If
            Catch
                ' Servidor no disponible o sin permisos
            Finally
                Loginp.pathbd = pathOriginal
            End Try
        Next

        Return servidoresEncontrados
    End Function

    ' Función auxiliar para obtener las bases de red de las interfaces locales
    Private Function ObtenerBasesRedLocal() As List(Of String)
        Dim bases As New List(Of String)
        
        Try
            Dim interfacesRed() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()
            
            For Each iface In interfacesRed
                If iface.OperationalStatus = OperationalStatus.Up Then
                    Dim propiedadesIP As IPInterfaceProperties = iface.GetIPProperties()
                    
                    For Each direccionUnicast In propiedadesIP.UnicastAddresses
                        If direccionUnicast.Address.AddressFamily = AddressFamily.InterNetwork Then
                            ' Filtrar direcciones locales
                            If Not direccionUnicast.Address.ToString().StartsWith("169.254") AndAlso ' APIPA
                               Not direccionUnicast.Address.ToString().StartsWith("127.") Then      ' Localhost
                                
                                Dim partesIP = direccionUnicast.Address.ToString().Split("."c)
                                If partesIP.Length = 4 Then
                                    Dim baseRed = partesIP(0) & "." & partesIP(1) & "." & partesIP(2) & "."
                                    ' Two interfaces on the same /24 produce one base, so that
                                    ' range is scanned only once.
                                    If Not bases.Contains(baseRed) Then
                                        bases.Add(baseRed)
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            Next
        Catch
        End Try
        
        ' If enumeration throws partway, the bases gathered so far are still returned.
        Return bases
    End Function

    Private Async Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Await BuscarServidorAsync()
    End Sub

    ' Resetear estado de prueba cuando se modifica manualmente la ruta
    Private Sub txtRuta_TextChanged(sender As Object, e As EventArgs) Handles txtRuta.TextChanged
        ResetTestState()
    End Sub

    Private Sub ResetTestState()
        connectionTested = False
        btnGuardar.Enabled = False
        lblEstado.Text = "Estado: No verificado"
        lblEstado.ForeColor = Color.Gray
    End Sub

    Private Async Function BuscarServidorAsync() As Task
        btnBuscar.Enabled = False
        btnTest.Enabled = False
        ' While the list is cleared SelectedItem is Nothing, and the selection handler ignores
        ' that.
        lstServidores.Items.Clear()
        ResetTestState()
        
        lblEstado.Text = "Estado: Buscando servidor en la red local..."
        lblEstado.ForeColor = Color.Gray

        ' Ejecutar búsqueda en segundo plano
        Dim servidoresEncontrados = Await Task.Run(Function() BuscarServidoresEnRed())

        ' The buttons are re-enabled after the await whether or not anything was found.
        btnBuscar.Enabled = True
        btnTest.Enabled = True

        ' This check keeps the SelectedIndex = 0 below from running on an empty list.
        If servidoresEncontrados.Count = 0 Then
            lblEstado.Text = "Estado: No se encontró ningún servidor en la red"
            lblEstado.ForeColor = Color.Red
            Return
        End If

        ' Mostrar servidores encontrados
        For Each servidor In servidoresEncontrados
            ' Selecting index 0 afterwards raises SelectedIndexChanged, which fills txtRuta and
            ' enables Guardar.
            lstServidores.Items.Add(servidor)
        Next
        
        lblEstado.Text = $"Estado: Se encontraron {servidoresEncontrados.Count} servidor(es)"
        lblEstado.ForeColor = Color.Green
        
        ' Seleccionar el primer servidor automáticamente
        lstServidores.SelectedIndex = 0
    End Function

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        ' btnGuardar_Click trims the same way, so the saved address matches the one tested.
        Dim ipServidor As String = txtRuta.Text.Trim()
        
        If String.IsNullOrEmpty(ipServidor) Then
            lblEstado.Text = "Estado: Ingrese la IP del servidor"
            lblEstado.ForeColor = Color.Red
            Return
        End If

        ' Mostrar estado de prueba
        lblEstado.Text = "Estado: Conectando..."
        lblEstado.ForeColor = Color.Gray
        ' This lets the label repaint before the connection attempt blocks the UI thread.
        Application.DoEvents()

        ' Prueba la conexión con la ruta ingresada sin guardarla permanentemente
        Dim pathOriginal = Loginp.pathbd
        ' On success the path is left at the tested address. Only failures restore the previous
        ' value.
        Loginp.pathbd = ipServidor

        Dim conex As New Conect()
        Try
            If conex.Conecta(True) AndAlso conex.Conectax(True) Then
                conex.Dcon()
                conex.Dconx()
                
                lblEstado.Text = "Estado: ¡Conexión Exitosa!"
                lblEstado.ForeColor = Color.Green
                connectionTested = True
                btnGuardar.Enabled = True
            Else
                ' Restaura la ruta original si falla
                Loginp.pathbd = pathOriginal
                lblEstado.Text = "Estado: Fallo de conexión"
                lblEstado.ForeColor = Color.Red
                connectionTested = False
                btnGuardar.Enabled = False
            End If
        Catch ex As Exception
            ' Restaura la ruta original al fallar la prueba
            Loginp.pathbd = pathOriginal
            lblEstado.Text = "Estado: Fallo de conexión"
            lblEstado.ForeColor = Color.Red
            connectionTested = False
            btnGuardar.Enabled = False
        End Try
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Guardar is enabled only after a successful test or a list selection. This flag repeats
        ' that condition.
        If connectionTested Then
            Dim ipServidor As String = txtRuta.Text.Trim()
            
            ' Solo guarda si la conexión fue probada y exitosa
            If GuardarConfiguracion(ipServidor, "") Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("No se pudo guardar la configuración del servidor.", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function GuardarConfiguracion(ipServidor As String, pathFoto As String) As Boolean
        ' Guarda la ruta del servidor y marca la configuración como iniciada
        Dim conex As New Conect()
        
        Try
            ' ========== CONEXIÓN AL SERVIDOR (CLIENTE) ==========
            ' Solo guardamos la ruta del servidor y marcamos la configuración como iniciada.
            ' La configuración de bases de datos de este equipo no se toca.
            
            ' 1. Guardar la ruta del servidor MySQL en Config.accdb
            ' Conectar a Config.accdb
            If Not conex.Conectam() Then Return False
            
            ' With no WHERE clause, every row of Ruta receives the same values.
            Dim sqlUpdate As String = "UPDATE Ruta SET [ruta] = ?, [foto] = ?"
            ' OLE DB parameters bind by position, so the AddWithValue calls must follow the order
            ' of the ? marks.
            Using cmd2 As New OleDb.OleDbCommand(sqlUpdate, Conect.connm)
                cmd2.Parameters.AddWithValue("?", Funciones.Cifrar(ipServidor))
                cmd2.Parameters.AddWithValue("?", Funciones.Cifrar(pathFoto))
                cmd2.ExecuteNonQuery()
            End Using
            
            ' 2. Marcar la configuración como iniciada en Config.accdb
            Dim sqlSetTipo As String = "UPDATE Ajustes SET iniciado = ? WHERE id = 1"
            Using cmd3 As New OleDb.OleDbCommand(sqlSetTipo, Conect.connm)
                ' The flag is stored encrypted in Config.accdb, while Loginp.ini holds the plain
                ' integer.
                cmd3.Parameters.AddWithValue("?", Funciones.Cifrar("1"))
                cmd3.ExecuteNonQuery()
            End Using
            
            ' 3. Actualizar variables globales de Loginp
            Loginp.ini = 1
            Loginp.pathbd = ipServidor
            Loginp.pathfot = pathFoto

            MsgBox("La configuración del servidor se ha guardado con ÉXITO.", MsgBoxStyle.Information)
            Return True

        Catch ex As Exception
            MsgBox("Error al guardar la configuración en Config.accdb: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' This also runs after the early Return when Conectam fails.
            conex.Dconm()
        End Try
    End Function
End Class
