''' <summary>
''' Runs startc's inicio and Licencia, each on a fresh startc, and returns their results.
''' </summary>
Public Class Lstart
    Public Function inicio()
        Dim s As New startc
        inicio = s.inicio(s)
    End Function
    Public Function Licencia()
        Dim s As New startc
        Licencia = s.Licencia(s)
    End Function
End Class
