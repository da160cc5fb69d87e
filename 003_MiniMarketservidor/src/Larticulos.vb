' Turns loose article values into a Darticulos object and hands that object to the Darticulos
' method with the same name, returning whatever that method returns. No state is kept between
' calls, and each function builds a fresh Darticulos. The functions declare no return type, so
' callers receive an Object and must cast it.
Imports MySql.Data.MySqlClient

Public Class Larticulos
    'insert_articulos
    Public Function Insertar_art(art As String, des As String, pro As Integer, cosp As Double, cp As Integer, cos As Double, mar As Integer, pvp As Double, stk As Double, min As Integer, ini As Integer, avi As Integer, fam As Integer)
        Dim d As New Darticulos(art, des, pro, cosp, cp, cos, mar, pvp, stk, min, ini, avi, fam)
        Return d.Insertar_art(d)
    End Function
    'update_articulos
    Public Function Update_art(art As String, des As String, pro As Integer, cosp As Double, cp As Integer, cos As Double, mar As Integer, pvp As Double, stk As Double, min As Integer, ini As Integer, avi As Integer, fam As Integer)
        Dim d As New Darticulos(art, des, pro, cosp, cp, cos, mar, pvp, stk, min, ini, avi, fam)
        Return d.Update_art(d)
    End Function

    'buscar_articulo
    Public Function Busca_art(art As String)
        Dim d As New Darticulos(art)
        Return d.Busca_art(d)
    End Function
    ''' <summary>
    ''' Only the article code and a stock quantity are passed, so the two-argument Darticulos
    ''' constructor is used; how stock is reduced is decided inside Darticulos.Update_artstkmen.
    ''' </summary>
    Public Function Update_artstkmen(art As String, stk As Double)
        Dim d As New Darticulos(art, stk)
        Return d.Update_artstkmen(d)
    End Function
    Public Function Update_artstkmas(art As String, cosp As Double, cp As Integer, cos As Double, pvp As Double, stk As Double)
        Dim d As New Darticulos(art, cosp, cp, cos, pvp, stk)
        Return d.Update_artstkmas(d)
    End Function
End Class
