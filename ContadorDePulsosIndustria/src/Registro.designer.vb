<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class registro
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cancelar As System.Windows.Forms.Button
    Friend WithEvents aceptar As System.Windows.Forms.Button
    Friend WithEvents IDNumber As System.Windows.Forms.Label
    Friend WithEvents Linea1 As System.Windows.Forms.TextBox
    Friend WithEvents Linea2 As System.Windows.Forms.TextBox
    Friend WithEvents Linea3 As System.Windows.Forms.TextBox
    Friend WithEvents Linea4 As System.Windows.Forms.TextBox
    Friend WithEvents Linea5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(registro))
        Me.IDNumber = New System.Windows.Forms.Label
        Me.Linea1 = New System.Windows.Forms.TextBox
        Me.Linea2 = New System.Windows.Forms.TextBox
        Me.Linea3 = New System.Windows.Forms.TextBox
        Me.Linea4 = New System.Windows.Forms.TextBox
        Me.cancelar = New System.Windows.Forms.Button
        Me.aceptar = New System.Windows.Forms.Button
        Me.Linea5 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'IDNumber
        '
        Me.IDNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDNumber.ForeColor = System.Drawing.Color.Black
        Me.IDNumber.Location = New System.Drawing.Point(16, 56)
        Me.IDNumber.Name = "IDNumber"
        Me.IDNumber.Size = New System.Drawing.Size(232, 23)
        Me.IDNumber.TabIndex = 0
        Me.IDNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Linea1
        '
        Me.Linea1.ForeColor = System.Drawing.Color.Black
        Me.Linea1.Location = New System.Drawing.Point(16, 88)
        Me.Linea1.Name = "Linea1"
        Me.Linea1.Size = New System.Drawing.Size(40, 20)
        Me.Linea1.TabIndex = 1
        Me.Linea1.Text = ""
        '
        'Linea2
        '
        Me.Linea2.ForeColor = System.Drawing.Color.Black
        Me.Linea2.Location = New System.Drawing.Point(64, 88)
        Me.Linea2.Name = "Linea2"
        Me.Linea2.Size = New System.Drawing.Size(40, 20)
        Me.Linea2.TabIndex = 2
        Me.Linea2.Text = ""
        '
        'Linea3
        '
        Me.Linea3.ForeColor = System.Drawing.Color.Black
        Me.Linea3.Location = New System.Drawing.Point(112, 88)
        Me.Linea3.Name = "Linea3"
        Me.Linea3.Size = New System.Drawing.Size(40, 20)
        Me.Linea3.TabIndex = 3
        Me.Linea3.Text = ""
        '
        'Linea4
        '
        Me.Linea4.ForeColor = System.Drawing.Color.Black
        Me.Linea4.Location = New System.Drawing.Point(160, 88)
        Me.Linea4.Name = "Linea4"
        Me.Linea4.Size = New System.Drawing.Size(40, 20)
        Me.Linea4.TabIndex = 4
        Me.Linea4.Text = ""
        '
        'cancelar
        '
        Me.cancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelar.ForeColor = System.Drawing.Color.Black
        Me.cancelar.Location = New System.Drawing.Point(8, 120)
        Me.cancelar.Name = "cancelar"
        Me.cancelar.Size = New System.Drawing.Size(120, 40)
        Me.cancelar.TabIndex = 5
        Me.cancelar.Text = "Cancelar"
        '
        'aceptar
        '
        Me.aceptar.ForeColor = System.Drawing.Color.Black
        Me.aceptar.Location = New System.Drawing.Point(136, 120)
        Me.aceptar.Name = "aceptar"
        Me.aceptar.Size = New System.Drawing.Size(120, 40)
        Me.aceptar.TabIndex = 6
        Me.aceptar.Text = "Aceptar"
        '
        'Linea5
        '
        Me.Linea5.Location = New System.Drawing.Point(208, 88)
        Me.Linea5.Name = "Linea5"
        Me.Linea5.Size = New System.Drawing.Size(40, 20)
        Me.Linea5.TabIndex = 7
        Me.Linea5.Text = ""
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 32)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Comunique a su proveedor el número del producto y solicite el código de registro." & _
            ""
        '
        'registro
        '
        Me.AcceptButton = Me.aceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cancelar
        Me.ClientSize = New System.Drawing.Size(266, 176)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Linea5)
        Me.Controls.Add(Me.aceptar)
        Me.Controls.Add(Me.cancelar)
        Me.Controls.Add(Me.Linea4)
        Me.Controls.Add(Me.Linea3)
        Me.Controls.Add(Me.Linea2)
        Me.Controls.Add(Me.Linea1)
        Me.Controls.Add(Me.IDNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "registro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registro del programa"
        Me.ResumeLayout(False)

    End Sub

End Class
