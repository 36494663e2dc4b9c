Partial Class dispositivo
    Inherits System.Windows.Forms.Form


    Friend WithEvents bt_conectar As TelvoRa.VSBoton1
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents puerto_dispositivo As System.Windows.Forms.TextBox
    Friend WithEvents puerto_letrero As System.Windows.Forms.TextBox
    Friend WithEvents bt_enviar As TelvoRa.VSBoton1
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents valor_actual As System.Windows.Forms.TextBox
    Friend WithEvents bt_grabar As TelvoRa.VSBoton1
    Friend WithEvents SerialPort2 As System.IO.Ports.SerialPort
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents turno As System.Windows.Forms.ColumnHeader
    Friend WithEvents inicia As System.Windows.Forms.ColumnHeader
    Friend WithEvents termina As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AgregarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IniciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tiempo_de_registro As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents bt_cero As TelvoRa.VSBoton1
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Turnos As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Registros As System.Windows.Forms.TabPage
    Friend WithEvents valor_acumulado As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents bt_cero2 As TelvoRa.VSBoton1
    Friend WithEvents Tab_Mensajes As System.Windows.Forms.TabPage
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AgregarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EfectosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScrollDerechaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScrollIzquierdaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Parpadeo2HzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Parpadeo4HzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Parpadeo8HzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScrollAbajoSalidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScrollArribaSalidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
