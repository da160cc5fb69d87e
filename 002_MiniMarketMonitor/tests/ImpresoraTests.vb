Public Class ImpresoraTests
    Inherits Prueba

    <Fact>
    Public Sub LaImpresoraGuardadaVuelveAlIniciarLaTerminal()
        Assert.True(New startc().inicio(Nothing))
        Assert.Equal(0, Loginp.imp)
        For Each eleccion In {2, 0, 1}
            Assert.True(CBool(New Llicencia().setup(eleccion, If(eleccion = 0, "no", "PDF"))))
            Loginp.imp = -1
            Assert.True(New startc().inicio(Nothing))
            Assert.Equal(eleccion, Loginp.imp)
        Next
    End Sub
End Class
