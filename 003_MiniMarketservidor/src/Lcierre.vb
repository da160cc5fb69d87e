''' <summary>
''' Builds a Dcierre, from a total and message or empty, and returns the result of the matching
''' Dcierre call.
''' </summary>
Public Class Lcierre
    Public Function Insertar_caja(ByVal tot As Double, ByVal msg As String)
        Dim d As New Dcierre(tot, msg)
        Insertar_caja = d.Insertar_caja(d)
    End Function
    Public Function Update_log()
        Dim d As New Dcierre
        Update_log = d.Update_log(d)
    End Function
End Class
