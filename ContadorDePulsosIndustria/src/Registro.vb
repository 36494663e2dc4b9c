Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Public Class registro

#Region "Propiedades"
    ''' <summary>
    ''' Starts as a fresh instance; registro_Load replaces it with the object read from vscom.bin in
    ''' the Documents folder, and aceptar_Click stores the accepted key in it and writes it back to
    ''' that file.
    ''' </summary>
    Dim myLoan As New VSClassComercial
#End Region

    ''' <summary>
    ''' The Win32 call fills VolumeSerialNumber through the ByRef argument; GetVolumeSerial never
    ''' checks the returned value.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32.dll" Alias _
    "GetVolumeInformation" _
     (ByVal PathName As String, _
      ByVal VolumeNameBuffer As System.Text.StringBuilder, _
      ByVal VolumeNameSize As Integer, _
      ByRef VolumeSerialNumber As Integer, _
      ByRef MaximumComponentLength As Integer, _
      ByRef FileSystemFlags As Integer, _
      ByVal FileSystemNameBuffer As System.Text.StringBuilder, _
      ByVal FileSystemNameSize As Integer) _
      As Long


    ''' <summary>
    ''' Takes a bare drive letter and turns it into a root path, so "C" becomes "C:\". It returns
    ''' the serial as signed decimal text. Because the serial is an Integer, a high serial comes
    ''' back negative with a leading "-".
    ''' </summary>
    Friend Function GetVolumeSerial(ByVal strDriveLetter As String) As String
        Dim serNum As Integer = Nothing
        Dim maxCompLen As Integer = Nothing
        Dim VolLabel As System.Text.StringBuilder = New System.Text.StringBuilder(256)         ' Label
        Dim VolFlags As Integer = New Integer
        Dim FSName As System.Text.StringBuilder = New System.Text.StringBuilder(256)           ' File System Name
        Dim ret As Long

        strDriveLetter += ":\"

        ret = GetVolumeInformation(strDriveLetter, VolLabel, _
            VolLabel.Capacity, _
            serNum, _
            maxCompLen, _
            VolFlags, _
            FSName, _
            FSName.Capacity)

        Return (Convert.ToString(serNum))
    End Function

    ''' <summary>
    ''' Loads or creates the saved object, then builds the machine ID shown in IDNumber from the
    ''' first fixed drive.
    ''' </summary>
    Private Sub registro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The Tormetor\Contador folder must already exist; File.Create throws otherwise, and
            ' the Catch below shows the message.
            If (File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Tormetor\Contador\vscom.bin")) Then
                Dim stReadFileStream As Stream = File.OpenRead(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Tormetor\Contador\vscom.bin")
                Dim binReadFileFormatter As BinaryFormatter = New BinaryFormatter()
                myLoan = CType(binReadFileFormatter.Deserialize(stReadFileStream), VSClassComercial)
                stReadFileStream.Close()
            Else
                Dim stWriteFileStream As Stream = File.Create(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Tormetor\Contador\vscom.bin")
                Dim binWriteFileFormatter As BinaryFormatter = New BinaryFormatter()
                binWriteFileFormatter.Serialize(stWriteFileStream, myLoan)
                stWriteFileStream.Close()
                Me.Dispose()
            End If

            Dim StdscrvField, StIDField1, StIDField2, StIDField3 As String
            StdscrvField = ""
            Dim strDrives() As String = System.Environment.GetLogicalDrives()
            Dim i As Integer
            ' Only the first drive of type Fixed is used, because Exit For stops the loop there.
            ' With no fixed drive, IDNumber keeps its designer text.
            For i = 0 To My.Computer.FileSystem.Drives.Count - 1
                If (My.Computer.FileSystem.Drives.Item(i).DriveType = IO.DriveType.Fixed) Then
                    ' Strips ":\" from the root name so GetVolumeSerial can add it back.
                    StdscrvField = Replace(My.Computer.FileSystem.Drives.Item(i).RootDirectory.Name, ":\", "")

                    ' The ID is the first five characters of the serial, then the last five digits
                    ' of the drive size in bytes, then the last five characters of the serial. For
                    ' example, serial "1234567890" and size 500107862016 give "123456201667890". A
                    ' serial shorter than five characters makes the ID shorter and shifts the
                    ' slices in aceptar_Click.
                    StIDField1 = Microsoft.VisualBasic.Left(GetVolumeSerial(StdscrvField), 5)
                    StIDField2 = Microsoft.VisualBasic.Right(My.Computer.FileSystem.Drives.Item(i).TotalSize, 5)
                    StIDField3 = Microsoft.VisualBasic.Right(GetVolumeSerial(StdscrvField), 5)

                    IDNumber.Text = UCase(StIDField1 & StIDField2 & StIDField3)

                    Exit For
                Else
                    'continue loop
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelar.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Each key box moves focus to the next one after five characters, and the fifth box moves
    ''' focus to the accept button.
    ''' </summary>
    Private Sub Linea1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Linea1.TextChanged
        If Len(Linea1.Text) = 5 Then Linea2.Select()
    End Sub
    Private Sub Linea2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Linea2.TextChanged
        If Len(Linea2.Text) = 5 Then Linea3.Select()
    End Sub
    Private Sub Linea3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Linea3.TextChanged
        If Len(Linea3.Text) = 5 Then Linea4.Select()
    End Sub
    Private Sub Linea4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Linea4.TextChanged
        If Len(Linea4.Text) = 5 Then Linea5.Select()
    End Sub
    Private Sub Linea5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Linea5.TextChanged
        If Len(Linea5.Text) = 5 Then aceptar.Select()
    End Sub

    ''' <summary>
    ''' Builds the expected key. Row 0 holds the last two characters of each input, row 1 the first
    ''' two, and row 2 the third character. Each cell is multiplied by its weight and replaced by
    ''' the leading digits of the product.
    ''' </summary>
    Private Function Solver(ByVal StID1 As String, ByVal StID2 As String, ByVal StID3 As String, ByVal StID4 As String, ByVal StID5 As String) As String
        Dim Matriz(2, 4) As Object
        Matriz(0, 0) = Microsoft.VisualBasic.Right(StID1, 2)
        Matriz(0, 1) = Microsoft.VisualBasic.Right(StID2, 2)
        Matriz(0, 2) = Microsoft.VisualBasic.Right(StID3, 2)
        Matriz(0, 3) = Microsoft.VisualBasic.Right(StID4, 2)
        Matriz(0, 4) = Microsoft.VisualBasic.Right(StID5, 2)

        Matriz(1, 0) = Microsoft.VisualBasic.Left(StID1, 2)
        Matriz(1, 1) = Microsoft.VisualBasic.Left(StID2, 2)
        Matriz(1, 2) = Microsoft.VisualBasic.Left(StID3, 2)
        Matriz(1, 3) = Microsoft.VisualBasic.Left(StID4, 2)
        Matriz(1, 4) = Microsoft.VisualBasic.Left(StID5, 2)

        Matriz(2, 0) = Mid(StID1, 3, 1)
        Matriz(2, 1) = Mid(StID2, 3, 1)
        Matriz(2, 2) = Mid(StID3, 3, 1)
        Matriz(2, 3) = Mid(StID4, 3, 1)
        Matriz(2, 4) = Mid(StID5, 3, 1)

        ' Left keeps the high digits of the product. For example, "45" * 9 = 405 gives "40". A
        ' product below 10 yields one digit, such as "05" * 1 = 5 giving "5", so a key group can
        ' have fewer than five characters.
        Matriz(0, 0) = Microsoft.VisualBasic.Left(CStr(Matriz(0, 0) * 9), 2)
        Matriz(0, 1) = Microsoft.VisualBasic.Left(CStr(Matriz(0, 1) * 8), 2)
        Matriz(0, 2) = Microsoft.VisualBasic.Left(CStr(Matriz(0, 2) * 7), 2)
        Matriz(0, 3) = Microsoft.VisualBasic.Left(CStr(Matriz(0, 3) * 6), 2)
        Matriz(0, 4) = Microsoft.VisualBasic.Left(CStr(Matriz(0, 4) * 5), 2)

        Matriz(1, 0) = Microsoft.VisualBasic.Left(CStr(Matriz(1, 0) * 4), 2)
        Matriz(1, 1) = Microsoft.VisualBasic.Left(CStr(Matriz(1, 1) * 3), 2)
        Matriz(1, 2) = Microsoft.VisualBasic.Left(CStr(Matriz(1, 2) * 2), 2)
        Matriz(1, 3) = Microsoft.VisualBasic.Left(CStr(Matriz(1, 3) * 1), 2)
        Matriz(1, 4) = Microsoft.VisualBasic.Left(CStr(Matriz(1, 4) * 9), 2)

        Matriz(2, 0) = Microsoft.VisualBasic.Left(CStr(Matriz(2, 0) * 8), 1)
        Matriz(2, 1) = Microsoft.VisualBasic.Left(CStr(Matriz(2, 1) * 7), 1)
        Matriz(2, 2) = Microsoft.VisualBasic.Left(CStr(Matriz(2, 2) * 6), 1)
        Matriz(2, 3) = Microsoft.VisualBasic.Left(CStr(Matriz(2, 3) * 5), 1)
        Matriz(2, 4) = Microsoft.VisualBasic.Left(CStr(Matriz(2, 4) * 4), 1)

        ' Group k joins row 0 of column k with row 1 of a swapped column (1, 0, 3, 2, 4) and row 2
        ' of column k. The five groups are separated by "-".
        Solver = Matriz(0, 0) & Matriz(1, 1) & Matriz(2, 0) & "-" & Matriz(0, 1) & Matriz(1, 0) & Matriz(2, 1) & "-" & Matriz(0, 2) & Matriz(1, 3) & Matriz(2, 2) & "-" & Matriz(0, 3) & Matriz(1, 2) & Matriz(2, 3) & "-" & Matriz(0, 4) & Matriz(1, 4) & Matriz(2, 4)
    End Function

    Private Sub aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aceptar.Click
        Try
            ' Splits the 15-character ID from registro_Load into three five-character fields. CInt
            ' throws on non-numeric text, and the Catch reports it.
            Dim StID1 As String = Mid(IDNumber.Text, 1, 5)
            Dim StID2 As String = Mid(IDNumber.Text, 6, 5)
            Dim StID3 As String = Mid(IDNumber.Text, 11, 5)
            ' The derived fields keep only the first five digits of a sum. For example, 12345 +
            ' 62016 = 74361, while 99999 + 1 = 100000 is cut to "10000".
            Dim StID4 As String = Microsoft.VisualBasic.Left(CStr(CInt(StID1) + CInt(StID2)), 5)
            Dim StID5 As String = Microsoft.VisualBasic.Left(CStr(CInt(StID2) + CInt(StID3)), 5)
            Dim StLicencia As String = Solver(StID1, StID2, StID3, StID4, StID5)
            ' The typed boxes, joined with "-", must equal the computed key exactly, including any
            ' short groups.
            If (Linea1.Text & "-" & Linea2.Text & "-" & Linea3.Text & "-" & Linea4.Text & "-" & Linea5.Text = StLicencia) Then
                myLoan.StCodigoRegistro = StLicencia
                ' Overwrites vscom.bin so the stored StCodigoRegistro survives the next start.
                Dim stWriteFileStream As Stream = File.Create(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Tormetor\Contador\vscom.bin")
                Dim binWriteFileFormatter As BinaryFormatter = New BinaryFormatter()
                binWriteFileFormatter.Serialize(stWriteFileStream, myLoan)
                stWriteFileStream.Close()
                Me.Close()
            Else
                MsgBox("Lo siento pero el registro es incorrecto. Vuelva a intentarlo nuevamente.", MsgBoxStyle.Critical, "Clave incorrecta")
                ' A single wrong key ends the whole application instead of allowing another
                ' attempt.
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

End Class
