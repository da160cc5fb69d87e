''' <summary>
''' Forwards button updates and lookups to Dbotones: each method builds a Dbotones from its
''' arguments and returns whatever the same-named method returns when passed that object.
''' </summary>
Public Class Lbotones
    Public Function Update_bot1(ByVal txt As String, ByVal cod As String, ByVal des As String, ByVal neg As Integer)
        Dim d As New Dbotones(txt, cod, des, neg)
        Update_bot1 = d.Update_bot1(d)
    End Function
    Public Function Update_bot2(ByVal txt As String, ByVal cod As String, ByVal des As String, ByVal neg As Integer)
        Dim d As New Dbotones(txt, cod, des, neg)
        Update_bot2 = d.Update_bot2(d)
    End Function
    Public Function Selec_bot(ByVal id As Integer)
        Dim d As New Dbotones(id)
        Selec_bot = d.Selec_bot(d)
    End Function

End Class
