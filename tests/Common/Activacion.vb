''' <summary>
''' Answers the expired-trial notice as a user does: Aviso's button, the given code in
''' ActivationForm's box and Activate, then Cancel once the answer to the code was shown.
''' </summary>
Public Class Activacion
    Implements IDisposable

    Private WithEvents reloj As New Timer With {.Interval = 100}
    Private ReadOnly codigo As String
    Private enviado, respondido As Boolean
    ''' <summary>The reason Aviso showed.</summary>
    Public AvisoTexto As String

    Public Sub New(codigo As String)
        Me.codigo = codigo
        reloj.Start()
    End Sub

    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        Dim act As ActivationForm = Esperas.Abierto(Of ActivationForm)()
        Dim av As Aviso = Esperas.Abierto(Of Aviso)()
        If act IsNot Nothing AndAlso act.Visible Then
            If Not enviado Then
                enviado = True
                act.TxtCode.Text = codigo
                act.BeginInvoke(Sub()
                                    act.BtnActivate.PerformClick()
                                    respondido = True
                                End Sub)
            ElseIf respondido Then
                act.BtnCancel.PerformClick()
            End If
        ElseIf av IsNot Nothing AndAlso av.Visible AndAlso AvisoTexto Is Nothing Then
            AvisoTexto = av.Label3.Text
            av.BeginInvoke(Sub() av.Button1.PerformClick())
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Dispose()
    End Sub
End Class
