''' <summary>
''' Builds a Dconfig, filled from the arguments for updates or empty for reads, and returns its
''' matching method's result unchanged.
''' </summary>
Public Class Lconfig
    Public Function Update_conf(ByVal cue As String, ByVal pass As String, ByVal por As Integer, ByVal hos As String)
        Dim d As New Dconfig(cue, pass, por, hos)
        Update_conf = d.Update_conf(d)
    End Function
    Public Function Selec_conf()
        Dim d As New Dconfig
        Selec_conf = d.Selec_conf(d)
    End Function
End Class
