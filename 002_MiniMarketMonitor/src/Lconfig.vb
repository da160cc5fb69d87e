''' <summary>
''' Builds a Dconfig from the arguments, or empty for reads, and returns the result of its
''' same-named method as Object.
''' </summary>
Public Class Lconfig
    Public Function Update_conf(ByVal cue As String, ByVal pass As String, ByVal por As Integer, ByVal hos As String)
        Dim d As New Dconfig(cue, pass, por, hos)
        Return d.Update_conf(d)
    End Function
    Public Function Selec_conf()
        Dim d As New Dconfig()
        Return d.Selec_conf(d)
    End Function
End Class
