' Stand-in for the chart control of System.Windows.Forms.DataVisualization: only the members the
' device window uses. It draws each series as a line of its Y column over its X column, taken from
' the bound data, with the axis titles and a legend, and SaveImage writes that drawing.
Namespace Charting

    ''' <summary>
    ''' Stands in for the chart control of System.Windows.Forms.DataVisualization, with only the
    ''' members the device window uses: it draws each series as a line of its bound Y column over
    ''' its X column, with axis titles and a legend, and SaveImage writes that drawing.
    ''' </summary>
    Public Enum ChartValueType
        DateTime
    End Enum

    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum ChartColorPalette
        None
    End Enum

    Public Enum Docking
        Bottom
    End Enum

    Public Enum ChartImageFormat
        Bmp
    End Enum

    Public Class LabelStyle
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property LabelStyle As New LabelStyle
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property AxisX As New Axis
        Public Property AxisY As New Axis
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property Alignment As StringAlignment
        Public Property Docking As Docking
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property Legend As String
        Public Property LegendText As String = ""
        Public Property MarkerBorderWidth As Integer = 1
        Public Property XValueMember As String = ""
        Public Property XValueType As ChartValueType
        Public Property YValueMembers As String = ""
    End Class

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private _DataSource As Object
        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New Collection(Of Series)
        Public Property Palette As ChartColorPalette
        Public Property PaletteCustomColors As Color() = {Color.Blue, Color.Green}
        Public Property BorderlineWidth As Integer = 1

        Public Sub New()
            Me.SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Me.BackColor = Color.White
        End Sub

        Public Property DataSource As Object
            Get
                Return _DataSource
            End Get
            Set(ByVal value As Object)
                _DataSource = value
                Me.Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Me.Invalidate()
        End Sub

        Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
            Using Imagen As New Bitmap(Math.Max(1, Me.Width), Math.Max(1, Me.Height))
                Using g As Graphics = Graphics.FromImage(Imagen)
                    Dibujar(g)
                End Using
                ' The format argument is ignored here and a BMP is always written, unlike the
                ' library, which saves in the ChartImageFormat it is given.
                Imagen.Save(imageFileName, Imaging.ImageFormat.Bmp)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dibujar(e.Graphics)
        End Sub

        ''' <summary>
        ''' The bound table that holds both columns of the series: the DataTable itself, or the
        ''' first table of the DataSet that has them.
        ''' </summary>
        Private Function Tabla(ByVal s As Series) As DataTable
            Dim Tablas As New List(Of DataTable)
            If TypeOf _DataSource Is DataSet Then
                For Each t As DataTable In CType(_DataSource, DataSet).Tables
                    Tablas.Add(t)
                Next
            ElseIf TypeOf _DataSource Is DataTable Then
                Tablas.Add(_DataSource)
            End If
            For Each t As DataTable In Tablas
                If t.Columns.Contains(s.XValueMember) AndAlso t.Columns.Contains(s.YValueMembers) Then Return t
            Next
            Return Nothing
        End Function

        Private Shared Function Numero(ByVal Valor As Object) As Double
            If TypeOf Valor Is Date Then Return CDate(Valor).ToOADate()
            Return CDbl(Valor)
        End Function

        ''' <summary>
        ''' Each series as (x, y) pairs of its rows, rows with an empty value left out; Double, since
        ''' dates as OLE numbers lose their seconds in a Single.
        ''' </summary>
        Private Function Puntos(ByVal s As Series) As List(Of Tuple(Of Double, Double))
            Dim Lista As New List(Of Tuple(Of Double, Double))
            Dim t As DataTable = Tabla(s)
            If t Is Nothing Then Return Lista
            For Each Fila As DataRow In t.Rows
                If Fila.RowState = DataRowState.Deleted Then Continue For
                If IsDBNull(Fila(s.XValueMember)) OrElse IsDBNull(Fila(s.YValueMembers)) Then Continue For
                Lista.Add(Tuple.Create(Numero(Fila(s.XValueMember)), Numero(Fila(s.YValueMembers))))
            Next
            Return Lista
        End Function

        Private Sub Dibujar(ByVal g As Graphics)
            g.Clear(Me.BackColor)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim Area As New Rectangle(70, 10, Me.Width - 90, Me.Height - 80)
            If Area.Width < 10 OrElse Area.Height < 10 Then Exit Sub
            Dim Todos As New List(Of List(Of Tuple(Of Double, Double)))
            Dim xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
            Dim yMin As Double = 0, yMax As Double = 1
            For Each s As Series In Series
                Dim p As List(Of Tuple(Of Double, Double)) = Puntos(s)
                Todos.Add(p)
                For Each Punto In p
                    xMin = Math.Min(xMin, Punto.Item1) : xMax = Math.Max(xMax, Punto.Item1)
                    yMin = Math.Min(yMin, Punto.Item2) : yMax = Math.Max(yMax, Punto.Item2)
                Next
            Next
            If xMin > xMax Then xMin = 0 : xMax = 1
            If xMax = xMin Then xMax = xMin + 1
            Dim Eje As Pen = New Pen(Color.Black, Math.Max(1, BorderlineWidth \ 2))
            g.DrawLine(Eje, Area.Left, Area.Top, Area.Left, Area.Bottom)
            g.DrawLine(Eje, Area.Left, Area.Bottom, Area.Right, Area.Bottom)
            Dim Zona As ChartArea = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea)
            Dim Centro As New StringFormat With {.Alignment = StringAlignment.Center}
            For k As Integer = 0 To 4
                Dim x As Double = xMin + (xMax - xMin) * k / 4
                Dim y As Double = yMin + (yMax - yMin) * k / 4
                Dim Texto As String = If(Series.Count > 0 AndAlso Series(0).XValueType = ChartValueType.DateTime AndAlso Zona.AxisX.LabelStyle.Format <> "", Date.FromOADate(x).ToString(Zona.AxisX.LabelStyle.Format), Math.Round(x, 2).ToString())
                g.DrawString(Texto, Me.Font, Brushes.Black, Area.Left + Area.Width * k \ 4, Area.Bottom + 3, Centro)
                g.DrawString(Math.Round(y, 2).ToString(), Me.Font, Brushes.Black, 2, Area.Bottom - Area.Height * k \ 4 - 7)
            Next
            g.DrawString(Zona.AxisX.Title, Me.Font, Brushes.Black, Area.Left + Area.Width \ 2, Area.Bottom + 20, Centro)
            g.DrawString(Zona.AxisY.Title, Me.Font, Brushes.Black, 2, Area.Top + Area.Height \ 2 - 30)
            Dim xLeyenda As Integer = Area.Left + Area.Width \ 2 - 60 * Series.Count
            For i As Integer = 0 To Series.Count - 1
                ' In this stub the line colours always come from PaletteCustomColors, whatever
                ' Palette holds, with black past the array's end; the library uses the custom
                ' colours only when Palette is None.
                Dim Tinta As New Pen(If(PaletteCustomColors IsNot Nothing AndAlso i < PaletteCustomColors.Length, PaletteCustomColors(i), Color.Black), 2)
                Dim Linea As New List(Of PointF)
                For Each Punto In Todos(i)
                    Linea.Add(New PointF(Area.Left + CSng((Punto.Item1 - xMin) / (xMax - xMin) * Area.Width), Area.Bottom - CSng((Punto.Item2 - yMin) / (yMax - yMin) * Area.Height)))
                Next
                If Linea.Count > 1 Then g.DrawLines(Tinta, Linea.ToArray())
                If Linea.Count = 1 Then g.FillEllipse(New SolidBrush(Tinta.Color), Linea(0).X - 2, Linea(0).Y - 2, 4, 4)
                g.FillRectangle(New SolidBrush(Tinta.Color), xLeyenda + 120 * i, Me.Height - 22, 12, 12)
                g.DrawString(If(Series(i).LegendText <> "", Series(i).LegendText, Series(i).Name), Me.Font, Brushes.Black, xLeyenda + 120 * i + 16, Me.Height - 23)
            Next
        End Sub
    End Class
End Namespace
