Imports System.Security.Cryptography

''' <summary>
''' The licence record kept in vscom.bin: the RC2 key and IV, the user and password encrypted
''' with them, and the registration code, empty until the registration dialog accepts one.
''' </summary>
<Serializable()> _
Public Class VSClassComercial
    Public llave As Byte()
    Public vector As Byte()
    Public usuario1 As Byte()
    Public clave1 As Byte()
    Public StCodigoRegistro As String = ""

    ''' <summary>
    ''' A new record gets its own key and IV, and an empty user and password encrypted with them,
    ''' one after the other through one encryptor, as acceso_usuario_Load reads them back through
    ''' one decryptor.
    ''' </summary>
    Public Sub New()
        Dim rc2 As New RC2CryptoServiceProvider()
        llave = rc2.Key
        vector = rc2.IV
        Dim cifrador As ICryptoTransform = rc2.CreateEncryptor()
        usuario1 = cifrador.TransformFinalBlock(New Byte() {}, 0, 0)
        clave1 = cifrador.TransformFinalBlock(New Byte() {}, 0, 0)
    End Sub
End Class
