' Stand-in for RSA.ImportFromPem (.NET 5 and later), which net48 and Mono lack: BouncyCastle,
' brought by MySql.Data, parses the PEM public key and the parameters go into the RSA object.
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.OpenSsl

Public Module RsaPem
    <Extension()>
    Public Sub ImportFromPem(rsa As RSA, pem As String)
        Dim clave As RsaKeyParameters = DirectCast(New PemReader(New IO.StringReader(pem)).ReadObject(), RsaKeyParameters)
        rsa.ImportParameters(New RSAParameters With {
            .Modulus = clave.Modulus.ToByteArrayUnsigned(),
            .Exponent = clave.Exponent.ToByteArrayUnsigned()
        })
    End Sub
End Module
