''' <summary>
''' Forwards promo calls. The promo itself goes through Darticulos, while its lines and deletions go
''' through Dpromo; each object is built from the arguments and passed to its own same-named method.
''' </summary>
Public Class Lpromo
    Public Function Insertar_promo(ByVal art As String, ByVal des As String, cos As Double, ByVal mar As Integer, pvp As Double)
        Dim d As New Darticulos(art, des, cos, mar, pvp)
        Return d.Insertar_promo(d)
    End Function
    Public Function Update_promo(ByVal art As String, ByVal des As String, cos As Double, ByVal mar As Integer, pvp As Double)
        Dim d As New Darticulos(art, des, cos, mar, pvp)
        Return d.Update_promo(d)
    End Function
    Public Function Insertar_propromo(ByVal idp As String, ByVal cod As String, ByVal can As Integer)
        Dim d As New Dpromo(idp, cod, can)
        Return d.Insertar_propromo(d)
    End Function
    Public Function Update_propromo(ByVal id As String, ByVal idp As Integer, ByVal cod As String, ByVal can As Integer)
        ' CInt throws for non-numeric id text and rounds fractions to even, so "12" becomes 12 and
        ' "2.5" becomes 2. idp goes the other way through CStr.
        Dim d As New Dpromo(CInt(id), CStr(idp), cod, can)
        Return d.Update_propromo(d)
    End Function
    Public Function Del_promo(ByVal art As String)
        Dim d As New Dpromo(art)
        Return d.Del_promo(d)
    End Function
    Public Function Delete_propromo(ByVal art As String)
        Dim d As New Dpromo(art)
        Return d.Delete_propromo(d)
    End Function
End Class
