Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Net.Mail
Imports System.Management
Imports System.Security.Cryptography
Imports System.Text.Json

Imports System.IO
Imports System.Windows.Forms


''' <summary>
''' Stores the store server's licence, setup and activity state in rows keyed by id 1 across three
''' stores. A local MySQL database is reached through Conecta/Dcon (tables maceta, intentos, nucleo
''' and licencia), a local OleDb Ajustes table through Conectam/Dconm, and a remote servidores table
''' through Conectaq/Dconq. The constructor overloads fill the properties that the simple UPDATE
''' methods read, and most licence columns go through Cifrar when written and Descifrar when read.
''' Activation checks an RSA-signed token tied to a hash of this machine's processor ID, board UUID
''' and version, saves it and copies the results into Loginp fields. ValidarPaseDiario limits remote
''' checks to one per three hours and counts offline attempts up to five, and ReemplazarServidor
''' moves the licence to another CPU id in both databases.
''' </summary>
Public Class Dlicencia
    Inherits Conect
    ''' <summary>
    ''' These fields back the properties below. Each constructor overload fills only the two or
    ''' three values that a given update method reads, so the other fields keep their defaults of 0
    ''' or Nothing.
    ''' </summary>
    Private l_id As Integer
    Private l_ver As String
    Private l_ser As String
    Private l_lic As Integer
    Private l_pin As String
    Private l_fin As Integer
    Private l_ini As Integer
    Private l_caj As Double
    Private l_sql As String

    ''' <summary>
    ''' Sets the serial and PIN that Update_licencia writes.
    ''' </summary>
    Public Sub New(ByVal ser As String, ByVal pin As String)
        Me.LicSer = ser
        Me.LicPin = pin
    End Sub
    ''' <summary>
    ''' Used with setup_ema, which stores IdLic.
    ''' </summary>
    Public Sub New(ByVal id As Integer)
        Me.IdLic = id
    End Sub
    ''' <summary>
    ''' This overload is chosen only for a Double argument. An Integer literal such as New
    ''' Dlicencia(5) goes to the id overload, so a cash total for t_caja must be passed as a Double,
    ''' e.g. 5.0 or CDbl(x).
    ''' </summary>
    Public Sub New(ByVal tot As Double)
        Me.Liccaj = tot
    End Sub

    Public Sub New(ByVal fin As Integer, ByVal ini As Integer)
        Me.LicFin = fin
        Me.LicIni = ini

    End Sub
    ''' <summary>
    ''' Only the type of the second argument separates this overload from New(fin, ini): New(1, "x")
    ''' comes here and New(1, 2) goes to the other one. setup reads the LicFin and LicPin values set
    ''' this way.
    ''' </summary>
    Public Sub New(ByVal fin As Integer, ByVal pin As String)
        Me.LicFin = fin
        Me.LicPin = pin

    End Sub
    Public Sub New(ByVal fin As Integer, ByVal ini As Integer, ByVal pin As String)
        Me.LicFin = fin
        Me.LicIni = ini
        Me.LicPin = pin

    End Sub
    ''' <summary>
    ''' Used by methods that read only Loginp or their own arguments, such as ValidarPaseDiario and
    ''' the logo methods.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Property IdLic() As Integer
        Get
            Return l_id
        End Get
        Set(ByVal value As Integer)
            l_id = value
        End Set
    End Property

    Public Property LcLic() As Integer
        Get
            Return l_lic
        End Get
        Set(ByVal value As Integer)
            l_lic = value
        End Set
    End Property
    Public Property LicVer() As String
        Get
            Return l_ver
        End Get
        Set(ByVal value As String)
            l_ver = value
        End Set
    End Property
    Public Property LicSer() As String
        Get
            Return l_ser
        End Get
        Set(ByVal value As String)
            l_ser = value
        End Set
    End Property
    Public Property LicPin() As String
        Get
            Return l_pin
        End Get
        Set(ByVal value As String)
            l_pin = value
        End Set
    End Property

    Public Property LicFin() As Integer
        Get
            Return l_fin
        End Get
        Set(ByVal value As Integer)
            l_fin = value
        End Set
    End Property
    Public Property LicIni() As Integer
        Get
            Return l_ini
        End Get
        Set(ByVal value As Integer)
            l_ini = value
        End Set
    End Property
    Public Property Liccaj() As Double
        Get
            Return l_caj
        End Get
        Set(ByVal value As Double)
            l_caj = value
        End Set
    End Property

    ''' <summary>
    ''' Writes the serial, a new expiry 30 days from now and the PIN into the maceta row, each
    ''' passed through Cifrar. Loginp.vence is changed before the UPDATE runs, so it already holds
    ''' the new date even if the write fails. Returns True only when a row was affected, and any
    ''' exception is shown and returns False.
    ''' </summary>
    Public Function Update_licencia(ByVal dor As Dlicencia) As Boolean

        Dim Retorno As Boolean = False
        Try
            Me.Conecta()
            Loginp.vence = Date.Now.AddDays(30)
            Cifrar(Loginp.vence.ToString("dd/MM/yyyy"))
            Dim sql As String = "UPDATE maceta SET lucky=@ser , metro=@fe , arbol=@pin WHERE id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@ser", Cifrar(Me.LicSer))
                ' The date is stored as dd/MM/yyyy text, the same format ActivarLicenciaEnBD
                ' writes to metro.
                cmd.Parameters.AddWithValue("@fe", Cifrar(Loginp.vence.ToString("dd/MM/yyyy")))
                cmd.Parameters.AddWithValue("@pin", Cifrar(Me.LicPin))
                If cmd.ExecuteNonQuery <> 0 Then
                    Retorno = True

                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar la Licencia: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dcon()
        End Try

        Return Retorno
    End Function

    ''' <summary>
    ''' Advances a counter by storing Loginp.ultar + 1, through Cifrar, in the fin column. For
    ''' example, with ultar = 7 the column receives the ciphered "8".
    ''' </summary>
    Public Function ultart(ByVal dor As Dlicencia) As Boolean

        Dim Retorno As Boolean = False
        Dim cd1 As Integer
        cd1 = Loginp.ultar + 1
        Try
            Me.Conecta()

            Dim sql As String = "UPDATE maceta SET fin=@fin WHERE id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@fin", Cifrar(CStr(cd1)))

                If cmd.ExecuteNonQuery <> 0 Then
                    Retorno = True

                End If
            End Using
            ' This line runs only when the UPDATE raised no exception, even if it matched no row.
            ' The in-memory counter therefore stays equal to the last value sent.
            Loginp.ultar = cd1
        Catch ex As Exception
            MsgBox("Error al modificar la Licencia: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dcon()
        End Try

        Return Retorno
    End Function
    ''' <summary>
    ''' Sets canasto to the ciphered "1", the same marker that ActivarLicenciaEnBD and
    ''' ReemplazarServidor write.
    ''' </summary>
    Public Function Fin_licencia(ByVal dor As Dlicencia) As Boolean

        Dim Retorno As Boolean = False
        Try
            Me.Conecta()

            Dim sql As String = "UPDATE maceta SET canasto=@fin WHERE id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@fin", Cifrar(CStr(1)))

                If cmd.ExecuteNonQuery <> 0 Then
                    Retorno = True

                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar la Licencia: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dcon()
        End Try

        Return Retorno
    End Function
    ''' <summary>
    ''' Saves the Liccaj total, set through the Double constructor, into caja and confirms with a
    ''' message only when a row changed.
    ''' </summary>
    Public Function t_caja(ByVal dor As Dlicencia) As Boolean

        Dim Retorno As Boolean = False
        Try
            Me.Conecta()

            Dim sql As String = "UPDATE maceta SET caja=@fin WHERE id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                ' CStr formats the Double with the current culture, so the decimal separator
                ' inside the ciphered text follows the machine's regional settings.
                cmd.Parameters.AddWithValue("@fin", Cifrar(CStr(Me.Liccaj)))
                If cmd.ExecuteNonQuery <> 0 Then
                    MsgBox("El Importe de Caja se ha guardado con EXITO", vbOKOnly)
                    Retorno = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar el Importe de caja: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dcon()
        End Try

        Return Retorno
    End Function
    ''' <summary>
    ''' Stores IdLic, set through the Integer constructor, in the paquete column after passing it
    ''' through Cifrar.
    ''' </summary>
    Public Function setup_ema(ByVal dor As Dlicencia) As Boolean

        Dim Retorno As Boolean = False
        Try
            Me.Conecta()

            Dim sql As String = "UPDATE maceta SET paquete=@fin WHERE Id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@fin", Cifrar(CStr(Me.IdLic)))

                If cmd.ExecuteNonQuery <> 0 Then
                    Retorno = True

                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar la Configuración: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dcon()
        End Try

        Return Retorno
    End Function
    ''' <summary>
    ''' Writes LicFin and LicIni as plain integers into blz and pre of the licencia table. Unlike
    ''' the maceta columns, neither value goes through Cifrar.
    ''' </summary>
    Public Function setup_blz(ByVal dor As Dlicencia) As Boolean

        Dim Retorno As Boolean = False
        Try
            Me.Conecta()

            Dim sql As String = "UPDATE licencia SET blz=@fin, pre=@pre WHERE Id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@fin", Me.LicFin)
                cmd.Parameters.AddWithValue("@pre", Me.LicIni)

                If cmd.ExecuteNonQuery <> 0 Then
                    Retorno = True

                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar la Configuración de la balanza: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dconx()
        End Try

        Return Retorno
    End Function
    ''' <summary>
    ''' Writes printer settings to the OleDb Ajustes table, using LicFin for imp and LicPin for
    ''' nimp.
    ''' </summary>
    Public Function setup(ByVal dor As Dlicencia) As Boolean

        Dim Retorno As Boolean = False
        Try
            Me.Conectam()

            Dim sql As String = "UPDATE Ajustes SET imp=@imp, nimp=@nimp WHERE Id=1"
            Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, Conect.connm)
                ' OleDb binds parameters by position, not by name. These AddWithValue calls must
                ' therefore stay in the same order as the placeholders in the SQL text.
                cmd.Parameters.AddWithValue("@imp", Me.LicFin)
                cmd.Parameters.AddWithValue("@nimp", Me.LicPin)

                If cmd.ExecuteNonQuery <> 0 Then
                    Retorno = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar la Configuración de la impresora: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dconm()
        End Try

        Return Retorno
    End Function

    ''' <summary>
    ''' Marks the OleDb settings as initialised by writing the ciphered "1". Loginp.ini is set to 1
    ''' only when a row was actually updated.
    ''' </summary>
    Public Function iniciado() As Boolean
        Dim Retorno As Boolean = False
        Try
            Me.Conectam()
            Dim sql As String = "UPDATE Ajustes SET iniciado=@ini WHERE id=1"
            Using cmd As New OleDb.OleDbCommand(sql, Conect.connm)
                cmd.Parameters.AddWithValue("@ini", Cifrar("1"))
                If cmd.ExecuteNonQuery <> 0 Then
                    Loginp.ini = 1
                    MsgBox("La configuración se ha guardado con EXITO", vbOKOnly)
                    Retorno = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al iniciar el sistema: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dconm()
        End Try
        Return Retorno
    End Function
    ''' <summary>
    ''' Saves Loginp.Dolar into Ajustes. The affected-row count is ignored and errors are only
    ''' shown, so callers receive no result.
    ''' </summary>
    Public Sub dolar()

        Try
            Me.Conectam()
            Dim sql As String = "UPDATE Ajustes SET dolar=@dol WHERE id=1"
            Using cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, Conect.connm)
                cmd.Parameters.AddWithValue("@dol", Loginp.Dolar)
                If cmd.ExecuteNonQuery <> 0 Then
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al Registrar orecio del dolar " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Dconm()
        End Try
    End Sub
    ''' <summary>
    ''' Stores the given number, passed through Cifrar, in lice, and sets final to a plain 1 in the
    ''' same statement.
    ''' </summary>
    Public Function lic_num(ByVal lic As Integer) As Boolean

        Dim Retorno As Boolean = False
        Try
            Me.Conecta()

            Dim sql As String = "UPDATE maceta SET lice=@ini, final=1 WHERE id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@ini", Cifrar(CStr(lic)))
                If cmd.ExecuteNonQuery <> 0 Then
                    Retorno = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar la Licencia: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dcon()
        End Try

        Return Retorno
    End Function
    ''' <summary>
    ''' Saves the image bytes as a LONGBLOB. Unlike the other writers, an error is shown and then
    ''' rethrown, so callers must handle the exception; Finally still closes the connection.
    ''' </summary>
    Public Function logo(ByVal foto As Byte()) As Boolean
        Dim Retorno As Boolean = False
        Try
            Me.Conecta()
            ' Añadimos el comando
            Dim sql As String = "UPDATE maceta SET logo = @logo WHERE id = 1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                ' Añadimos el parámetro y especificamos su tipo como LONGBLOB
                cmd.Parameters.Add("@logo", MySqlDbType.LongBlob).Value = foto
                If cmd.ExecuteNonQuery > 0 Then
                    MsgBox("✅ El logo se ha guardado correctamente", MsgBoxStyle.Information, "Éxito")
                    Retorno = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al guardar el logo: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Throw
        Finally
            Me.Dcon()
        End Try
        Return Retorno
    End Function
    ''' <summary>
    ''' Returns Nothing when there is no row, the column is NULL or the blob is empty. Read or
    ''' decode errors propagate to the caller after the connection is closed.
    ''' </summary>
    Public Function verlogo() As Image
        Try
            Me.Conecta()

            ' SQL para consultar el campo 'logo' en 'maceta'
            Dim sql As String = "SELECT logo FROM maceta WHERE Id = 1"

            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    If reader.Read() AndAlso Not IsDBNull(reader("logo")) Then
                        ' El valor en la base de datos es un arreglo de bytes
                        ' Convertirlo de arreglo de bytes a un objeto Image
                        Dim logoBytes As Byte() = CType(reader("logo"), Byte())
                        If logoBytes IsNot Nothing AndAlso logoBytes.Length > 0 Then
                            ' The MemoryStream is not disposed. An Image created by FromStream
                            ' keeps reading its source stream, so closing the stream early would
                            ' make later drawing or saving of the image fail.
                            Dim img As Image = Image.FromStream(New MemoryStream(logoBytes))
                            Return img
                        End If
                    End If
                End Using
            End Using

            ' Si no se encuentra ningún logo, retorna 'Nothing' (sin imagen)
            Return Nothing
        Catch ex As Exception
            ' Manejo de errores lanzando la excepción
            Throw
        Finally
            ' Asegúrate de cerrar la conexión siempre
            Me.Dcon()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same query as verlogo but returns the raw bytes, for callers that store or send
    ''' them instead of showing them. Nothing means there is no logo.
    ''' </summary>
    Public Function ObtenerLogoBytes() As Byte()
        Try
            Me.Conecta()

            ' SQL para consultar el campo 'logo' en 'maceta'
            Dim sql As String = "SELECT logo FROM maceta WHERE id = 1"

            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    If reader.Read() AndAlso Not IsDBNull(reader("logo")) Then
                        ' El valor en la base de datos es un arreglo de bytes
                        Return CType(reader("logo"), Byte())
                    End If
                End Using
            End Using
            ' Si no se encuentra ningún logo, retorna 'Nothing' (sin imagen)
            Return Nothing
        Catch ex As Exception
            ' Manejo de errores lanzando la excepción
            Throw
        Finally
            ' Asegúrate de cerrar la conexión siempre
            Me.Dcon()
        End Try
    End Function

    ' --- HELPERS PRIVADOS DE AUDITORÍA ---
    Private Sub InsertarFilaServidor(ByVal serial As String, ByVal cli As String, ByVal equ As String)
        ' Precondition: Conect.connq must already be open, because this helper neither opens nor
        ' closes it; ConsultarEstado and InsertarNuevo open it around the call. Each new row gets
        ' lic 3, hab 1 and today's date, with serie and final copied from Loginp.
        Dim sistema As String = "Minimarket MU"
        Dim f_hoy As String = Date.Now.ToString("yyyy-MM-dd")
        ' The statement fills nine columns, and fecha is passed as yyyy-MM-dd text.
        Dim sql As String = "INSERT INTO servidores (sistema, cliente, fecha, serie, lic, final, equipo, serial, hab) VALUES (@sis, @cliente, @fecha, @serie, @lic, @fin, @equipo, @serial, @hab)"
        Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.connq)
            cmd.Parameters.AddWithValue("@sis", sistema)
            cmd.Parameters.AddWithValue("@cliente", cli)
            cmd.Parameters.AddWithValue("@fecha", f_hoy)
            cmd.Parameters.AddWithValue("@serie", Loginp.ser)
            cmd.Parameters.AddWithValue("@lic", 3)
            cmd.Parameters.AddWithValue("@fin", Loginp.fin)
            cmd.Parameters.AddWithValue("@equipo", equ)
            cmd.Parameters.AddWithValue("@serial", serial)
            cmd.Parameters.AddWithValue("@hab", 1)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Returns 1 when the remote record allows this machine, 0 when it is disabled or a row was
    ''' already issued today, and -1 on a query error. If Loginp has no serie, it returns 0 before
    ''' any connection is made.
    ''' </summary>
    Public Function ConsultarEstado(ByVal serial As String) As Integer
        If String.IsNullOrEmpty(Loginp.ser) Then Return 0 ' No hay serie, devuelve 0

        Conectaq()
        Try
            ' Se evalúa en base al reloj de MySQL
            Dim f_hoy As Date = Date.Now.Date
            Dim sqlHoy As String = "SELECT CURRENT_DATE()"
            Using cHoy As MySqlCommand = New MySqlCommand(sqlHoy, Conect.connq)
                Dim rHoy As Object = cHoy.ExecuteScalar()
                If rHoy IsNot Nothing AndAlso Not IsDBNull(rHoy) Then
                    f_hoy = Convert.ToDateTime(rHoy)
                End If
            End Using

            ' ORDER BY id DESC makes the first row read the newest one. The maxId = 0 test below
            ' captures that row, and the serie check below picks the newest row with our serie.
            Dim sql As String = "SELECT id, serie, hab, final, fecha, cliente, equipo FROM servidores WHERE serial=@serial ORDER BY id DESC"
            Dim cmd As New MySqlCommand(sql, Conect.connq)
            cmd.Parameters.AddWithValue("@serial", serial)

            Dim encontrado As Boolean = False
            Dim serieValidada As Boolean = False
            Dim habLocal As Integer = 0

            Dim maxId As Long = 0
            Dim maxFinal As Integer = 0
            Dim maxFecha As Date = f_hoy
            Dim maxCliente As String = ""
            Dim maxEquipo As String = ""

            Using reader As MySqlDataReader = cmd.ExecuteReader()
                While reader.Read()
                    encontrado = True
                    Dim dbSerie As String = reader("serie").ToString().Trim()
                    Dim dbHab As Integer = Convert.ToInt32(reader("hab"))
                    Dim dbFinal As Integer = If(IsDBNull(reader("final")), 0, Convert.ToInt32(reader("final")))
                    Dim dbFecha As Date = If(IsDBNull(reader("fecha")), f_hoy, Convert.ToDateTime(reader("fecha")))

                    ' Verificamos si nos corresponde a nosotros la serie
                    If Not serieValidada AndAlso dbSerie.Equals(Loginp.ser, StringComparison.OrdinalIgnoreCase) Then
                        serieValidada = True
                        habLocal = dbHab
                    End If

                    ' Guardamos el registro con el ID mas grande (el mas reciente)
                    If maxId = 0 Then
                        maxId = Convert.ToInt64(reader("id"))
                        maxFinal = dbFinal
                        maxFecha = dbFecha
                        maxCliente = If(IsDBNull(reader("cliente")), "", reader("cliente").ToString())
                        maxEquipo = If(IsDBNull(reader("equipo")), My.Computer.Name, reader("equipo").ToString())
                    End If
                End While
            End Using

            ' If no row exists for this serial, the machine is registered on the spot and allowed.
            If Not encontrado Then
                InsertarFilaServidor(serial, "Cliente MiniMarket", My.Computer.Name)
                Return 1
            End If

            ' A row carrying our serie decides the result alone, whatever the newest row holds:
            ' hab 1 gives 1 and hab 0 gives 0.
            If serieValidada Then
                If habLocal > 0 Then
                    Return 1
                Else
                    Return 0
                End If
            End If

            ' Hay filas en BD pero ninguna con nuestra serie: se toma la mas reciente
            If maxFinal = 1 OrElse maxFecha.Date < f_hoy.Date Then
                InsertarFilaServidor(serial, maxCliente, maxEquipo)
                ' Deshabilitar la fila anterior
                Dim sqlUpd As String = "UPDATE servidores SET hab=0 WHERE id=@id"
                Using cUpd As MySqlCommand = New MySqlCommand(sqlUpd, Conect.connq)
                    cUpd.Parameters.AddWithValue("@id", maxId)
                    cUpd.ExecuteNonQuery()
                End Using
                Return 1
            End If

            ' Ya generó hoy, "maxFecha = hoy AND maxFinal = 0"
            Return 0
        Catch ex As Exception
            ' Any failure is shown and reported as -1. ValidarPaseDiario counts -1 as an offline
            ' attempt rather than a refusal.
            MsgBox("Error al consultar servidor: " & ex.Message, MsgBoxStyle.Critical)
            Return -1 ' Error
        Finally
            Me.Dconq()
        End Try
    End Function

    ''' <summary>
    ''' Opens the remote connection around InsertarFilaServidor. Note that serie and final still
    ''' come from Loginp, not from the arguments.
    ''' </summary>
    Public Sub InsertarNuevo(ByVal cli As String, ByVal ser As String, ByVal equ As String)
        Me.Conectaq()
        Try
            InsertarFilaServidor(ser, cli, equ)
        Catch ex As Exception
            MsgBox("Error al insertar datos: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Dconq()
        End Try
    End Sub

    ''' <summary>
    ''' Updates every remote row with this serial, not only the newest. The serie column changes
    ''' only when serieStr is non-empty, so passing "" keeps the stored serie.
    ''' </summary>
    Public Sub update_reg(ByVal ser As String, ByVal fin As Integer, ByVal lic As Integer, Optional ByVal serieStr As String = "")
        Me.Conectaq()
        Try
            Dim sql As String = "UPDATE servidores SET final=@fin, lic=@lic"
            If Not String.IsNullOrEmpty(serieStr) Then sql &= ", serie=@serie"
            sql &= " WHERE serial=@serial"

            Dim cmd As New MySqlCommand(sql, Conect.connq)
            cmd.Parameters.AddWithValue("@fin", fin)
            cmd.Parameters.AddWithValue("@lic", lic)
            If Not String.IsNullOrEmpty(serieStr) Then cmd.Parameters.AddWithValue("@serie", serieStr)
            cmd.Parameters.AddWithValue("@serial", ser)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error al actualizar registro en el servidor de licencias: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Dconq()
        End Try
    End Sub
    ''' <summary>
    ''' The offline attempt limit used by both pass checks. With INTERVALO_HORAS at 3, the blocking
    ''' message quotes about 15 hours.
    ''' </summary>
    Public Const MAX_INTENTOS As Integer = 5
    Public Const INTERVALO_HORAS As Double = 3.0
    ''' <summary>
    ''' The timestamp format for the intentos.fecha value, written by ValidarPaseDiario and parsed
    ''' back with the invariant culture.
    ''' </summary>
    Private Const FORMATO_TS As String = "yyyy-MM-dd HH:mm:ss"

    ''' <summary>
    ''' Reads the first row of intentos and passes both columns through Descifrar. The ByRef outputs
    ''' are reset first, so a missing row or an error leaves 0 and "", and a non-numeric count also
    ''' becomes 0. Returns True only when a row was read.
    ''' </summary>
    Public Function ObtenerIntentos(ByRef intentos As Integer, ByRef fecha As String) As Boolean
        Dim Retorno As Boolean = False
        intentos = 0
        fecha = ""
        Try
            Me.Conecta()
            ' There is no WHERE or ORDER clause, because RegistrarFallo keeps the table at a
            ' single row.
            Dim sql As String = "SELECT intentos, fecha FROM intentos"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    If reader.Read() Then
                        Dim strInt As String = Descifrar(reader("intentos").ToString())
                        fecha = Descifrar(reader("fecha").ToString())
                        If Not Integer.TryParse(strInt, intentos) Then
                            intentos = 0
                        End If
                        Retorno = True
                    End If
                End Using
            End Using
        Catch ex As Exception
            ' The error is swallowed without a message. ValidarPaseDiario then treats the state as
            ' never checked and goes straight to the remote query.
            Retorno = False
        Finally
            Me.Dcon()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Replaces the whole table with one row by deleting first and then inserting the ciphered
    ''' count and timestamp. If the insert fails after the delete, the table is left empty and the
    ''' next ObtenerIntentos returns False.
    ''' </summary>
    Public Function RegistrarFallo(ByVal intentos As Integer, ByVal fecha As String) As Boolean
        Dim Retorno As Boolean = False
        Try
            Me.Conecta()
            Dim sqlDel As String = "DELETE FROM intentos"
            Using cmdDel As MySqlCommand = New MySqlCommand(sqlDel, Conect.conn)
                cmdDel.ExecuteNonQuery()
            End Using
            Dim sql As String = "INSERT INTO intentos (intentos, fecha) VALUES (@int, @fec)"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@int", Cifrar(intentos.ToString()))
                cmd.Parameters.AddWithValue("@fec", Cifrar(fecha))
                If cmd.ExecuteNonQuery > 0 Then
                    Retorno = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al registrar fallos en la BD: " & ex.Message, MsgBoxStyle.Critical, "Error de Base de Datos")
            Retorno = False
        Finally
            Me.Dcon()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Takes the raw CPU id. Within three hours of the last recorded attempt it passes without any
    ''' network call while the count is below MAX_INTENTOS; otherwise it asks ConsultarEstado and
    ''' records the outcome. For example, a count of 2 with the last attempt 1 hour ago returns True
    ''' at once. A count of 4 with the last attempt 4 hours ago and the server unreachable raises
    ''' the count to 5 and returns False.
    ''' </summary>
    Public Function ValidarPaseDiario(ByVal cpuid As String) As Boolean
        Dim lDB As New Dlicencia()
        Dim intentos As Integer = 0
        Dim fechaStr As String = ""
        Dim isValid As Boolean = lDB.ObtenerIntentos(intentos, fechaStr)

        ' --- DETECCIÓN DE FRAUDE DE RELOJ ---
        Dim fechaUltimoIntento As DateTime = DateTime.MinValue
        If isValid AndAlso Not String.IsNullOrEmpty(fechaStr) Then
            ' New timestamps use FORMATO_TS, but a value in dd/MM/yyyy is still accepted and read
            ' as midnight of that day. If both parses fail, the value stays MinValue and is
            ' treated as no previous attempt.
            If Not DateTime.TryParseExact(fechaStr, FORMATO_TS, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, fechaUltimoIntento) Then
                DateTime.TryParseExact(fechaStr, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, fechaUltimoIntento)
            End If
        End If

        ' A stored timestamp later than the current local time means the clock was set back.
        ' Access is then refused without changing the stored count.
        If fechaUltimoIntento <> DateTime.MinValue AndAlso DateTime.Now < fechaUltimoIntento Then
            MsgBox("Se ha detectado una inconsistencia en la fecha del sistema (reloj alterado). Por favor, configure la fecha y hora correctas en Windows.", MsgBoxStyle.Critical, "Reloj del Sistema Alterado")
            Return False
        End If
        ' -----------------------------------

        Dim horasPasadas As Double = If(fechaUltimoIntento = DateTime.MinValue, Double.MaxValue, (DateTime.Now - fechaUltimoIntento).TotalHours)

        ' 1. Si todavía no pasaron las 3 horas desde el último intento, se permite el acceso
        If isValid AndAlso fechaUltimoIntento <> DateTime.MinValue Then
            ' A clean previous check (count 0), or a count from 1 to 4, passes for three hours. A
            ' count at or above MAX_INTENTOS always reaches the remote query, so a blocked system
            ' can reopen only by reaching the server.
            If intentos = 0 AndAlso horasPasadas < 3.0 Then
                Return True
            End If

            If intentos > 0 AndAlso intentos < MAX_INTENTOS AndAlso horasPasadas < 3.0 Then
                Return True
            End If
        End If

        ' 2. Si pasaron las 3 horas, intentamos conectar a internet
        Dim estado As Integer = lDB.ConsultarEstado(cpuid)
        ' The timestamp is taken after the query, so the next three-hour window starts from the
        ' end of this check.
        Dim hoy As String = DateTime.Now.ToString(FORMATO_TS)

        ' A successful check resets the count to 0. The reactivation message appears only when the
        ' system had been blocked.
        If estado = 1 Then
            ' Conexión Exitosa: Le permitimos entrar y vaciamos sus intentos
            lDB.RegistrarFallo(0, hoy)
            If intentos >= MAX_INTENTOS Then
                MsgBox("Sistema reactivado exitosamente a través de Internet.", MsgBoxStyle.Information, "Reactivación Exitosa")
            End If
            Return True
        ElseIf estado = 0 Then
            ' Servidor alcanzado, pero licencia inhabilitada
            lDB.RegistrarFallo(MAX_INTENTOS, hoy)
            ' The count was just set straight to MAX_INTENTOS, so ValidarPaseTerminal will also
            ' block until a later remote check returns 1.
            MsgBox("El servidor ha sido deshabilitado en la nube (licencia vencida o reemplazada). Por favor, contacte al proveedor.", MsgBoxStyle.Critical, "Licencia Deshabilitada")
            Return False
        Else
            ' Sin conexión o error al consultar (Estado = -1)
            Dim nuevoIntento As Integer = intentos + 1
            lDB.RegistrarFallo(nuevoIntento, hoy)

            If nuevoIntento < MAX_INTENTOS Then
                Return True
            Else
                ' Alcanzó el límite, bloqueamos el sistema
                MsgBox("Se alcanzó el límite de " & MAX_INTENTOS & " intentos de conexión (aprox. " & (MAX_INTENTOS * INTERVALO_HORAS).ToString("0") & " horas) sin poder validar la licencia en la nube. El sistema se cerrará. Conecte a Internet para reactivarlo.", MsgBoxStyle.Critical, "Sistema Bloqueado")
                Return False
            End If
        End If
    End Function

    ' -------------------------------------------------------------
    ' PASO INSTANTÁNEO PARA EL INICIO DEL PROGRAMA
    ' -------------------------------------------------------------
    Public Function ValidarPaseTerminal() As Boolean
        ' A quick check with no network that blocks only when a stored count has reached
        ' MAX_INTENTOS. A missing row or a read error lets the program start.
        Dim Retorno As Boolean = True
        Dim intentos As Integer = 0
        Dim fechaStr As String = ""
        ' Reads through this instance, whereas ValidarPaseDiario uses a fresh one.
        Dim isValid As Boolean = ObtenerIntentos(intentos, fechaStr)

        ' Bloqueo inicial: si ya había llegado a 5 intentos, no lo dejamos entrar.
        If isValid AndAlso intentos >= MAX_INTENTOS Then
            Return False
        End If

        Return Retorno
    End Function

    ''' <summary>
    ''' Builds the hardware fingerprint that licence tokens are bound to. Only the first processor
    ''' and the first product instance with a value are used. WMI errors are ignored and fixed
    ''' placeholder strings take their place, so the result is always well-formed.
    ''' </summary>
    Public Shared Function ObtenerHardwareID() As String
        Dim processorId As String = ""
        Dim uuid As String = ""

        Try
            ' 1) Obtener el Processor ID
            Using mc = New ManagementClass("Win32_Processor")
                Using moc = mc.GetInstances()
                    For Each mo As ManagementObject In moc
                        If mo("ProcessorID") IsNot Nothing Then
                            processorId = mo("ProcessorID").ToString()
                            Exit For
                        End If
                    Next
                End Using
            End Using

            ' 2) Obtener el UUID del motherboard / firmware
            Using mc = New ManagementClass("Win32_ComputerSystemProduct")
                Using moc = mc.GetInstances()
                    For Each mo As ManagementObject In moc
                        If mo("UUID") IsNot Nothing Then
                            uuid = mo("UUID").ToString()
                            Exit For
                        End If
                    Next
                End Using
            End Using

        Catch ex As Exception
        End Try

        ' Fallbacks en caso de no poder obtener un ID real
        If String.IsNullOrEmpty(processorId) Then processorId = "CPU_GENERIC"
        If String.IsNullOrEmpty(uuid) Then uuid = "UUID_GENERIC"

        ' The version is part of the hashed input, so a different version gives a different ID.
        ' Sources are tried in order: Loginp.ver trimmed, then the hilo column, then a fixed
        ' default.
        Dim verBd As String = If(Loginp.ver IsNot Nothing, Loginp.ver.Trim(), "")
        If String.IsNullOrEmpty(verBd) Then
            verBd = ObtenerVersionDeBD()
        End If
        If String.IsNullOrEmpty(verBd) Then
            verBd = "3.501"
        End If

        ' 3) Concatenar la versión: PROCESSORID_UUID-VERSION
        Dim raw As String = processorId & "_" & uuid & "-" & verBd

        ' 4) Formatear a MAYÚSCULAS y dividir en X-X-X-X (primeros 16 caracteres del SHA256)
        Dim hash As String = ""
        ' Takes the SHA-256 of the UTF-8 text, written as uppercase hex without dashes. Only the
        ' first 16 of its 64 hex characters are kept, in four groups of four, e.g.
        ' "1A2B-3C4D-5E6F-7081".
        Using sha256 As SHA256 = SHA256.Create()
            Dim bytes = Encoding.UTF8.GetBytes(raw)
            Dim hashBytes = sha256.ComputeHash(bytes)
            Dim fullHex As String = BitConverter.ToString(hashBytes).Replace("-", "").ToUpper()
            ' Tomamos 16 caracteres
            hash = fullHex.Substring(0, 4) & "-" & fullHex.Substring(4, 4) & "-" & fullHex.Substring(8, 4) & "-" & fullHex.Substring(12, 4)
        End Using

        ' 5) Calcular el chk = VersionFloat * 1000 * 7
        Dim vFloat As Double = 0
        ' The invariant culture is tried first so that "2.25" parses as 2.25 even on machines that
        ' use a decimal comma. The current culture is the second try, and if both fail the value
        ' stays 0.
        If Not Double.TryParse(verBd, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, vFloat) Then
            Double.TryParse(verBd, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.CurrentCulture, vFloat)
        End If

        ' Example: version 2.25 gives CInt(2250) * 7 = 15750, so the ID reads
        ' "XXXX-XXXX-XXXX-XXXX-15750". An unparsable version gives a suffix of 0.
        Dim chk As Integer = CInt(vFloat * 1000) * 7

        Return hash & "-" & chk.ToString()
    End Function

    ''' <summary>
    ''' The method is Shared, so it creates its own instance to open the connection. It returns ""
    ''' when the row or column is missing or on any error.
    ''' </summary>
    Public Shared Function ObtenerVersionDeBD() As String
        Dim version As String = ""
        Try
            Dim lic As New Dlicencia()
            lic.Conecta()
            Dim sql As String = "SELECT hilo FROM maceta WHERE id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    If reader.Read() AndAlso Not IsDBNull(reader("hilo")) Then
                        version = Descifrar(reader("hilo").ToString())
                    End If
                End Using
            End Using
        Catch ex As Exception
            version = ""
        Finally
            Dim lic2 As New Dlicencia()
            lic2.Dcon()
        End Try
        Return version
    End Function

    ''' <summary>
    ''' Consulta al sistema operativo los IDs de hardware sin formatear ni hashear.
    ''' Es para enviarselos en crudo al servidor central y que él nos derive la licencia.
    ''' </summary>
    Public Shared Function ObtenerRawCpuId() As String
        ' Returns the ProcessorID of the first processor that reports one, unhashed.
        ' ActivarLicenciaEnBD uses this value as the serial of the remote rows. "CPU_GENERIC"
        ' replaces it when WMI returns nothing.
        Dim processorId As String = ""
        Try
            Using mc = New ManagementClass("Win32_Processor")
                Using moc = mc.GetInstances()
                    For Each mo As ManagementObject In moc
                        If mo("ProcessorID") IsNot Nothing Then
                            processorId = mo("ProcessorID").ToString()
                            Exit For
                        End If
                    Next
                End Using
            End Using
        Catch ex As Exception
            ' Ignorar
        End Try
        If String.IsNullOrEmpty(processorId) Then processorId = "CPU_GENERIC"
        Return processorId
    End Function

    ''' <summary>
    ''' Valida un Token Firmado por criptografía RSA emitido por el Servidor Central.
    ''' Es inmune a manipulaciones locales. Retorna True si la firma es válida y acorde a este Hardware.
    ''' </summary>
    Public Shared Function VerificarLicencia(ByVal tokenBase64 As String) As Boolean
        ' The token is Base64 of a JSON object whose payload and signature are themselves Base64
        ' strings. The signature is checked over the decoded payload bytes before any field is
        ' read; then hwid must match this machine and vence must not have passed. A missing
        ' property, bad Base64 or any parse error ends in the Catch and returns False.
        Try
            If String.IsNullOrEmpty(tokenBase64) Then Return False

            ' 1. Decodificar el token ensamblado en Base64
            Dim tokenJsonStr As String = Encoding.UTF8.GetString(Convert.FromBase64String(tokenBase64))
            ' Permitimos comas al final de un Json ensamblado por código PHP
            Dim docOpts = New JsonDocumentOptions() With {.AllowTrailingCommas = True}
            ' AllowTrailingCommas applies only to the outer wrapper. The payload below is parsed
            ' with default options, so a trailing comma there makes parsing fail and the token is
            ' rejected.
            Using doc = JsonDocument.Parse(tokenJsonStr, docOpts)
                ' El root es {"payload": "...", "signature": "..."}
                Dim root = doc.RootElement
                Dim payloadBase64 As String = root.GetProperty("payload").GetString()
                Dim signatureBase64 As String = root.GetProperty("signature").GetString()

                Dim payloadBytes As Byte() = Convert.FromBase64String(payloadBase64)
                Dim signatureBytes As Byte() = Convert.FromBase64String(signatureBase64)

                ' No payload field is read until this check returns True.
                If Not FirmaDelServidorValida(payloadBytes, signatureBytes) Then Return False

                ' 4. Con la firma válida, leemos el payload y comprobamos atributos
                Using docPayload = JsonDocument.Parse(Encoding.UTF8.GetString(payloadBytes))
                    Dim p = docPayload.RootElement

                    ' Cotejo Criptográfico de Hardware:
                    Dim licHwid As String = p.GetProperty("hwid").GetString()
                    Dim licCliente As String = p.GetProperty("cliente").GetString()
                    Dim licVence As String = p.GetProperty("vence").GetString()
                    Dim licNumero As Integer = p.GetProperty("lic").GetInt32()

                    Dim miHWID As String = ObtenerHardwareID()

                    ' Comparamos la licencia emitida por la central versus lo que detecta el equipo local
                    If licHwid.ToUpper().Trim() <> miHWID.ToUpper().Trim() Then
                        Return False
                    End If

                    ' Prueba de vencimiento de tiempo de vida de la licencia
                    Dim fWeb As DateTime = DateTime.ParseExact(licVence, "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                    ' Expiry is inclusive: a token whose vence equals today is still valid, and it
                    ' fails from the following day.
                    If DateTime.Today > fWeb Then Return False ' La licencia caducó

                    ' Licencia validada: cargamos las variables en RAM
                    Loginp.lic = licNumero
                    Loginp.vence = fWeb
                    ' For example, client "Tienda" gives "ACTIVADO: Tienda".
                    Loginp.ser = "ACTIVADO: " & licCliente
                    Loginp.fin = 1
                End Using

                Return True
            End Using

        Catch ex As Exception
            ' Cualquier error de formato o de firma invalida la licencia
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Verifies an RSA signature with PKCS#1 v1.5 padding and SHA-256 against the embedded public
    ''' key. VerifyData returns False for a signature that does not match, while malformed input
    ''' raises an exception that the callers catch.
    ''' </summary>
    Private Shared Function FirmaDelServidorValida(ByVal payloadBytes As Byte(), ByVal signatureBytes As Byte()) As Boolean
        ' 2. Clave Pública RSA
        Dim pubKey As String = "-----BEGIN PUBLIC KEY-----" & vbCrLf & "MIIBIjANBgkqhkiG9w0BAQEFAAOCAQ8AMIIBCgKCAQEAxJREWfqMNuaNWxZ2fIaA" & vbCrLf &
                               "Ke1ZauQcaD6t9ZalW1bSZbP1hqjyAh2YglnU8jxYJ18WkALDe4eLVPrv1CGOdwDR" & vbCrLf &
                               "LUSeSqKDGPZsiR3+UpXneGoBMhJ+IL77gtYcLEy63wTIbgGH2mLrLr5y6PQQ6K1I" & vbCrLf &
                               "EwIpNF3T5c0wkrbKbmwQcaMeQHMOq4QRiBucz852TU5NWTAs4fm9Kn9Q9W4WeK8F" & vbCrLf &
                               "jo3ZZJPhwvElUnvpYqvjMu5Xh3S+0chu1Jl3idIm8Ep++Uo7N4aDxICIXH0nbWbj" & vbCrLf &
                               "Ojt/IttV2KRUl7Th66yYUQZFtZXny2K1Ctdfe/sD9wtEC/xINOvLlh1rv8gPBvtV" & vbCrLf &
                               "wQIDAQAB" & vbCrLf & "-----END PUBLIC KEY-----"

        ' ImportFromPem reads the PEM text directly, and the key is rebuilt on every call.
        Using rsa As RSA = RSA.Create()
            rsa.ImportFromPem(pubKey)

            ' 3. Validar que los bytes firmados pertenecen criptográficamente a la llave privada del server
            Dim hashAlgo As HashAlgorithmName = HashAlgorithmName.SHA256
            Dim rsaPadding As RSASignaturePadding = RSASignaturePadding.Pkcs1
            Return rsa.VerifyData(payloadBytes, signatureBytes, hashAlgo, rsaPadding)
        End Using
    End Function

    ''' <summary>
    ''' Counts the remote rows that match this product name and serie. An error or an empty result
    ''' gives False.
    ''' </summary>
    Public Function ExisteSerieEnBD(ByVal serie As String) As Boolean
        Dim retMain As Boolean = False
        Try
            Me.Conectaq()
            Dim sql As String = "SELECT COUNT(*) FROM servidores WHERE sistema=@sis AND serie=@serie"
            Using cmd As New MySqlCommand(sql, Conect.connq)
                cmd.Parameters.AddWithValue("@sis", "Minimarket MU")
                cmd.Parameters.AddWithValue("@serie", serie)
                Dim countRes As Object = cmd.ExecuteScalar()
                retMain = countRes IsNot Nothing AndAlso Convert.ToInt32(countRes) > 0
            End Using
        Catch ex As Exception
            retMain = False
        Finally
            Me.Dconq()
        End Try
        Return retMain
    End Function

    ''' <summary>
    ''' Retorna el token (Payload + Signature) guardado en la base local, ya descifrado.
    ''' </summary>
    Public Function ObtenerTokenDeBD() As String
        ' After activation the lucky column holds the ciphered token, but Update_licencia writes
        ' the serial into the same column, so the returned text is whichever was stored last.
        ' Returns "" when the row is missing or on any error.
        Dim tmpJson As String = ""
        Try
            Me.Conecta()
            Dim sql As String = "SELECT lucky FROM maceta WHERE id=1"
            Using cmd As New MySqlCommand(sql, Conect.conn)
                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    If reader.Read() AndAlso Not IsDBNull(reader("lucky")) Then
                        tmpJson = Descifrar(reader("lucky").ToString())
                    End If
                End Using
            End Using
        Catch ex As Exception
            tmpJson = ""
        Finally
            Me.Dcon()
        End Try
        Return tmpJson
    End Function

    ''' <summary>
    ''' Only a token that passes VerificarLicencia is stored. That call has already loaded
    ''' Loginp.lic, vence, ser and fin, and lic and vence are written here, with vence as dd/MM/yyyy
    ''' and canasto set to "1".
    ''' </summary>
    Public Function ActivarLicenciaEnBD(ByVal tokenBase64 As String) As Boolean

        If Not VerificarLicencia(tokenBase64) Then Return False

        Dim Retorno As Boolean = False
        Try
            Me.Conecta()
            ' Loginp.lic, vence, ser y fin se cargaron en RAM
            ' al ejecutar VerificarLicencia. Ahora se persisten.
            Dim sql As String = "UPDATE maceta SET lucky=@lucky, vaso=@vaso, metro=@metro, canasto=@canasto WHERE id=1"
            Using cmd As MySqlCommand = New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@lucky", Cifrar(tokenBase64))
                cmd.Parameters.AddWithValue("@vaso", Cifrar(Loginp.lic.ToString()))
                cmd.Parameters.AddWithValue("@metro", Cifrar(Loginp.vence.ToString("dd/MM/yyyy")))
                cmd.Parameters.AddWithValue("@canasto", Cifrar("1"))
                If cmd.ExecuteNonQuery <> 0 Then
                    Retorno = True

                End If
            End Using

            ' Sincronización de Auditoria inmediata en la nube de que está "Activo ONLINE"
            If Retorno Then
                Try
                    ' The remote record is keyed by the raw processor id, not by the hashed
                    ' hardware ID inside the token.
                    Dim miCpuId As String = ObtenerRawCpuId()
                    update_reg(miCpuId, 1, Loginp.lic, "")
                Catch
                End Try
            End If

        Catch ex As Exception
            MsgBox("Error al registrar la licencia en la base de datos: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Dcon()
        End Try

        Return Retorno
    End Function

    ' -------------------------------------------------------------
    ' REEMPLAZAR SERVIDOR / MIGRAR LICENCIA (Nube + Local)
    ' -------------------------------------------------------------
    Public Function ReemplazarServidor(ByVal newCpuId As String, ByVal newEquipo As String, ByVal isFinal As Boolean) As Boolean
        ' Runs in stages that must stay in order: read the old CPU id locally, take licence data
        ' from the stored token, move the remote record, request a new token, and only then
        ' rewrite the local tables. If no new token is obtained, only the remote stage is rolled
        ' back.
        Dim retMain As Boolean = False
        Try
            ' 1. Obtener CPUID Anterior Local
            Dim oldCpuId As String = ""
            Me.Conecta()
            Dim sqlOld As String = "SELECT grano, mozo FROM nucleo"
            Using cmdOld As New MySqlCommand(sqlOld, Conect.conn)
                Using rd As MySqlDataReader = cmdOld.ExecuteReader()
                    While rd.Read()
                        ' The old id is the grano value of the first nucleo row whose deciphered
                        ' mozo is "1".
                        If Descifrar(rd("mozo").ToString()) = "1" Then
                            oldCpuId = Descifrar(rd("grano").ToString())
                            Exit While
                        End If
                    End While
                End Using
            End Using
            ' The connection is closed here because ObtenerTokenDeBD opens and closes the same
            ' local connection itself.
            Me.Dcon()

            If String.IsNullOrEmpty(oldCpuId) Then
                MsgBox("No se encontró el CPUID del servidor anterior en la base de datos local.", MsgBoxStyle.Critical)
                Return False
            End If

            ' 2. Obtener los datos actuales de la licencia del token para trasladarlos
            Dim tokenLocal As String = ObtenerTokenDeBD()
            ' These defaults apply when no token is stored or it fails verification: a generic
            ' client name, licence 1 and an expiry 30 days from today.
            Dim cliente As String = "Cliente MiniMarket"
            Dim lic As Integer = 1
            Dim fVence As Date = Date.Today.AddDays(30)
            If Not String.IsNullOrEmpty(tokenLocal) Then
                ObtenerDatosDelToken(tokenLocal, cliente, lic, fVence)
            End If

            ' 3. Migrar en la BD de la NUBE (AUTOMÁTICO, sin requerir serie de soporte generada)
            Dim serieSoporte As String = ""
            Dim migs As Integer = 0
            Me.Conectaq()
            Try
                ' Adds the migraciones column when it is missing. When the column already exists
                ' the statement fails and the error is ignored, so it can run on every call.
                Using cmdAlt As New MySqlCommand("ALTER TABLE servidores ADD COLUMN migraciones INT DEFAULT 0", Conect.connq)
                    cmdAlt.ExecuteNonQuery()
                End Using
            Catch
            End Try
            ' The serie and the migration count come from the newest row for the old CPU id. With
            ' no such row, serie stays "" and the count stays 0.
            Dim sqlSer As String = "SELECT serie, migraciones FROM servidores WHERE serial = @oldCpu ORDER BY id DESC LIMIT 1"
            Using cmdSer As New MySqlCommand(sqlSer, Conect.connq)
                cmdSer.Parameters.AddWithValue("@oldCpu", oldCpuId)
                Using rds As MySqlDataReader = cmdSer.ExecuteReader()
                    If rds.Read() Then
                        serieSoporte = rds("serie").ToString()
                        If Not IsDBNull(rds("migraciones")) Then migs = Convert.ToInt32(rds("migraciones"))
                    End If
                End Using
            End Using

            ' The count carries over to the new row, so a licence can move twice (0 to 1, then 1
            ' to 2), and a third attempt at 2 is refused.
            If migs >= 2 Then
                MsgBox("Límite de migraciones automáticas superado (máximo 2 por año). Por favor, contacte a soporte técnico para transferir la licencia.", MsgBoxStyle.Critical, "Límite Excedido")
                Me.Dconq()
                Return False
            End If
            Dim nextMigs As Integer = migs + 1

            ' Inhabilitar el servidor anterior
            Dim sqlDorm As String = "UPDATE servidores SET hab = 0 WHERE serial = @oldCpu"
            ' Disables every row with the old CPU id, not only the newest.
            Using cmdDorm As New MySqlCommand(sqlDorm, Conect.connq)
                cmdDorm.Parameters.AddWithValue("@oldCpu", oldCpuId)
                cmdDorm.ExecuteNonQuery()
            End Using

            ' Registrar el nuevo servidor
            Dim existeNew As Boolean = False
            Dim sqlCheck As String = "SELECT COUNT(*) FROM servidores WHERE serial = @newCpu"
            Using cmdCheck As New MySqlCommand(sqlCheck, Conect.connq)
                cmdCheck.Parameters.AddWithValue("@newCpu", newCpuId)
                ' Any existing row counts, whatever its hab value.
                existeNew = Convert.ToInt32(cmdCheck.ExecuteScalar()) > 0
            End Using

            ' An existing row for the new id is reused and reactivated. This branch leaves its lic
            ' and fecha unchanged, while the insert branch writes the token's licence number and
            ' today's date.
            If existeNew Then
                ' Reactivar y actualizar el server existente
                Dim sqlUpNew As String = "UPDATE servidores SET serie = @serie, final = 1, hab = 1, migraciones = @mig, cliente = @cli, equipo = @equ, token = NULL WHERE serial = @newCpu"
                Using cmdUpNew As New MySqlCommand(sqlUpNew, Conect.connq)
                    cmdUpNew.Parameters.AddWithValue("@serie", serieSoporte)
                    cmdUpNew.Parameters.AddWithValue("@mig", nextMigs)
                    cmdUpNew.Parameters.AddWithValue("@cli", cliente)
                    cmdUpNew.Parameters.AddWithValue("@equ", newEquipo)
                    cmdUpNew.Parameters.AddWithValue("@newCpu", newCpuId)
                    cmdUpNew.ExecuteNonQuery()
                End Using
            Else
                ' Crear nuevo registro en BD
                Dim sqlIns As String = "INSERT INTO servidores (sistema, cliente, fecha, serie, lic, final, equipo, serial, hab, migraciones, token) VALUES (@sis, @cliente, @fecha, @serie, @lic, @fin, @equipo, @serial, @hab, @mig, NULL)"
                Using cmdIns As New MySqlCommand(sqlIns, Conect.connq)
                    cmdIns.Parameters.AddWithValue("@sis", "Minimarket MU")
                    cmdIns.Parameters.AddWithValue("@cliente", cliente)
                    cmdIns.Parameters.AddWithValue("@fecha", Date.Now.ToString("yyyy-MM-dd"))
                    cmdIns.Parameters.AddWithValue("@serie", serieSoporte)
                    cmdIns.Parameters.AddWithValue("@lic", lic)
                    cmdIns.Parameters.AddWithValue("@fin", 1)
                    cmdIns.Parameters.AddWithValue("@equipo", newEquipo)
                    cmdIns.Parameters.AddWithValue("@serial", newCpuId)
                    cmdIns.Parameters.AddWithValue("@hab", 1)
                    cmdIns.Parameters.AddWithValue("@mig", nextMigs)
                    cmdIns.ExecuteNonQuery()
                End Using
            End If

            ' 4. Pedir el Token a la API web para el nuevo CPUID, con los mismos datos de vencimiento
            Dim newTokenStr As String = ""
            ' The hwid is computed on this machine, while newCpuId is the id recorded for the new
            ' server.
            Dim newHwid As String = ObtenerHardwareID()
            ' lic and vence come from the old token, so the new token keeps the same expiry.
            newTokenStr = SolicitarNuevoTokenApi(newHwid, newCpuId, cliente, lic, fVence)

            ' The rollback re-enables the old rows and disables the new ones, but the new row and
            ' its incremented migraciones stay in the table.
            If String.IsNullOrEmpty(newTokenStr) Then
                ' Revertir modificaciones y habilitar al servidor anterior si falló la emisión
                Dim sqlRev1 As String = "UPDATE servidores SET hab = 1 WHERE serial = @oldCpu"
                Using cmdRev1 As New MySqlCommand(sqlRev1, Conect.connq)
                    cmdRev1.Parameters.AddWithValue("@oldCpu", oldCpuId)
                    cmdRev1.ExecuteNonQuery()
                End Using
                Dim sqlRev2 As String = "UPDATE servidores SET hab = 0, final = 0 WHERE serial = @newCpu"
                Using cmdRev2 As New MySqlCommand(sqlRev2, Conect.connq)
                    cmdRev2.Parameters.AddWithValue("@newCpu", newCpuId)
                    cmdRev2.ExecuteNonQuery()
                End Using

                MsgBox("No se pudo obtener el nuevo token firmado de la API. Se revirtieron los cambios. Verifique su conexión o contacte a soporte.", MsgBoxStyle.Critical)
                Me.Dconq()
                Return False
            End If

            ' Guardar el Token nuevo en la Nube (por si necesita auditoría)
            Dim sqlTok As String = "UPDATE servidores SET token = @token WHERE serial = @newCpu"
            ' Stores the issued token on the new remote row so it can be audited later.
            Using cmdTok As New MySqlCommand(sqlTok, Conect.connq)
                cmdTok.Parameters.AddWithValue("@token", newTokenStr)
                cmdTok.Parameters.AddWithValue("@newCpu", newCpuId)
                cmdTok.ExecuteNonQuery()
            End Using

            Me.Dconq()

            ' 5. Migrar la BD LOCAL
            Me.Conecta()

            ' Migrar credenciales web
            Dim sqlUpN As String = "UPDATE nucleo SET grano=@grano, river=@river WHERE mozo=@mozo"
            ' The WHERE clause compares against Cifrar("1"), so it matches only if that call
            ' produces exactly the stored text. The read above, by contrast, compared after
            ' Descifrar.
            Using cmdUpN As New MySqlCommand(sqlUpN, Conect.conn)
                cmdUpN.Parameters.AddWithValue("@grano", Cifrar(newCpuId))
                cmdUpN.Parameters.AddWithValue("@river", Cifrar(newEquipo))
                cmdUpN.Parameters.AddWithValue("@mozo", Cifrar("1"))
                cmdUpN.ExecuteNonQuery()
            End Using
            Me.Dcon()

            ' Sobrescribir Licencia en Maceta
            Me.Conecta()
            ' Only the token and the canasto marker are replaced. metro and vaso keep their
            ' earlier local values, while Loginp below takes the migrated ones.
            Dim sqlMac As String = "UPDATE maceta SET lucky=@lucky, canasto=@canasto WHERE id=1"
            Using cmdMac As New MySqlCommand(sqlMac, Conect.conn)
                cmdMac.Parameters.AddWithValue("@lucky", Cifrar(newTokenStr))
                cmdMac.Parameters.AddWithValue("@canasto", Cifrar("1"))
                cmdMac.ExecuteNonQuery()
            End Using
            Me.Dcon()

            ' En Ram
            Loginp.ser = "ACTIVADO: " & cliente
            ' These lines copy the migrated values into Loginp, so the running program treats the
            ' licence as active without reloading.
            Loginp.fin = 1
            Loginp.lic = lic
            Loginp.vence = fVence

            retMain = True

        Catch ex As Exception
            MsgBox("Error al reemplazar el servidor: " & ex.Message, MsgBoxStyle.Critical)
            retMain = False
        Finally
            ' Both closers run again so that an exception at any stage still releases whichever
            ' connection was open.
            Me.Dcon()
            Me.Dconq()
        End Try
        Return retMain
    End Function

    ''' <summary>
    ''' Decodes and verifies a token like VerificarLicencia but skips the hwid and expiry checks,
    ''' returning its cliente, lic and vence. On failure it returns False, and any outputs assigned
    ''' before the failing field keep their new values.
    ''' </summary>
    Public Function ObtenerDatosDelToken(ByVal tokenBase64 As String, ByRef cliente As String, ByRef lic As Integer, ByRef vence As DateTime) As Boolean
        Try
            If String.IsNullOrEmpty(tokenBase64) Then Return False
            Dim docString As String = Encoding.UTF8.GetString(Convert.FromBase64String(tokenBase64))
            Using docToken As JsonDocument = JsonDocument.Parse(docString)
                Dim root = docToken.RootElement
                Dim pBytes As Byte() = Convert.FromBase64String(root.GetProperty("payload").GetString())
                Dim sBytes As Byte() = Convert.FromBase64String(root.GetProperty("signature").GetString())
                If Not FirmaDelServidorValida(pBytes, sBytes) Then Return False

                Using docPayload As JsonDocument = JsonDocument.Parse(Encoding.UTF8.GetString(pBytes))
                    Dim p = docPayload.RootElement
                    cliente = p.GetProperty("cliente").GetString()
                    lic = p.GetProperty("lic").GetInt32()
                    Dim vStr As String = p.GetProperty("vence").GetString()
                    vence = DateTime.ParseExact(vStr, "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Posts the fields form-encoded and blocks on .Result. A non-success status or any exception
    ''' returns "", which ReemplazarServidor treats as failure. The response body is returned
    ''' trimmed and is not verified here.
    ''' </summary>
    Private Function SolicitarNuevoTokenApi(ByVal hwid As String, ByVal serial As String, ByVal cliente As String, ByVal lic As Integer, ByVal vence As DateTime) As String
        Try
            ' Solicita al servidor de licencias una nueva firma.
            Using client As New System.Net.Http.HttpClient()
                Dim urlStr As String = "http://licencias.example/api/firmar.php"
                Dim dict As New Dictionary(Of String, String) From {
                    {"hwid", hwid},
                    {"serial", serial},
                    {"cliente", cliente},
                    {"lic", lic.ToString()},
                    {"vence", vence.ToString("yyyy-MM-dd")}
                }
                Dim content As New System.Net.Http.FormUrlEncodedContent(dict)
                Dim response As System.Net.Http.HttpResponseMessage = client.PostAsync(urlStr, content).Result

                If response.IsSuccessStatusCode Then
                    Return response.Content.ReadAsStringAsync().Result.Trim()
                End If
            End Using
        Catch
        End Try
        Return ""
    End Function

End Class
