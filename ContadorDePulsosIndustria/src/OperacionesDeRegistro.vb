' Stores and reads values under the current user's registry hive. CrearRegistro creates the subkey
' if needed before writing, GuardarRegistro writes only into an existing subkey, and LeerRegistro
' reads one value. Each function shows any exception in a critical message box and returns False
' or Nothing, so callers never see the exception itself.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.IO.Ports

Module OperacionesDeRegistro
    Function CrearRegistro(ByVal StCadena As String, ByVal StRegistro As String, ByVal ObValor As Object) As Boolean
        Try
            Dim keyVelsoft As Microsoft.Win32.RegistryKey
            ' CreateSubKey creates the key, or opens it writable when it is already there.
            keyVelsoft = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(StCadena)
            keyVelsoft.SetValue(StRegistro, ObValor)
            keyVelsoft.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the stored value as an Object. It returns Nothing both when the value name is absent
    ''' under the key and when an exception is caught, so callers cannot tell these cases apart.
    ''' </summary>
    Function LeerRegistro(ByVal StCadena As String, ByVal StRegistro As String) As Object
        Try
            Dim keyVelsoft As Microsoft.Win32.RegistryKey
            Dim ObValor As Object
            ' Opened read-only (False). If StCadena does not exist, OpenSubKey returns Nothing,
            ' the next line throws, and the catch block takes over.
            keyVelsoft = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(StCadena, False)
            ObValor = keyVelsoft.GetValue(StRegistro)
            keyVelsoft.Close()
            Return ObValor
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
            Return Nothing
        End Try
    End Function
    Function GuardarRegistro(ByVal StCadena As String, ByVal StRegistro As String, ByVal ObValor As Object) As Boolean
        Try
            Dim keyVelsoft As Microsoft.Win32.RegistryKey
            ' Unlike CrearRegistro, this opens rather than creates, so the subkey must already
            ' exist. Otherwise OpenSubKey returns Nothing, SetValue throws, and the function shows
            ' the error and returns False.
            keyVelsoft = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(StCadena, True)
            keyVelsoft.SetValue(StRegistro, ObValor)
            keyVelsoft.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
            Return False
        End Try
    End Function
End Module
