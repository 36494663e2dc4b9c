''' <summary>
''' Menu strip whose background is a vertical gradient between two colours. Setting either colour
''' invalidates the control, so the Paint handler below redraws it with the new pair.
''' </summary>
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
            ' Invalidate only queues a repaint, while VSBoton1 uses Refresh to paint at once.
            Me.Invalidate()
        End Set
    End Property

    Public Property ColorOscuro As Color
        Get
            Return _ColorOscuro
        End Get
        Set(ByVal value As Color)
            _ColorOscuro = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Fills the whole control with a vertical gradient from ColorClaro to ColorOscuro. An error
    ''' is shown in a modal box and is not rethrown.
    ''' </summary>
    Private Sub VSMenuStrip_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            ' A zero width or height gives an empty rectangle, which makes the brush constructor
            ' throw and ends in the Catch.
            Dim R As New Rectangle(0, 0, Me.Width, Me.Height)
            ' Using disposes the brush after each paint.
            Using SB As New Drawing2D.LinearGradientBrush(R, _ColorClaro, _ColorOscuro, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(SB, R)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Excepción")
        End Try


    End Sub


End Class
