''' <summary>
''' Wraps Dfamilia: the insert takes a name and count, the update adds the id, and each returns the
''' data call's result.
''' </summary>
Public Class Lfamilia
    Public Function Insertar_fam(ByVal fam As String, ByVal cont As Integer)
        Dim d As New Dfamilia(fam, cont)
        Insertar_fam = d.Insertar_fam(d)
    End Function
    Public Function Update_fam(ByVal id As Integer, ByVal fam As String, ByVal cont As Integer)
        Dim d As New Dfamilia(id, fam, cont)
        Update_fam = d.Update_fam(d)
    End Function
End Class
