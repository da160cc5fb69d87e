''' <summary>
''' Thin pass-through classes. Each method packs its arguments into a new Darticulos, Dbotones or
''' Dcierre through the matching constructor overload. It then calls the method of the same name on
''' that object, passes the object to itself, and returns whatever that call returns. No method
''' declares a return type, so results come back as Object and the caller must convert them. Nothing
''' is checked or transformed here, so argument order must match the constructor overloads exactly.
''' </summary>
Public Class Larticulos
    Public Sub New()

    End Sub
    Public Function Insertar_art(art As String, des As String, pro As Integer, cosp As Double, cp As Integer, cos As Double, mar As Integer, pvp As Double, stk As Double, min As Integer, ini As Integer, avi As Integer, fam As Integer)
        Dim daa As New Darticulos(art, des, pro, cosp, cp, cos, mar, pvp, stk, min, ini, avi, fam)
        Return daa.Insertar_art(daa)
    End Function
    Public Function Update_art(art As String, des As String, pro As Integer, cosp As Double, cp As Integer, cos As Double, mar As Integer, pvp As Double, stk As Double, min As Integer, ini As Integer, avi As Integer, fam As Integer)
        Dim daa As New Darticulos(art, des, pro, cosp, cp, cos, mar, pvp, stk, min, ini, avi, fam)
        Return daa.Update_art(daa)
    End Function
    Public Function Busca_art(art As String)
        Dim daa As New Darticulos(art)
        Return daa.Busca_art(daa)
    End Function
    ''' <summary>
    ''' Only the article code and the stock value are passed, through the two-argument Darticulos
    ''' overload.
    ''' </summary>
    Public Function Update_artstkmen(art As String, stk As Double)
        Dim daa As New Darticulos(art, stk)
        Return daa.Update_artstkmen(daa)
    End Function
    Public Function Update_artstkmas(art As String, cosp As Double, cp As Integer, cos As Double, pvp As Double, stk As Double)
        Dim daa As New Darticulos(art, cosp, cp, cos, pvp, stk)
        Return daa.Update_artstkmas(daa)
    End Function
End Class
Public Class Lbotones
    Public Sub New()

    End Sub
    Public Function Update_bot1(txt As String, cod As String, des As String, neg As Integer)
        Dim dah As New Dbotones(txt, cod, des, neg)
        Return dah.Update_bot1(dah)
    End Function
    Public Function Update_bot2(txt As String, cod As String, des As String, neg As Integer)
        Dim dah As New Dbotones(txt, cod, des, neg)
        Return dah.Update_bot2(dah)
    End Function
    ''' <summary>
    ''' Builds Dbotones from the id alone, through its single-integer overload.
    ''' </summary>
    Public Function Selec_bot(id As Integer)
        Dim dah As New Dbotones(id)
        Return dah.Selec_bot(dah)
    End Function
End Class
Public Class Lcierre
    Public Sub New()

    End Sub
    Public Function Insertar_caja(tot As Double, msg As String)
        Dim dcm As New Dcierre(tot, msg)
        Return dcm.Insertar_caja(dcm)
    End Function
    ''' <summary>
    ''' Uses the parameterless Dcierre constructor, so Update_log receives no values from the
    ''' caller.
    ''' </summary>
    Public Function Update_log()
        Dim dcm As New Dcierre()
        Return dcm.Update_log(dcm)
    End Function

End Class
