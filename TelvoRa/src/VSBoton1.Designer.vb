<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VSBoton1
    Inherits System.Windows.Forms.Button

    'Control reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'VSBoton1
        '
        Me.Name = "VSBoton1"
        Me.Size = New System.Drawing.Size(108, 42)
        Me.ResumeLayout(False)
        Me.BackColor = System.Drawing.Color.Transparent
    End Sub
End Class
