Imports System.IO
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text.RegularExpressions.Regex
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Login form that checks this machine's registration before the program continues. On load it
''' restores a saved VSClassComercial object from a binary file in My Documents and decrypts its
''' stored user and password bytes with RC2. On Accept, it builds a 15-character code from the first
''' fixed drive's volume serial and total size. Solver turns that code into a registration string,
''' which is compared with the object's StCodigoRegistro. A match closes the form; otherwise the
''' registro dialog is shown modally first.
''' </summary>
Public Class acceso_usuario
    ''' <summary>
    ''' Starts as a new instance so Accept still has an object to read when vscom.bin is absent;
    ''' Load replaces it when the file exists.
    ''' </summary>
    Dim myLoan As New VSClassComercial
    ''' <summary>
    ''' Win32 volume query; only the ByRef serial number is read back by GetVolumeSerial.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32.dll" Alias "GetVolumeInformation" (ByVal PathName As String, ByVal VolumeNameBuffer As System.Text.StringBuilder, ByVal VolumeNameSize As Integer, ByRef VolumeSerialNumber As Integer, ByRef MaximumComponentLength As Integer, ByRef FileSystemFlags As Integer, ByVal FileSystemNameBuffer As System.Text.StringBuilder, ByVal FileSystemNameSize As Integer) As Long

    ''' <summary>
    ''' Takes a bare drive letter such as "C" and returns the signed Integer serial as a decimal
    ''' string; serNum keeps its initial 0 if the call does not fill it.
    ''' </summary>
    Friend Function GetVolumeSerial(ByVal strDriveLetter As String) As String
        Dim serNum As Integer = 0
        Dim maxCompLen As Integer = 0
        Dim VolLabel As System.Text.StringBuilder = New System.Text.StringBuilder(256)
        Dim VolFlags As Integer = 0
        Dim FSName As System.Text.StringBuilder = New System.Text.StringBuilder(256)
        Dim retVal As Long
        ' GetVolumeInformation expects a root path, so "C" becomes "C:\".
        strDriveLetter += ":\"

        retVal = GetVolumeInformation(strDriveLetter, VolLabel, VolLabel.Capacity, serNum, maxCompLen, VolFlags, FSName, FSName.Capacity)

        Return Convert.ToString(serNum)
    End Function
    Private Sub acceso_usuario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rc2 As New RC2CryptoServiceProvider()
        Dim encoding As New ASCIIEncoding()

        ' Without this file, myLoan keeps its default fields, so key, IV and the encrypted arrays
        ' below come from the fresh instance.
        If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\Tormetor\Contador\vscom.bin") Then
            Dim ss As Stream = File.OpenRead(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\Tormetor\Contador\vscom.bin")
            Dim bf As New BinaryFormatter()
            myLoan = DirectCast(bf.Deserialize(ss), VSClassComercial)
            ss.Close()
        End If
        'acceder al arreglo en la posición especificada y manipularlo


        Dim key As Byte() = myLoan.llave
        ' RC2 key and IV come from the deserialized object, so the file must hold the same pair
        ' used to encrypt usuario1 and clave1.
        Dim IV As Byte() = myLoan.vector
        Dim MyEncryptedUser As Byte() = myLoan.usuario1
        Dim MyEncryptedPass As Byte() = myLoan.clave1

        ' Create decryptor object. 
        Dim decryptor As ICryptoTransform = rc2.CreateDecryptor(key, IV)

        ' Create memory stream object with encrypted data.
        Dim usuariomemoryStream As MemoryStream = New MemoryStream(MyEncryptedUser)

        ' Create crypto stream to decrypt 
        Dim usuariocryptoStream As CryptoStream = New CryptoStream(usuariomemoryStream, decryptor, CryptoStreamMode.Read)

        ' Create memory stream object with encrypted data.
        Dim passmemoryStream As MemoryStream = New MemoryStream(MyEncryptedPass)

        ' Create crypto stream to decrypt 
        Dim passcryptoStream As CryptoStream = New CryptoStream(passmemoryStream, decryptor, CryptoStreamMode.Read)

        'Get decrypted data from crypto stream.
        Dim decrypteduser((MyEncryptedUser.Length)) As Byte
        ' VB array bounds are upper indices, so each buffer has Length + 1 elements.
        Dim decryptedpass((MyEncryptedPass.Length)) As Byte

        ' A single Read call fills the buffers; nothing later in this sub reads decrypteduser or
        ' decryptedpass.
        usuariocryptoStream.Read(decrypteduser, 0, decrypteduser.Length)
        passcryptoStream.Read(decryptedpass, 0, decryptedpass.Length)
    End Sub
    Private Sub cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelar.Click
        Application.Exit()
    End Sub
    
    Private Sub aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aceptar.Click
        Try
            Dim decryptor As ICryptoTransform
            ' Create a new CspParamaters object to specify a key container.
            Dim rc2 As New RC2CryptoServiceProvider()
            Dim encoding As New ASCIIEncoding()
            'Inicio Autenticador
            Dim StCodigoSeguro As String = ""
            Dim StMitadEntera As String = ""
            Dim StMitadDecimal As String = ""
            Dim StReferente As String = ""
            'Inicio Liberador
            Dim StID1, StID2, StID3, StID4, StID5 As String

            'Inicio Liberador
            'Autenticador
            Dim key As Byte() = Nothing
            Dim IV As Byte() = Nothing
            Dim MyEncryptedUser As Byte() = Nothing
            Dim MyEncryptedPass As Byte() = Nothing

            key = myLoan.llave
            IV = myLoan.vector
            decryptor = rc2.CreateDecryptor(key, IV)

            StCodigoSeguro = CodeCalc()
            ' Splits the machine code into three 5-character chunks, e.g. "123456789012345" gives
            ' "12345", "67890", "12345".
            StID1 = Mid$(StCodigoSeguro, 1, 5)
            StID2 = Mid$(StCodigoSeguro, 6, 5)
            StID3 = Mid$(StCodigoSeguro, 11, 5)
            ' Sums of neighbouring chunks, truncated to 5 characters; 12345 + 67890 = 80235 for
            ' both ID4 and ID5 in the example. A chunk that is not numeric makes CInt throw, which
            ' lands in the Catch below.
            StID4 = Strings.Left(CStr(CInt(StID1) + CInt(StID2)), 5)
            StID5 = Strings.Left(CStr(CInt(StID2) + CInt(StID3)), 5)

            ' The registration is accepted only when the stored code exactly equals the string
            ' derived from this machine's disk.
            If myLoan.StCodigoRegistro = Solver(StID1, StID2, StID3, StID4, StID5) Then
                Close()
            Else
                Dim newregistro As New registro
                newregistro.ShowDialog()
                ' The login closes whether or not the registration dialog succeeded.
                Close()
            End If
        Catch ex As Exception
            ' Any failure, including a Nothing result from CodeCalc, shows the message and stack
            ' trace and ends the application.
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Error")
            Application.Exit()
        End Try
    End Sub
    Private Function Solver(ByVal StID1 As String, ByVal StID2 As String, ByVal StID3 As String, ByVal StID4 As String, ByVal StID5 As String) As String
        ' Untyped elements are Object, so the string digits below are multiplied through
        ' late-bound numeric conversion.
        Dim MyMatriz(2, 4)
        Dim MyPalabra As String

        ' Row 0 holds each ID's last two characters, row 1 its first two, row 2 its third
        ' character.
        MyMatriz(0, 0) = Strings.Right(StID1, 2)
        MyMatriz(0, 1) = Strings.Right(StID2, 2)
        MyMatriz(0, 2) = Strings.Right(StID3, 2)
        MyMatriz(0, 3) = Strings.Right(StID4, 2)
        MyMatriz(0, 4) = Strings.Right(StID5, 2)

        MyMatriz(1, 0) = Strings.Left(StID1, 2)
        MyMatriz(1, 1) = Strings.Left(StID2, 2)
        MyMatriz(1, 2) = Strings.Left(StID3, 2)
        MyMatriz(1, 3) = Strings.Left(StID4, 2)
        MyMatriz(1, 4) = Strings.Left(StID5, 2)

        MyMatriz(2, 0) = Mid$(StID1, 3, 1)
        MyMatriz(2, 1) = Mid$(StID2, 3, 1)
        MyMatriz(2, 2) = Mid$(StID3, 3, 1)
        MyMatriz(2, 3) = Mid$(StID4, 3, 1)
        MyMatriz(2, 4) = Mid$(StID5, 3, 1)

        ' Each piece is multiplied by a fixed weight and only its leading digits are kept, e.g.
        ' "45" * 9 = 405 gives "40". A one-digit product such as "00" * 9 = 0 keeps a single
        ' digit, shortening its group.
        MyMatriz(0, 0) = Strings.Left(MyMatriz(0, 0) * 9, 2)
        MyMatriz(0, 1) = Strings.Left(MyMatriz(0, 1) * 8, 2)
        MyMatriz(0, 2) = Strings.Left(MyMatriz(0, 2) * 7, 2)
        MyMatriz(0, 3) = Strings.Left(MyMatriz(0, 3) * 6, 2)
        MyMatriz(0, 4) = Strings.Left(MyMatriz(0, 4) * 5, 2)

        MyMatriz(1, 0) = Strings.Left(MyMatriz(1, 0) * 4, 2)
        MyMatriz(1, 1) = Strings.Left(MyMatriz(1, 1) * 3, 2)
        MyMatriz(1, 2) = Strings.Left(MyMatriz(1, 2) * 2, 2)
        MyMatriz(1, 3) = Strings.Left(MyMatriz(1, 3) * 1, 2)
        MyMatriz(1, 4) = Strings.Left(MyMatriz(1, 4) * 9, 2)

        MyMatriz(2, 0) = Strings.Left(MyMatriz(2, 0) * 8, 1)
        MyMatriz(2, 1) = Strings.Left(MyMatriz(2, 1) * 7, 1)
        MyMatriz(2, 2) = Strings.Left(MyMatriz(2, 2) * 6, 1)
        MyMatriz(2, 3) = Strings.Left(MyMatriz(2, 3) * 5, 1)
        MyMatriz(2, 4) = Strings.Left(MyMatriz(2, 4) * 4, 1)

        ' Five dash-separated groups, each made of row 0 and row 2 from the same column plus a row
        ' 1 value from a swapped column (1,0,3,2,4). With IDs 12345 and 67890, the first two
        ' groups are "40202" and "72485".
        MyPalabra = MyMatriz(0, 0) & MyMatriz(1, 1) & MyMatriz(2, 0) & "-" & MyMatriz(0, 1) & MyMatriz(1, 0) & MyMatriz(2, 1) & "-" & MyMatriz(0, 2) & MyMatriz(1, 3) & MyMatriz(2, 2) & "-" & MyMatriz(0, 3) & MyMatriz(1, 2) & MyMatriz(2, 3) & "-" & MyMatriz(0, 4) & MyMatriz(1, 4) & MyMatriz(2, 4)
        Return MyPalabra

    End Function
    ''' <summary>
    ''' Only the first drive reported as Fixed is used; the loop exits after it.
    ''' </summary>
    Private Function CodeCalc() As String
        Try
            Dim StDiscoDur As String = ""
            Dim StEspacioDur As String = ""
            Dim StIdenDur As String = ""
            Dim StDiscoEstado As String = ""
            Dim x() As String = Environment.GetLogicalDrives
            Dim i As Integer
            For i = 0 To My.Computer.FileSystem.Drives.Count - 1
                If My.Computer.FileSystem.Drives.Item(i).DriveType = IO.DriveType.Fixed Then
                    StDiscoEstado = Strings.Replace(My.Computer.FileSystem.Drives.Item(i).RootDirectory.Name, ":\", "")
                    ' The serial's first and last five characters frame the last five digits of
                    ' the drive size, so a serial of ten digits or fewer repeats characters
                    ' between the two parts.
                    StDiscoDur = Strings.Left(GetVolumeSerial(StDiscoEstado), 5)
                    StEspacioDur = Strings.Right(My.Computer.FileSystem.Drives.Item(i).TotalSize, 5)
                    StIdenDur = Strings.Right(GetVolumeSerial(StDiscoEstado), 5)
                    Exit For
                End If
            Next i
            Return UCase(StDiscoDur + StEspacioDur + StIdenDur)
        Catch ex As Exception
            ' Any exception while reading drives returns Nothing, which makes the caller's CInt
            ' conversion fail.
            Return Nothing
        End Try

    End Function
End Class
