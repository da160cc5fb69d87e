''' <summary>
''' Forwards vendedor calls to Dvendedor, choosing a constructor overload from the arguments and
''' passing the instance to its same-named method. The insert, update and password methods return
''' True or False from a Boolean test of that result. Nom_tec and Nom_tec2 return the result
''' unchanged as Object.
''' </summary>
Public Class Lvendedor
    Public Function Insertar_tec(ByVal nom As String, ByVal tel As String, ByVal dire As String, ByVal ciu As String, ByVal ema As String, ByVal user As String, ByVal niv As Integer)
        Dim d As New Dvendedor(nom, tel, ema, dire, ciu, user, niv)
        If d.Insertar_tec(d) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Update_tec(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal dire As String, ByVal ciu As String, ByVal ema As String, ByVal user As String, ByVal niv As Integer)
        Dim d As New Dvendedor(id, nom, tel, dire, ciu, ema, user, niv)
        If d.Update_tec(d) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' New_tec is the only method that takes both an id and a pass, which selects the nine-argument
    ''' overload.
    ''' </summary>
    Public Function New_tec(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal dire As String, ByVal ciu As String, ByVal ema As String, ByVal user As String, ByVal pass As String, ByVal niv As Integer)
        Dim d As New Dvendedor(id, nom, tel, dire, ciu, ema, user, pass, niv)
        If d.New_tec(d) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Update_pass sends only the id, whereas Update_pass2 also sends the new pass through the
    ''' two-argument overload.
    ''' </summary>
    Public Function Update_pass(ByVal id As Integer)
        Dim d As New Dvendedor(id)
        If d.Update_pass(d) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Update_pass2(ByVal id As Integer, ByVal pass As String)
        Dim d As New Dvendedor(id, pass)
        If d.Update_pass2(d) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Nom_tec(ByVal id As Integer)
        Dim d As New Dvendedor(id)
        Return d.Nom_tec(d)
    End Function
    Public Function Nom_tec2(ByVal id As Integer)
        Dim d As New Dvendedor(id)
        Return d.Nom_tec2(d)
    End Function
End Class
