''' <summary>
''' A serial port for a test, made as the start makes COM1 and COM2: a pseudo-terminal pair by
''' socat, Nombre in the working folder for the program and Otro for the device's side, where
''' the stand-ins of stubs/serial (the sensor, the sign) or the test itself sit.
''' </summary>
Friend Class Puerto
    Implements IDisposable

    Public ReadOnly Nombre As String
    Public ReadOnly Otro As String
    Private Procesos As New List(Of Process)

    Public Sub New(ByVal Nombre As String)
        Me.Nombre = Nombre
        Otro = IO.Path.GetFullPath(Nombre & ".otro")
        Borrar()
        Iniciar("socat", "pty,raw,echo=0,link=" & Nombre & " pty,raw,echo=0,link=" & Otro)
        Assert.True(Esperar(Function() IO.File.Exists(Nombre) AndAlso IO.File.Exists(Otro), 10))
    End Sub

    Private Function Iniciar(ByVal Programa As String, ByVal Argumentos As String) As Process
        Dim p = Process.Start(New ProcessStartInfo(Programa, Argumentos) With {.UseShellExecute = False})
        Procesos.Add(p)
        Return p
    End Function

    Private Shared Function Stub(ByVal Archivo As String) As String
        Return IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/serial", Archivo))
    End Function

    ''' <summary>The sensor stand-in sends N pulses; the window thread works meanwhile.</summary>
    Public Sub Pulsos(ByVal N As Integer)
        Dim p = Iniciar("python3", """" & Stub("sensor.py") & """ " & N & " """ & Otro & """")
        Assert.True(Esperar(Function() p.HasExited, 60))
        Pausa(0.5)
    End Sub

    ''' <summary>Frames written by the test itself, one every 0.2 s.</summary>
    Public Sub Tramas(ByVal ParamArray Tramas()() As Byte)
        Using fs As New IO.FileStream(Otro, IO.FileMode.Open, IO.FileAccess.Write)
            For Each t In Tramas
                fs.Write(t, 0, t.Length)
                fs.Flush()
                Pausa(0.2)
            Next
        End Using
        Pausa(0.5)
    End Sub

    ''' <summary>Starts the sign stand-in on this port; its log is returned.</summary>
    Public Function Letrero() As String
        Dim Log = IO.Path.GetFullPath(Nombre & ".log")
        IO.File.Delete(Log)
        Iniciar("python3", """" & Stub("letrero.py") & """ """ & Otro & """ """ & Log & """")
        Assert.True(Esperar(Function() IO.File.Exists(Log), 10))
        Return Log
    End Function

    ''' <summary>The messages that the sign logged, without their time of day.</summary>
    Public Shared Function Mensajes(ByVal Log As String) As String()
        Using r As New IO.StreamReader(New IO.FileStream(Log, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
            Return r.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Substring(9)).Where(Function(l) l <> "Letrero listo").ToArray()
        End Using
    End Function

    ' Links left by an earlier run would lead to a pty that is gone.
    Private Sub Borrar()
        IO.File.Delete(Nombre)
        IO.File.Delete(Otro)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In Procesos
            If Not p.HasExited Then p.Kill()
        Next
        Borrar()
    End Sub
End Class
