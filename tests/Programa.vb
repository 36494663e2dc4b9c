''' <summary>
''' The program started as a user starts it, in a process of its own on the test's display,
''' driven with xdotool: for the steps that end the program.
''' </summary>
Friend Class Programa
    Implements IDisposable

    Private Proceso As Process

    ''' <summary>Casa, when given, is the user's home folder for this start.</summary>
    Public Sub New(Optional ByVal Casa As String = Nothing)
        Dim Inicio As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ContadorDePulsosIndustria.exe") & """") With {.UseShellExecute = False, .WorkingDirectory = IO.Path.GetTempPath()}
        If Casa IsNot Nothing Then Inicio.EnvironmentVariables("HOME") = Casa
        Proceso = Process.Start(Inicio)
        Esperar("Acceso del Usuario")
    End Sub

    Private Function Xdo(ByVal Argumentos As String) As String
        Dim p = Process.Start(New ProcessStartInfo("xdotool", Argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim Salida = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return Salida.Trim()
    End Function

    ''' <summary>The X window whose name is Nombre, once it is there.</summary>
    Public Function Esperar(ByVal Nombre As String) As String
        Dim Limite = Now.AddSeconds(30)
        Do
            Dim w = Xdo("search --name ""^" & Nombre & "$""")
            If w <> "" Then Pausa(0.5) : Return w.Split(ControlChars.Lf)(0)
            Assert.True(Now < Limite, Nombre & " no apareció")
            Threading.Thread.Sleep(200)
        Loop
    End Function

    Public Sub Clic(ByVal Nombre As String)
        Xdo("mousemove --window " & Esperar(Nombre) & " 10 10 click 1")
    End Sub

    Public Sub Teclear(ByVal Texto As String)
        Xdo("type --delay 60 " & Texto)
    End Sub

    Public Sub Tecla(ByVal Nombre As String)
        Xdo("key " & Nombre)
    End Sub

    Public Function Termino(Optional ByVal Segundos As Integer = 10) As Boolean
        Return Proceso.WaitForExit(Segundos * 1000)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Proceso.HasExited Then Proceso.Kill()
    End Sub
End Class
