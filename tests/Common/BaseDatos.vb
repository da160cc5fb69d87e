Imports System.IO

''' <summary>
''' Puts both databases and the Config file back in their first-run state, through the program's
''' own connections: each database is dropped and its SQL file run again.
''' </summary>
Public Module BaseDatos

    Public Function Raiz() As String
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not Directory.Exists(Path.Combine(dir.FullName, "003_MiniMarketservidor", "db"))
            dir = dir.Parent
        End While
        Return dir.FullName
    End Function

    ''' <summary>
    ''' Both databases and Config as on a new install, and Loginp's fields at their defaults, as in a
    ''' process that has just started.
    ''' </summary>
    Public Sub Reiniciar()
        For Each campo In GetType(Conect).Assembly.GetType(GetType(Conect).Namespace & ".Loginp").GetFields()
            campo.SetValue(Nothing, If(campo.FieldType.IsValueType, Activator.CreateInstance(campo.FieldType), Nothing))
        Next
        Dim carpetaSql As String = Path.Combine(Raiz(), "003_MiniMarketservidor", "db")
        Dim c As New Conect
        c.Conecta()
        Ejecutar(Conect.conn, "DROP DATABASE IF EXISTS mback;" & File.ReadAllText(Path.Combine(carpetaSql, "mback.sql")))
        c.Dcon()
        c.Conectax()
        Ejecutar(Conect.connx, "DROP DATABASE IF EXISTS Marketdb;" & File.ReadAllText(Path.Combine(carpetaSql, "Marketdb.sql")))
        c.Dconx()
        File.Delete(Path.Combine(Application.StartupPath, "Config.accdb"))
    End Sub

    Private Sub Ejecutar(cn As MySqlConnection, script As String)
        Call New MySqlScript(cn, script).Execute()
    End Sub

    ''' <summary>Runs a query on a database of the program's and returns its first value.</summary>
    Public Function Valor(baseDatos As String, consulta As String) As Object
        Dim c As New Conect
        If baseDatos = "mback" Then c.Conecta() Else c.Conectax()
        Try
            Return New MySqlCommand(consulta, If(baseDatos = "mback", Conect.conn, Conect.connx)).ExecuteScalar()
        Finally
            c.Dcon()
            c.Dconx()
        End Try
    End Function
End Module
