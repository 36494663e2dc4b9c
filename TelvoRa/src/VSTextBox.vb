''' <summary>
''' Paints only an underline decoration: a bottom line, a second line two pixels above it, and short
''' diagonals rising from each end. Gaining focus switches both colours to a blue-grey pair, and
''' losing focus restores gray and blue. Each change repaints at once.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")> _
Public Class VSTextBox
    Inherits Control

    Dim Caja As New TextBox
    Private _UnderLineColor As Color = Color.Gray
    Private _UnderLineHoverColor As Color = Color.Blue

    Public Sub New()

        MyBase.New()
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        MyBase.BackColor = Color.White
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Using disposes both pens after drawing. For a height of 20, the left diagonal runs from
        ' (0,12) to (8,17).
        Using Linea As New Pen(_UnderLineColor), Hover As New Pen(_UnderLineHoverColor)
            e.Graphics.DrawLine(Linea, New Point(0, Me.Height - 1), New Point(Me.Width - 1, Me.Height - 1))
            e.Graphics.DrawLine(Hover, New Point(0, Me.Height - 3), New Point(Me.Width - 1, Me.Height - 3))
            e.Graphics.DrawLine(Hover, New Point(0, Me.Height - 8), New Point(8, Me.Height - 3))
            e.Graphics.DrawLine(Hover, New Point(Me.Width - 1, Me.Height - 8), New Point(Me.Width - 8, Me.Height - 3))
        End Using

    End Sub

    ''' <summary>
    ''' Only the colours change here. Refresh makes the new underline appear immediately.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        _UnderLineColor = Color.FromArgb(115, 147, 179)
        _UnderLineHoverColor = Color.FromArgb(74, 94, 114)
        Me.Refresh()
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        MyBase.OnLostFocus(e)
        _UnderLineColor = Color.Gray
        _UnderLineHoverColor = Color.Blue
        Me.Refresh()

    End Sub




End Class
