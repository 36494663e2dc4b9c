''' <summary>
''' Tab strip for an MDI form: one tab per MDI child of the form it sits on, labelled with the
''' child's caption, in the order the children appeared. The active child's tab takes the
''' selection colours of VSBoton1, and a click on a tab activates that child.
''' </summary>
Public Class Pestañas
    Inherits Control

    Private _ColorClaro As Color = Color.FromArgb(195, 218, 249)
    Private _ColorOscuro As Color = Color.FromArgb(158, 190, 245)
    Private Formulario As Form
    Private Hijas As New List(Of Form)
    Private sf As New StringFormat

    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.ForeColor = Color.Black
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        sf.Trimming = StringTrimming.EllipsisCharacter
        sf.FormatFlags = StringFormatFlags.NoWrap
    End Sub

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
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' The form is known once the strip sits on it; its MdiChildActivate comes when a child is
    ''' shown, activated or closed.
    ''' </summary>
    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        MyBase.OnParentChanged(e)
        If Not Formulario Is Nothing Then RemoveHandler Formulario.MdiChildActivate, AddressOf Formulario_MdiChildActivate
        Formulario = Me.FindForm()
        If Not Formulario Is Nothing Then AddHandler Formulario.MdiChildActivate, AddressOf Formulario_MdiChildActivate
    End Sub

    Private Sub Formulario_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' The MDI children still open, new ones at the end; a disposed child loses its tab.
    ''' </summary>
    Public Function Ventanas() As List(Of Form)
        Hijas.RemoveAll(Function(f) f.IsDisposed OrElse Not f.MdiParent Is Formulario)
        If Not Formulario Is Nothing Then
            For Each f As Form In Formulario.MdiChildren
                If Not Hijas.Contains(f) Then Hijas.Add(f)
            Next
        End If
        Return Hijas
    End Function

    Private Function AnchoPestaña(ByVal Cuantas As Integer) As Integer
        Return Math.Max(1, Math.Min(160, Me.Width \ Math.Max(1, Cuantas)))
    End Function

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Try
            e.Graphics.FillRectangle(New SolidBrush(_ColorClaro), Me.ClientRectangle)
            e.Graphics.DrawLine(New Pen(_ColorOscuro), 0, Me.Height - 1, Me.Width, Me.Height - 1)
            Dim Lista As List(Of Form) = Ventanas()
            Dim Ancho As Integer = AnchoPestaña(Lista.Count)
            For i As Integer = 0 To Lista.Count - 1
                Dim R As New Rectangle(i * Ancho + 1, 2, Ancho - 3, Me.Height - 3)
                If Lista(i) Is Formulario.ActiveMdiChild Then
                    e.Graphics.FillRectangle(New Drawing2D.LinearGradientBrush(R, Color.Yellow, Color.Orange, Drawing2D.LinearGradientMode.Vertical), R)
                    e.Graphics.DrawRectangle(Pens.Red, R)
                Else
                    e.Graphics.FillRectangle(New Drawing2D.LinearGradientBrush(R, Color.White, _ColorOscuro, Drawing2D.LinearGradientMode.Vertical), R)
                    e.Graphics.DrawRectangle(New Pen(_ColorOscuro), R)
                End If
                e.Graphics.DrawString(Lista(i).Text, Me.Font, New SolidBrush(Me.ForeColor), R, sf)
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim Lista As List(Of Form) = Ventanas()
        Dim i As Integer = e.X \ AnchoPestaña(Lista.Count)
        If i < Lista.Count Then
            Lista(i).Activate()
            Me.Refresh()
        End If
    End Sub
End Class
