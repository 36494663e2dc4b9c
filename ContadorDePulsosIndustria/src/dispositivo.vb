' Declares a Windows Forms form holding per-device state: public identifier and two serial port
' names, three Boolean flags with three thread references, counting and multiplier fields, shift
' start and end times, a default interval of 60, and a daily XML file name under My Documents. Its
' constructor builds the designer controls, and Dispose releases the designer's component
' container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dispositivo
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RepeticiónActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiempoPerdidoEnSegundosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiempoPerdidoEnMinutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiempoPerdidoEnHorasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiempoPerdidoEnHorasDelTurnoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend StArchivo As String
    Dim DSR As DataSet
    Dim DSH As DataSet
    Public IdDispositivo As Integer = 0
    Public PuertoDispositivo As String = "COM1"
    Public PuertoLetrero As String = "COM2"
    Dim continuar As Boolean = False
    Dim continuar2 As Boolean = False
    Dim continuar3 As Boolean = False
    Dim thr As Threading.Thread
    Dim thr2 As Threading.Thread
    Dim thr3 As Threading.Thread
    Friend contador As Long = 0
    Friend acumulador As Long = 0
    Friend multiplicador As Double = 1.0
    Dim turno_actual As Integer = -1
    Dim turno_inicia As DateTime
    Dim turno_termina As DateTime
    Friend tiempo_reg As Integer = 60
    Dim proximo_registro As DateTime = Now
    ''' <summary>
    ''' The trailing backslash lets a file name be appended directly.
    ''' </summary>
    Dim StDirectorio As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\Contador de Pulsos\"
    ''' <summary>
    ''' Field initializers run before the constructor body, so Me.Text is read before
    ''' InitializeComponent sets it. Spaces become underscores and day and month are padded, so day
    ''' 5 month 3 yields "_05_03_".
    ''' </summary>
    Dim StRegistro As String = Replace(Me.Text, " ", "_") & "_" & Format(Today.Day, "0#") & "_" & Format(Today.Month, "0#") & "_" & Today.Year & ".xml"

    Dim comparador As Byte = 0
    Dim comparador2 As Byte = 0

    ''' <summary>
    ''' Captured once when the form is created and not refreshed afterwards.
    ''' </summary>
    Dim DiaDeHoy As DateTime = Today

    Dim texto_actual As String = ""
    Dim efecto_actual As Integer = 1
    Dim tiempo_actual As Integer = 1
    Dim repeticiones_actual As Integer

    Dim idx_actual As Integer = 0
    Dim rep_actual As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if releasing components throws.
        Try
            ' Skipped when called from the finalizer or when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
