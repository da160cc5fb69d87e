''' <summary>
''' Forwards login, serial and log calls to Dlogin. Most methods build a Dlogin from user and
''' password, from a serial, or empty. They pass it to its own same-named method and return that
''' result as Object.
''' </summary>
Public Class Llogin
    Public Function User_log(ByVal user As String, ByVal pass As String)
        Dim d As New Dlogin(user, pass)
        Return d.User_log(d)
    End Function
    Public Function Insertar_cpu(ByVal serial As String)
        Dim d As New Dlogin(serial)
        Return d.Insertar_cpu(d)
    End Function
    Public Function Cant_cpu()
        Dim l As New Dlogin
        Return l.Cant_cpu(l)
    End Function
    Public Function Cant_serv(ByVal serial As String)
        Dim l As New Dlogin(serial)
        Return l.Cant_serv(l)
    End Function
    Public Function Select_log()
        Dim l As New Dlogin
        Return l.Select_log(l)
    End Function
    Public Function insert_log()
        Dim l As New Dlogin
        Return l.insert_log(l)
    End Function
    Public Function Select_logter()
        Dim l As New Dlogin
        Return l.Select_logter(l)
    End Function
    ''' <summary>
    ''' Unlike the others, this passes serial and equipo straight to Dlogin and is typed Boolean.
    ''' </summary>
    Public Function Insertar_cpu_terminal(ByVal serial As String, equipo As String) As Boolean
        Dim l As New Dlogin
        Return l.Insertar_cpu_terminal(serial, equipo)
    End Function
End Class
