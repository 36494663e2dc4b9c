''' <summary>
''' Draws a button as a rounded outline with a vertical gradient, translucent edge bands, a border
''' and aligned text, choosing the fill, border and text colour from one of three states. The mouse
''' handlers move the state field and call Refresh, and OnPaint reads it back on the next repaint.
''' In Normal mode a press shows the pressed look only while the button is held down. In Bloqueo
''' mode each press toggles between Normal and Click, and that state stays after release. Setting
''' ColorOscuro or SeleccionOscuro also derives the matching border colour, darkened by 64 per
''' channel.
''' </summary>
Public Class VSBoton1
    Inherits Button

    ''' <summary>
    ''' Activo, Inactivo, Liberado and apagado are aliases with the same values as Click or Normal,
    ''' so the state has only three distinct values and each alias matches its base in the Select
    ''' Case statements.
    ''' </summary>
    Enum Estado
        Normal
        Sobre
        Click
        Activo = Click
        Inactivo = Normal
        Liberado = Normal
        apagado = Normal
    End Enum

    ''' <summary>
    ''' Temporizador and Interruptor equal Normal and Bloqueo, so the mouse handlers treat them
    ''' exactly like those two modes.
    ''' </summary>
    Enum Modo
        Normal
        Bloqueo
        Temporizador = Normal
        Interruptor = Bloqueo
    End Enum
    ''' <summary>
    ''' Reused on every paint, so OnPaint must set both of its alignments each time.
    ''' </summary>
    Private sf As New StringFormat
    ''' <summary>
    ''' Written by the mouse handlers and EstadoActual, and read by all three Select Case blocks in
    ''' OnPaint.
    ''' </summary>
    Private EstadoBoton As Estado = Estado.Normal
    Private _ColorClaro As Color = Color.Blue, _ColorOscuro As Color = Color.DarkBlue
    Private _SeleccionClaro As Color = Color.Yellow
    Private _SeleccionOscuro As Color = Color.Orange

    ''' <summary>
    ''' Keeps DarkBlue until ColorOscuro is assigned, because only that setter derives it.
    ''' </summary>
    Private _BordeColor As Color = Color.DarkBlue
    Private _BordeSeleccion As Color = Color.Red

    Private _Modo As Modo = Modo.Normal

    Private _ForeColor2 As Color = Color.Black

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.ForeColor = Color.White
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Try
            ' The outline ends at Width - 1 and Height - 1 so the one-pixel border stays inside
            ' the client area. The four 6-pixel bands along the top, bottom, left and right edges
            ' are later shaded over the fill.
            Dim Ruta As System.Drawing.Drawing2D.GraphicsPath = CuadradoRedondo(3, 0, 0, Me.Width - 1, Me.Height - 1)
            Dim RutaFranja As System.Drawing.Drawing2D.GraphicsPath = CuadradoRedondo(3, 0, 0, Me.Width - 1, 6)
            Dim RutaFranjaB As System.Drawing.Drawing2D.GraphicsPath = CuadradoRedondo(3, 0, Me.Height - 6, Me.Width - 1, 6)
            Dim RutaFranjaL As System.Drawing.Drawing2D.GraphicsPath = CuadradoRedondo(3, 0, 0, 6, Me.Height - 1)
            Dim RutaFranjaR As System.Drawing.Drawing2D.GraphicsPath = CuadradoRedondo(3, Me.Width - 6, 0, 6, Me.Height - 1)

            ' The gradient is laid over the whole button, whatever part is repainted. An empty
            ' button makes the brush constructor throw, which ends in the Catch below.
            Dim Claro As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, _ColorClaro, ColorOscuro, Drawing2D.LinearGradientMode.Vertical)
            Dim SelClaro As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, _SeleccionClaro, _SeleccionOscuro, Drawing2D.LinearGradientMode.Vertical)

            ' Sobre is the normal gradient with white at alpha 25 of 255 laid over it. Click
            ' switches to the selection gradient.
            Select Case EstadoBoton
                Case Estado.Normal
                    e.Graphics.FillRegion(Claro, New Region(Ruta))
                Case Estado.Sobre
                    e.Graphics.FillRegion(Claro, New Region(Ruta))
                    e.Graphics.FillRegion(New SolidBrush(Color.FromArgb(25, 255, 255, 255)), New Region(Ruta))
                Case Estado.Click
                    e.Graphics.FillRegion(SelClaro, New Region(Ruta))
            End Select
            ' The left and top bands are lightened and the right and bottom bands darkened, with
            ' alpha 10 on the sides and 20 on the top and bottom. They are drawn after the fill so
            ' they tint it, giving a raised edge.
            e.Graphics.FillRegion(New SolidBrush(Color.FromArgb(10, 255, 255, 255)), New Region(RutaFranjaL))
            e.Graphics.FillRegion(New SolidBrush(Color.FromArgb(10, 0, 0, 0)), New Region(RutaFranjaR))
            e.Graphics.FillRegion(New SolidBrush(Color.FromArgb(20, 255, 255, 255)), New Region(RutaFranja))
            e.Graphics.FillRegion(New SolidBrush(Color.FromArgb(20, 0, 0, 0)), New Region(RutaFranjaB))

            Select Case EstadoBoton
                Case Estado.Normal
                    e.Graphics.DrawPath(New Pen(_BordeColor, 1), Ruta)
                Case Estado.Sobre
                    e.Graphics.DrawPath(New Pen(_BordeColor, 1), Ruta)
                Case Estado.Click
                    e.Graphics.DrawPath(New Pen(_BordeSeleccion, 1), Ruta)
            End Select


            ' sf is a field reused on every paint, so each case sets both properties and nothing
            ' is left over from an earlier alignment. Alignment is the horizontal place and
            ' LineAlignment the vertical one.
            Select Case Me.TextAlign
                Case ContentAlignment.MiddleRight
                    sf.Alignment = StringAlignment.Far
                    sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.TopRight
                    sf.Alignment = StringAlignment.Far
                    sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.BottomRight
                    sf.Alignment = StringAlignment.Far
                    sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.MiddleCenter
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.TopCenter
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.BottomCenter
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.MiddleLeft
                    sf.Alignment = StringAlignment.Near
                    sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.TopLeft
                    sf.Alignment = StringAlignment.Near
                    sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.BottomLeft
                    sf.Alignment = StringAlignment.Near
                    sf.LineAlignment = StringAlignment.Far
            End Select


            ' Only the Click state uses ForeColor2. Normal and Sobre both use the control's
            ' ForeColor.
            Select Case EstadoBoton

                Case Estado.Normal

                    e.Graphics.DrawString(Me.Text, Me.Font, New SolidBrush(Me.ForeColor), Me.ClientRectangle, sf)

                Case Estado.Sobre

                    e.Graphics.DrawString(Me.Text, Me.Font, New SolidBrush(Me.ForeColor), Me.ClientRectangle, sf)

                Case Estado.Click

                    e.Graphics.DrawString(Me.Text, Me.Font, New SolidBrush(_ForeColor2), Me.ClientRectangle, sf)

            End Select
        Catch ex As Exception
            ' Any exception while painting is shown in a modal box with its stack trace instead of
            ' propagating out of OnPaint.
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Public Property EstadoActual As Estado
        Get
            Return EstadoBoton
        End Get
        Set(ByVal value As Estado)
            EstadoBoton = value
            ' Refresh repaints at once, so a state set from code is shown before the setter
            ' returns.
            Me.Refresh()
        End Set
    End Property

    Public Property ForeColor2 As Color
        Get
            Return _ForeColor2
        End Get
        Set(ByVal value As Color)
            _ForeColor2 = value
            Me.Refresh()
        End Set
    End Property

    Public Property ModoClick As Modo
        Get
            Return _Modo
        End Get
        Set(ByVal value As Modo)
            _Modo = value
            Me.Refresh()
        End Set
    End Property

    Public Property ColorClaro As Color
        Get
            Return _ColorClaro
        End Get
        Set(ByVal value As Color)
            _ColorClaro = value
            Me.Refresh()
        End Set
    End Property

    Public Property ColorOscuro As Color
        Get
            Return _ColorOscuro
        End Get
        Set(ByVal value As Color)
            _ColorOscuro = value
            ' Each channel is reduced by 64 and clamped at 0, and alpha is dropped, so the border
            ' is opaque. For example, (100, 50, 200) becomes (36, 0, 136).
            Dim RGB() As Single = {_ColorOscuro.R, _ColorOscuro.G, _ColorOscuro.B}
            If RGB(0) - 64 < 0 Then
                RGB(0) = 0
            Else
                RGB(0) -= 64
            End If

            If RGB(1) - 64 < 0 Then
                RGB(1) = 0
            Else
                RGB(1) -= 64
            End If

            If RGB(2) - 64 < 0 Then
                RGB(2) = 0
            Else
                RGB(2) -= 64
            End If

            _BordeColor = Color.FromArgb(CInt(RGB(0)), CInt(RGB(1)), CInt(RGB(2)))

            Me.Refresh()
        End Set
    End Property

    Public Property SeleccionClaro As Color
        Get
            Return _SeleccionClaro
        End Get
        Set(ByVal value As Color)
            _SeleccionClaro = value
            Me.Refresh()
        End Set
    End Property

    Public Property SeleccionOscuro As Color
        Get
            Return _SeleccionOscuro
        End Get
        Set(ByVal value As Color)
            _SeleccionOscuro = value

            ' Same darkening as ColorOscuro, but the result feeds the border drawn in the Click
            ' state.
            Dim RGB() As Single = {_SeleccionOscuro.R, _SeleccionOscuro.G, _SeleccionOscuro.B}
            If RGB(0) - 64 < 0 Then
                RGB(0) = 0
            Else
                RGB(0) -= 64
            End If

            If RGB(1) - 64 < 0 Then
                RGB(1) = 0
            Else
                RGB(1) -= 64
            End If

            If RGB(2) - 64 < 0 Then
                RGB(2) = 0
            Else
                RGB(2) -= 64
            End If

            _BordeSeleccion = Color.FromArgb(CInt(RGB(0)), CInt(RGB(1)), CInt(RGB(2)))

            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' In Bloqueo the press itself toggles the state. Two presses go Normal to Click and then Click
    ''' back to Normal, and MouseUp leaves either result in place.
    ''' </summary>
    Private Sub VSBoton1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Select Case _Modo
            Case Modo.Normal
                EstadoBoton = Estado.Click
            Case Modo.Bloqueo
                If EstadoBoton = Estado.Normal Then
                    EstadoBoton = Estado.Click
                Else
                    EstadoBoton = Estado.Normal
                End If
        End Select
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' In Normal mode releasing always clears the state, even while the pointer is still over the
    ''' button, so the hover look returns only on the next MouseHover. In Bloqueo any state other
    ''' than Normal is forced to Click.
    ''' </summary>
    Private Sub VSBoton1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Select Case _Modo
            Case Modo.Normal
                EstadoBoton = Estado.Normal
            Case Modo.Bloqueo
                If EstadoBoton = Estado.Normal Then
                    EstadoBoton = Estado.Normal
                Else
                    EstadoBoton = Estado.Click
                End If
        End Select
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' MouseHover is raised after the pointer rests on the control, not on entry. In Bloqueo it
    ''' changes nothing, so the latched look is never replaced by Sobre.
    ''' </summary>
    Private Sub VSBoton1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover
        Select Case _Modo
            Case Modo.Normal
                EstadoBoton = Estado.Sobre
            Case Modo.Bloqueo

        End Select
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Leaving keeps a latched Click in Bloqueo mode. In Normal mode it clears both Sobre and a
    ''' held press.
    ''' </summary>
    Private Sub VSBoton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Select Case _Modo
            Case Modo.Normal
                EstadoBoton = Estado.Normal
            Case Modo.Bloqueo
                If EstadoBoton = Estado.Normal Then
                    EstadoBoton = Estado.Normal
                Else
                    EstadoBoton = Estado.Click
                End If
        End Select
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' The path starts from (x, y), and w and h are the sizes from that origin. Because r is
    ''' doubled, r = 3 gives 6-by-6 corner arc boxes. GraphicsPath joins consecutive arcs and lines
    ''' into one closed figure. Any exception returns Nothing instead of a path.
    ''' </summary>
    Public Function CuadradoRedondo(ByVal r As Integer, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer) As System.Drawing.Drawing2D.GraphicsPath

        Try
            Dim GraphicPath As New System.Drawing.Drawing2D.GraphicsPath

            r = r * 2

            GraphicPath.StartFigure()

            ' The four corners are drawn clockwise, with arcs at 180°, 270°, 0° and 90°, each
            ' sweeping 90°.
            GraphicPath.AddArc(New System.Drawing.RectangleF(x, y, r, r), 180, 90)
            GraphicPath.AddLine(New System.Drawing.PointF(r + x, y), New System.Drawing.PointF(w - r - r + x, y))
            GraphicPath.AddArc(New System.Drawing.RectangleF(w - r + x, y, r, r), 270, 90)
            GraphicPath.AddLine(New System.Drawing.PointF(w + x, r + y), New System.Drawing.PointF(w + x, h - r + y))
            GraphicPath.AddArc(New System.Drawing.RectangleF(w - r + x, h - r + y, r, r), 0, 90)
            GraphicPath.AddLine(New System.Drawing.PointF(w - r + x, h + y), New System.Drawing.PointF(r + x, h + y))
            GraphicPath.AddArc(New System.Drawing.RectangleF(x, h - r + y, r, r), 90, 90)
            GraphicPath.AddLine(New System.Drawing.PointF(x, h - r + y), New System.Drawing.PointF(x, r + y))
            GraphicPath.CloseFigure()

            Return GraphicPath

        Catch ex As Exception
            Return Nothing
        End Try

    End Function
End Class
