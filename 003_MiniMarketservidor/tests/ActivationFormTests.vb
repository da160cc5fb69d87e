Imports System.Security.Cryptography
Imports System.Text
Imports MiniMarket_servidor

Public Class ActivationFormTests

    ' A token of the right form for this PC, signed by a key that is not the maker's.
    Private Shared Function TokenFirmadoPorOtraClave() As String
        Dim payload As Byte() = Encoding.UTF8.GetBytes("{""hwid"":""" & Dlicencia.ObtenerHardwareID() & """,""cliente"":""Prueba"",""vence"":""2099-12-31"",""lic"":9}")
        Using rsa As RSA = RSA.Create()
            Dim firma As Byte() = rsa.SignData(payload, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
            Dim json As String = "{""payload"":""" & Convert.ToBase64String(payload) & """,""signature"":""" & Convert.ToBase64String(firma) & """}"
            Return Convert.ToBase64String(Encoding.UTF8.GetBytes(json))
        End Using
    End Function

    <Fact>
    Public Sub MuestraElIdDeHardwareYRechazaCodigosVaciosONoFirmados()
        Dialogos.Vigilar()
        Using f As New ActivationForm()
            f.Show()
            Assert.Matches("^[0-9A-F]{4}(-[0-9A-F]{4}){3}-\d+$", f.TxtHwid.Text)

            f.TxtCode.Text = "   "
            f.BtnActivate.PerformClick()
            Assert.Contains("pegue el código", Dialogos.Ultimo())

            f.TxtCode.Text = TokenFirmadoPorOtraClave()
            f.BtnActivate.PerformClick()
            Assert.Contains("Código de activación inválido", Dialogos.Ultimo())
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
        End Using
    End Sub
End Class
