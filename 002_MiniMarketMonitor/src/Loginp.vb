''' <summary>
''' These fields are shared by the whole process and start at their defaults: 0, Nothing or
''' Date.MinValue.
''' </summary>
Module Loginp
    ''' <summary>
    ''' An As clause types every untyped name before it, so Id_ord through Id_pedpnt are Integer.
    ''' </summary>
    Public Dolar As Double, Id_ord, Id_ped, Id_ordpnt, Id_pedpnt As Integer, totalven As Double, blz, pre As Integer
    ''' <summary>
    ''' Likewise nivel, id and lic are Integer, not String.
    ''' </summary>
    Public nombre As String, nivel, id, lic As Integer, pin As String, ver As String, ser As String
    Public fin As Integer, ini As Integer, vence As Date, imp, ema As Integer, nimp As String, logo As String, ok, hab As Integer
    Public pathfot As String, server, serverok, iniok As Integer, equipo As String, ultar As Integer, cpuid As String, fechalog As Date, horalog As Date, Val As Integer
    Public bt1 As String, bt2 As String, bt1t As String, bt2t As String, pathbd As String, caja As Double
    ' pin en token de autenticacion de mercadopago - modo integrado
    Public token, userid, clientsecret As String, modo As Integer, tmodo As String, idcaja As Integer, storeid, externalid, mpcaja, qrlink, postid As String
    ' pin use para firma de factura electronica arca
    Public xml As String, cert As String, pass As String, serv As String, atoken As String, sign As String, exp As Date
    ' 6 terminos de gencript son usados para codificar numeros
    Public uni, temp, puesto, ciu, cp, ult As String, pro As Integer, art As String
    ' para impresora etiquetera
    Public dtp As DataTable
    ' para notificaciones por mail
    Public email As String, cuit As Long, pven As Integer, cbte As Integer, idv As Integer, emp As String
    ' para el correo gmail
    Public gpass As String, gurl As String, gmod As String, ginst1 As String


End Module
