''' <summary>
''' Insertar_promo and Update_promo send the same five article values through Darticulos. The
''' propromo and delete calls go through Dpromo. Before construction, Update_propromo converts its
''' id string with CInt, which throws on non-numeric text, and converts idp to String. Each method
''' returns the data call's result unchanged.
''' </summary>
Public Class Lpromo
    Public Function Insertar_promo(ByVal art As String, ByVal des As String, ByVal cos As Double, ByVal mar As Integer, ByVal pvp As Double)
        Dim d As New Darticulos(art, des, cos, mar, pvp)
        Insertar_promo = d.Insertar_promo(d)
    End Function
    Public Function Update_promo(ByVal art As String, ByVal des As String, ByVal cos As Double, ByVal mar As Integer, ByVal pvp As Double)
        Dim d As New Darticulos(art, des, cos, mar, pvp)
        Update_promo = d.Update_promo(d)
    End Function
    Public Function Insertar_propromo(ByVal idp As String, ByVal cod As String, ByVal can As Integer)
        Dim d As New Dpromo(idp, cod, can)
        Insertar_propromo = d.Insertar_propromo(d)
    End Function
    Public Function Update_propromo(ByVal id As String, ByVal idp As Integer, ByVal cod As String, ByVal can As Integer)
        Dim d As New Dpromo(CInt(id), CStr(idp), cod, can)
        Update_propromo = d.Update_propromo(d)
    End Function
    Public Function Del_promo(ByVal art As String)
        Dim d As New Dpromo(art)
        Del_promo = d.Del_promo(d)
    End Function
    Public Function Delete_propromo(ByVal art As String)
        Dim d As New Dpromo(art)
        Delete_propromo = d.Delete_propromo(d)
    End Function
End Class
