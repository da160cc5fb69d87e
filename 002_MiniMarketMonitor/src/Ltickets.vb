''' <summary>
''' Forwards ticket inserts and updates to Dtickets, building one with the overload that fits the
''' arguments. It returns True or False from the Boolean conversion of the result.
''' </summary>
Public Class Ltickets
    Public Function Insertar_tic(ByVal ven As Integer, ByVal par As Integer, ByVal con As String, ByVal imp As Double, ByVal pag As Integer)
        Dim t As New Dtickets(ven, par, con, imp, pag)
        If t.Insertar_tic(t) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The four-argument Dtickets overload used here has no par, unlike the five arguments
    ''' Insertar_tic passes.
    ''' </summary>
    Public Function Insertar_pag(ByVal ven As Integer, ByVal con As String, ByVal imp As Double, ByVal fp As Integer)
        Dim t As New Dtickets(ven, con, imp, fp)
        If t.Insertar_pag(t) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Update_tic(ByVal id As Integer)
        Dim t As New Dtickets(id)
        If t.Update_tic(t) Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
