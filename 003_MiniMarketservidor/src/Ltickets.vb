''' <summary>
''' Ticket inserts, payment inserts and ticket updates each build a Dtickets from their arguments
''' and call its same-named method. The If ... Return True Else Return False form reduces the result
''' to a Boolean for callers.
''' </summary>
Public Class Ltickets

    Public Function Insertar_tic(ByVal ven As Integer, ByVal par As Integer, ByVal con As String, ByVal imp As Double, ByVal pag As Integer)
        Dim d As New Dtickets(ven, par, con, imp, pag)
        If d.Insertar_tic(d) Then Return True Else Return False

    End Function
    Public Function Insertar_pag(ByVal ven As Integer, ByVal con As String, ByVal imp As Double, ByVal fp As Integer)
        Dim d As New Dtickets(ven, con, imp, fp)
        If d.Insertar_pag(d) Then Return True Else Return False

    End Function
    Public Function Update_tic(ByVal id As Integer)
        Dim d As New Dtickets(id)
        If d.Update_tic(d) Then Return True Else Return False

    End Function

End Class
