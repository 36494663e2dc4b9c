''' <summary>
''' TelvoRa's controls on one MDI form: a VSMenuStrip with Pestañas docked under it, a tab per
''' child window; in the first window a momentary VSBoton1, a toggle VSBoton1 and a VSTextBox.
''' </summary>
Public Class Ejemplo
    Inherits Form

    Private Menu1 As New VSMenuStrip
    Private Pestañas1 As New Pestañas With {.Dock = DockStyle.Top, .Height = 24}

    Public Sub New()
        Text = "Ejemplo de TelvoRa"
        IsMdiContainer = True
        Size = New Size(640, 420)
        Menu1.Items.Add("Ventana nueva", Nothing, AddressOf Nueva_Ventana)
        Controls.Add(Pestañas1)
        Controls.Add(Menu1)
        MainMenuStrip = Menu1
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim Primera As Form = Nueva_Ventana()
        Dim Momentaneo As New VSBoton1 With {.Text = "Momentáneo", .Location = New Point(20, 20)}
        Dim Interruptor As New VSBoton1 With {.Text = "Interruptor", .Location = New Point(150, 20), .ModoClick = VSBoton1.Modo.Interruptor}
        Dim Caja As New VSTextBox With {.Location = New Point(20, 80), .Size = New Size(238, 22)}
        AddHandler Momentaneo.Click, Sub() Primera.Text = "Pulsado a las " & Format(Now, "HH:mm:ss")
        AddHandler Interruptor.Click, Sub() Primera.Text = "Interruptor: " & Interruptor.EstadoActual.ToString()
        Primera.Controls.AddRange(New Control() {Momentaneo, Interruptor, Caja})
        Nueva_Ventana()
        Primera.Activate()
    End Sub

    Private Function Nueva_Ventana() As Form
        Dim f As New Form With {.Text = "Ventana " & (MdiChildren.Length + 1), .MdiParent = Me, .Size = New Size(320, 180)}
        f.Show()
        Return f
    End Function
End Class
