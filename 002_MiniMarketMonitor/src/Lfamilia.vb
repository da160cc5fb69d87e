''' <summary>
''' Builds a Dfamilia from the arguments, with id only for updates, and returns the result of the
''' same-named Dfamilia method as Object.
''' </summary>
Public Class Lfamilia
    Public Function Insertar_fam(ByVal fam As String, ByVal cont As Integer)
        Dim d As New Dfamilia(fam, cont)
        Return d.Insertar_fam(d)
    End Function
    Public Function Update_fam(ByVal id As Integer, ByVal fam As String, ByVal cont As Integer)
        Dim d As New Dfamilia(id, fam, cont)
        Return d.Update_fam(d)
    End Function
End Class
