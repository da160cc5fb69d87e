''' <summary>
''' Seller records pass through here to Dvendedor. The five write methods wrap the same-named
''' Dvendedor call in If ... Then Return True Else Return False, so callers get a Boolean. Nom_tec
''' and Nom_tec2 return the data call's value unchanged. The constructor is chosen by argument list:
''' the id-only one serves Update_pass and both name lookups, and the id-and-password one serves
''' Update_pass2. New_tec adds a password to the fields that Update_tec sends.
''' </summary>
Public Class Lvendedor

    Public Function Insertar_tec(ByVal nom As String, ByVal tel As String, ByVal dire As String, ByVal ciu As String, ByVal ema As String, ByVal user As String, ByVal niv As Integer)
        Dim d As New Dvendedor(nom, tel, ema, dire, ciu, user, niv)
        If d.Insertar_tec(d) Then Return True Else Return False

    End Function

    Public Function Update_tec(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal dire As String, ByVal ciu As String, ByVal ema As String, ByVal user As String, ByVal niv As Integer)
        Dim d As New Dvendedor(id, nom, tel, dire, ciu, ema, user, niv)
        If d.Update_tec(d) Then Return True Else Return False

    End Function

    Public Function New_tec(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal dire As String, ByVal ciu As String, ByVal ema As String, ByVal user As String, ByVal pass As String, ByVal niv As Integer)
        Dim d As New Dvendedor(id, nom, tel, dire, ciu, ema, user, pass, niv)
        If d.New_tec(d) Then Return True Else Return False

    End Function
    Public Function Update_pass(ByVal id As Integer)
        Dim d As New Dvendedor(id)
        If d.Update_pass(d) Then Return True Else Return False

    End Function
    Public Function Update_pass2(ByVal id As Integer, ByVal pass As String)
        Dim d As New Dvendedor(id, pass)
        If d.Update_pass2(d) Then Return True Else Return False

    End Function

    Public Function Nom_tec(ByVal id As Integer)
        Dim d As New Dvendedor(id)
        Nom_tec = d.Nom_tec(d)
    End Function

    Public Function Nom_tec2(ByVal id As Integer)
        Dim d As New Dvendedor(id)
        Nom_tec2 = d.Nom_tec2(d)
    End Function

End Class
