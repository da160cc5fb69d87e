''' <summary>
''' Builds a fresh startc for each call and returns its inicio, Licencia or terminal result; only
''' terminal is typed Boolean.
''' </summary>
Public Class Lstart
    Public Function inicio()
        Dim s As New startc
        Return s.inicio(s)
    End Function
    Public Function Licencia()
        Dim l As New startc
        Return l.Licencia(l)
    End Function
    Public Function terminal() As Boolean
        Dim A As New startc
        Return A.terminal(A)
    End Function
End Class
