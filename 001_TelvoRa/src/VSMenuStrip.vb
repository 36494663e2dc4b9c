Public Class VSMenuStrip
    Inherits MenuStrip
    Private _ColorClaro As Color = Color.FromArgb(195, 218, 249)
    Private _ColorOscuro As Color = Color.FromArgb(158, 190, 245)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.ForeColor = Color.Black
    End Sub

    Public Property ColorClaro As Color
        Get
            Return _ColorClaro
        End Get
        Set(ByVal value As Color)
            _ColorClaro = value
        End Set
    End Property

    Public Property ColorOscuro As Color
        Get
            Return _ColorOscuro
        End Get
        Set(ByVal value As Color)
            _ColorOscuro = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the whole control with a fixed opaque colour, the same as the ColorClaro default. An
    ''' error is shown in a modal box and is not rethrown.
    ''' </summary>
    Private Sub VSMenuStrip_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            Dim R As New Rectangle(0, 0, Me.Width, Me.Height)
            Dim SB As New SolidBrush(Color.FromArgb(195, 218, 249))
            e.Graphics.FillRectangle(SB, R)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Excepción")
        End Try


    End Sub


End Class
