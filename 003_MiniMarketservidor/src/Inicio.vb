Imports System.Management

Public Class Inicio
    Private nomb As String
    Private direc As String
    Private ciud As String
    Private tele As String
    Private fisco As String
    Private ciut As String
    Private emab As String
    Private ser As String
    Private tnom As String
    Private ttel As String
    Private tdire As String
    Private tciu As String
    Private temail As String
    Private usur As String
    Private pass As String
    Dim serie As String
    Dim pin As String
    Dim cry As String
    Dim res1 As String
    Dim res2 As String
    Dim res3 As String
    Dim res4 As String
    Dim res5 As String
    Dim res6 As String
    Dim final As String
    Dim Total As Integer
    Dim wmi As ManagementClass
    Dim Mobj As ManagementObject
    Dim Mobjs As ManagementObjectCollection
    Dim CPUID As String
    Dim EQUI As String
    Dim CPUType As String



    ''' <summary>
    ''' Nothing reaches new_dat if a field is blank or the email fails the check.
    ''' </summary>
    Private Sub editar_Click(sender As Object, e As EventArgs) Handles editar.Click

        ' 1. Validar campos vacíos (nulos o solo espacios en blanco)
        If String.IsNullOrWhiteSpace(nom.Text) OrElse
       String.IsNullOrWhiteSpace(dire.Text) OrElse
       String.IsNullOrWhiteSpace(ciu.Text) OrElse
       String.IsNullOrWhiteSpace(fiscal.Text) OrElse
       String.IsNullOrWhiteSpace(email.Text) Then
            MsgBox("Por favor, complete todos los campos obligatorios.", MsgBoxStyle.Exclamation)
            Return
        End If

        ' 2. Validar formato de Email
        ' Verificamos que tenga el patrón básico: texto + @ + texto + . + texto
        ' , y que no contenga espacios.
        Dim emailValidado As String = email.Text.Trim()
        If Not emailValidado Like "*@*.*" OrElse emailValidado.Contains(" ") Then
            MsgBox("El formato del correo electrónico no es válido.", MsgBoxStyle.Critical)
            email.Focus()
            Return
        End If

        nomb = nom.Text
        direc = dire.Text
        ciud = ciu.Text
        fisco = fiscal.Text
        emab = email.Text
        Dim ld As New Ldatos
        ld.new_dat(nomb, direc, ciud, fisco, emab)

        ' The fields are locked after new_dat, so the values shown stay the ones passed to it.
        nom.ReadOnly = True
        dire.ReadOnly = True
        ciu.ReadOnly = True
        fiscal.ReadOnly = True
        email.ReadOnly = True

        ' The page is looked up by its Name, so renaming TabPage2 in the designer breaks this
        ' step.
        TabControl1.SelectedTab = TabControl1.TabPages("TabPage2")
    End Sub

    ''' <summary>
    ''' Stores the administrator user, then fills the summary tab from ver, fin, lic and Loginp.ser.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' 1. Validar campos críticos (Nombre, Teléfono, Usuario y Clave)
        If String.IsNullOrWhiteSpace(Nombre.Text) OrElse
       String.IsNullOrWhiteSpace(telfono.Text) OrElse
       String.IsNullOrWhiteSpace(ususario.Text) OrElse
       String.IsNullOrWhiteSpace(TextBox2.Text) Then
            MsgBox("Por favor, complete todos los campos de registro.", MsgBoxStyle.Exclamation)
            Return
        End If

        ' 2. Validar formato de Email (TextBox)
        ' Nota: Como el email también está en la pestaña anterior, aquí solo verificamos si está vacío
        ' o si tiene formato para evitar guardar basura.
        If Not String.IsNullOrWhiteSpace(email.Text) AndAlso Not email.Text.Trim() Like "*?@?*.?*" Then
            MsgBox("El formato del correo electrónico no es válido.", MsgBoxStyle.Critical)
            email.Focus()
            Return
        End If

        tnom = Nombre.Text
        ttel = telfono.Text
        tdire = direccion.Text
        tciu = ciudad.Text
        temail = email.Text
        usur = ususario.Text
        pass = TextBox2.Text
        Dim ts As New Lvendedor
        ts.New_tec(1, tnom, ttel, tdire, tciu, temail, usur, pass, 1)

        Dim partes() As String = tnom.Split(" "c)

        ' Only the text before the first space is kept, e.g. "Ana María López" gives "Ana". Nombre
        ' was checked as non-blank, so partes has at least one item.
        Loginp.nombre = partes(0)
        Label19.Text = "Sistema MiniMarket - Multiusuarios"
        Label23.Text = "V" & ver
        ' Any fin other than 0 or 1 leaves the designer text in Label22.
        If fin = 0 Then
            Label22.Text = "DEMO"
        ElseIf fin = 1 Then
            Label22.Text = "FINAL"
        End If
        Label21.Text = "Licencia para " & lic & " PC"
        Label20.Text = Loginp.ser

        TabControl1.SelectedTab = TabControl1.TabPages("TabPage3")
    End Sub
    '*************************************************************ultima ventana
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' CPUID must be filled before ConsultarEstado uses it.
        GetProcInfo()

        ' Abre conexión a la nube para verificar si está habilitado
        Dim helper As New Dlicencia()
        helper.iniciado()

        ' EQUI must be set before InsertarNuevo sends it with CPUID.
        EQUI = My.Computer.Name
        ' Only 0 and 2 are acted on. State 2 registers this computer under the fiscal name from
        ' the first tab. Other values do nothing.
        Dim estado As Integer = helper.ConsultarEstado(CPUID)
        If estado = 0 Then
            MostrarMensajeLicencia("Equipo Servidor NO habilitado", "El Equipo Servidor no tiene permisos de acceso en la nube.", TaskDialogIcon.Error)
        ElseIf estado = 2 Then
            ' Nueva inscripción si está en modo actualización
            helper.InsertarNuevo(nomb, CPUID, EQUI)
        End If

        ' The form closes whatever the service answered. With state 0 it closes only after the
        ' modal dialog is dismissed.
        Me.Close()
    End Sub
    ''Obtenemos el nombre del modelo del procesador y su número de serie
    Private Sub GetProcInfo()
        ''Aplicamos el código WMI a nuestra clase
        wmi = New ManagementClass("Win32_Processor")
        Mobjs = wmi.GetInstances
        ''Recorremos la colección de objetos de WMI y extraemos la propiedad que devuelve el nombre del modelo del CPU y el número de serie.
        For Each Mobj In Mobjs
            ' With several processors the last one's values remain. With none, CPUID keeps
            ' whatever it held before.
            CPUType = Mobj("Name")
            CPUID = Mobj("ProcessorID")
        Next
        ''Liberamos los recursos ocupados por los objetos, especialmente una vez ejecutado el bucle.
        Mobjs.Dispose()
        wmi.Dispose()
    End Sub

    ' Método auxiliar para mostrar el TaskDialog con estilo
    Private Sub MostrarMensajeLicencia(titulo As String, contenido As String, icono As TaskDialogIcon)
        Dim pagina As New TaskDialogPage()
        pagina.Caption = "Validación de Licencia"
        pagina.Heading = titulo
        pagina.Text = contenido
        pagina.Icon = icono

        pagina.Buttons.Add(TaskDialogButton.OK)

        TaskDialog.ShowDialog(pagina, TaskDialogStartupLocation.CenterOwner)
    End Sub


End Class
