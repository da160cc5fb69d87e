''' <summary>
''' Login, machine registration and log calls all go through Dlogin. Each function builds a Dlogin
''' from its arguments, or an empty one when there are none, and returns that object's same-named
''' method result. Insertar_cpu and Cant_serv share the one-string constructor, so the serial is the
''' only value they send.
''' </summary>
Public Class Llogin
    Public Function User_log(ByVal user As String, ByVal pass As String)
        Dim d As New Dlogin(user, pass)
        User_log = d.User_log(d)
    End Function
    Public Function Insertar_cpu(ByVal serial As String)
        Dim d As New Dlogin(serial)
        Insertar_cpu = d.Insertar_cpu(d)
    End Function
    Public Function Cant_cpu()
        Dim d As New Dlogin
        Cant_cpu = d.Cant_cpu(d)
    End Function
    Public Function Cant_serv(ByVal serial As String)
        Dim d As New Dlogin(serial)
        Cant_serv = d.Cant_serv(d)
    End Function
    Public Function Select_log()
        Dim d As New Dlogin
        Select_log = d.Select_log(d)
    End Function
    Public Function insert_log()
        Dim d As New Dlogin
        insert_log = d.insert_log(d)
    End Function
    Public Function Select_logter()
        Dim d As New Dlogin
        Select_logter = d.Select_logter(d)
    End Function

End Class
