Partial Class dispositivo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dispositivo))
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.puerto_dispositivo = New System.Windows.Forms.TextBox()
        Me.puerto_letrero = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.valor_actual = New System.Windows.Forms.TextBox()
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.turno = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.inicia = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.termina = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tiempo_de_registro = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Registro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_turno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acumulado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tiempo_Perdido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_Registros = New System.Windows.Forms.TabPage()
        Me.Tab_Grafico = New System.Windows.Forms.TabPage()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tab_Historia = New System.Windows.Forms.TabPage()
        Me.bt_copiar = New TelvoRa.VSBoton1()
        Me.bt_cargar = New TelvoRa.VSBoton1()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tab_Grafico2 = New System.Windows.Forms.TabPage()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tab_Turnos = New System.Windows.Forms.TabPage()
        Me.Tab_Mensajes = New System.Windows.Forms.TabPage()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.valor_acumulado = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.bt_cero = New TelvoRa.VSBoton1()
        Me.bt_grabar = New TelvoRa.VSBoton1()
        Me.bt_enviar = New TelvoRa.VSBoton1()
        Me.bt_conectar = New TelvoRa.VSBoton1()
        Me.bt_cero2 = New TelvoRa.VSBoton1()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.valor_multiplicador = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GuardarImagenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarImagenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgregarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EfectosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollDerechaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollIzquierdaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Parpadeo2HzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Parpadeo4HzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Parpadeo8HzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollAbajoSalidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollArribaSalidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollAbajoEntradaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollArribaEntradaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollLetrasLleganToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollLetrasSalenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollFilasEntranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollFilasSalenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollColumnasEntranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScrollColumnasSalenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViruelaEntraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViruelaSaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MensajeFijoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiempoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepeticionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FuncionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValorActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValorAcumuladoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FechaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TurnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepeticiónActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiempoPerdidoEnSegundosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiempoPerdidoEnMinutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiempoPerdidoEnHorasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiempoPerdidoEnHorasDelTurnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.Tab_Registros.SuspendLayout()
        Me.Tab_Grafico.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.Tab_Historia.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Grafico2.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.Tab_Turnos.SuspendLayout()
        Me.Tab_Mensajes.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Puerto Dispositivo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(114, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Puerto Letrero"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'puerto_dispositivo
        '
        Me.puerto_dispositivo.Location = New System.Drawing.Point(8, 34)
        Me.puerto_dispositivo.Name = "puerto_dispositivo"
        Me.puerto_dispositivo.Size = New System.Drawing.Size(100, 20)
        Me.puerto_dispositivo.TabIndex = 4
        Me.puerto_dispositivo.Text = "COM1"
        Me.puerto_dispositivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'puerto_letrero
        '
        Me.puerto_letrero.Location = New System.Drawing.Point(114, 35)
        Me.puerto_letrero.Name = "puerto_letrero"
        Me.puerto_letrero.Size = New System.Drawing.Size(100, 20)
        Me.puerto_letrero.TabIndex = 5
        Me.puerto_letrero.Text = "COM2"
        Me.puerto_letrero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 453)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(761, 24)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(373, 19)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "Dispositivo: "
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(373, 19)
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripStatusLabel2.Text = "Letrero:"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SerialPort1
        '
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(326, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Conteo actual"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'valor_actual
        '
        Me.valor_actual.Location = New System.Drawing.Point(326, 35)
        Me.valor_actual.Name = "valor_actual"
        Me.valor_actual.Size = New System.Drawing.Size(100, 20)
        Me.valor_actual.TabIndex = 9
        Me.valor_actual.Text = "0"
        Me.valor_actual.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SerialPort2
        '
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.turno, Me.inicia, Me.termina})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(7, 6)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(234, 304)
        Me.ListView1.TabIndex = 13
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'turno
        '
        Me.turno.Text = "Turno"
        Me.turno.Width = 43
        '
        'inicia
        '
        Me.inicia.Text = "Inicia"
        Me.inicia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.inicia.Width = 80
        '
        'termina
        '
        Me.termina.Text = "Termina"
        Me.termina.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.termina.Width = 80
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarToolStripMenuItem, Me.EditarToolStripMenuItem, Me.EliminarToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(118, 70)
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'tiempo_de_registro
        '
        Me.tiempo_de_registro.Location = New System.Drawing.Point(220, 35)
        Me.tiempo_de_registro.Name = "tiempo_de_registro"
        Me.tiempo_de_registro.Size = New System.Drawing.Size(100, 20)
        Me.tiempo_de_registro.TabIndex = 14
        Me.tiempo_de_registro.Text = "60"
        Me.tiempo_de_registro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(220, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 23)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Tiempo de registro"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridView1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Registro, Me.Hora, Me.id_turno, Me.Valor, Me.Acumulado, Me.Tiempo_Perdido})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Location = New System.Drawing.Point(7, 6)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.DataGridView1.Size = New System.Drawing.Size(673, 304)
        Me.DataGridView1.TabIndex = 16
        '
        'Registro
        '
        Me.Registro.DataPropertyName = "id_registro"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.Registro.DefaultCellStyle = DataGridViewCellStyle5
        Me.Registro.HeaderText = "Registro"
        Me.Registro.Name = "Registro"
        '
        'Hora
        '
        Me.Hora.DataPropertyName = "hora"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.Format = "T"
        Me.Hora.DefaultCellStyle = DataGridViewCellStyle6
        Me.Hora.HeaderText = "Hora"
        Me.Hora.Name = "Hora"
        '
        'id_turno
        '
        Me.id_turno.DataPropertyName = "turno"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        Me.id_turno.DefaultCellStyle = DataGridViewCellStyle7
        Me.id_turno.HeaderText = "Turno"
        Me.id_turno.Name = "id_turno"
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "valor_turno"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle8
        Me.Valor.HeaderText = "Valor Actual"
        Me.Valor.Name = "Valor"
        '
        'Acumulado
        '
        Me.Acumulado.DataPropertyName = "valor_acumulado"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Acumulado.DefaultCellStyle = DataGridViewCellStyle9
        Me.Acumulado.HeaderText = "Valor Acumulado"
        Me.Acumulado.Name = "Acumulado"
        '
        'Tiempo_Perdido
        '
        Me.Tiempo_Perdido.DataPropertyName = "tiempo_perdido"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        Me.Tiempo_Perdido.DefaultCellStyle = DataGridViewCellStyle10
        Me.Tiempo_Perdido.HeaderText = "Tiempo Perdido"
        Me.Tiempo_Perdido.Name = "Tiempo_Perdido"
        '
        'Timer2
        '
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.Tab_Registros)
        Me.TabControl1.Controls.Add(Me.Tab_Grafico)
        Me.TabControl1.Controls.Add(Me.Tab_Historia)
        Me.TabControl1.Controls.Add(Me.Tab_Grafico2)
        Me.TabControl1.Controls.Add(Me.Tab_Turnos)
        Me.TabControl1.Controls.Add(Me.Tab_Mensajes)
        Me.TabControl1.Location = New System.Drawing.Point(4, 108)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(745, 342)
        Me.TabControl1.TabIndex = 18
        '
        'Tab_Registros
        '
        Me.Tab_Registros.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Tab_Registros.Controls.Add(Me.DataGridView1)
        Me.Tab_Registros.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Registros.Name = "Tab_Registros"
        Me.Tab_Registros.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Registros.Size = New System.Drawing.Size(737, 316)
        Me.Tab_Registros.TabIndex = 1
        Me.Tab_Registros.Text = "Registros"
        '
        'Tab_Grafico
        '
        Me.Tab_Grafico.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Tab_Grafico.Controls.Add(Me.Chart1)
        Me.Tab_Grafico.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Grafico.Name = "Tab_Grafico"
        Me.Tab_Grafico.Size = New System.Drawing.Size(737, 316)
        Me.Tab_Grafico.TabIndex = 4
        Me.Tab_Grafico.Text = "Grafico Registro"
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart1.BorderlineWidth = 2
        ChartArea1.AxisX.LabelStyle.Format = "hh:mm:ss tt"
        ChartArea1.AxisX.Title = "Horas"
        ChartArea1.AxisY.Title = "Unidades"
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.ContextMenuStrip = Me.ContextMenuStrip3
        Legend1.Alignment = System.Drawing.StringAlignment.Center
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(12, 13)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Me.Chart1.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.Blue, System.Drawing.Color.Green}
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Legend = "Legend1"
        Series1.LegendText = "Actual"
        Series1.MarkerBorderWidth = 2
        Series1.Name = "Series1"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Legend = "Legend1"
        Series2.LegendText = "Acumulado"
        Series2.Name = "Series2"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Size = New System.Drawing.Size(712, 289)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuardarImagenToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(160, 26)
        '
        'Tab_Historia
        '
        Me.Tab_Historia.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Tab_Historia.Controls.Add(Me.bt_copiar)
        Me.Tab_Historia.Controls.Add(Me.bt_cargar)
        Me.Tab_Historia.Controls.Add(Me.DataGridView2)
        Me.Tab_Historia.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Historia.Name = "Tab_Historia"
        Me.Tab_Historia.Size = New System.Drawing.Size(737, 316)
        Me.Tab_Historia.TabIndex = 3
        Me.Tab_Historia.Text = "Historia"
        '
        'bt_copiar
        '
        Me.bt_copiar.BackColor = System.Drawing.Color.Transparent
        Me.bt_copiar.ColorClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_copiar.ColorOscuro = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_copiar.EstadoActual = TelvoRa.VSBoton1.Estado.Normal
        Me.bt_copiar.ForeColor = System.Drawing.Color.Black
        Me.bt_copiar.ForeColor2 = System.Drawing.Color.White
        Me.bt_copiar.Location = New System.Drawing.Point(597, 80)
        Me.bt_copiar.ModoClick = TelvoRa.VSBoton1.Modo.Temporizador
        Me.bt_copiar.Name = "bt_copiar"
        Me.bt_copiar.SeleccionClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_copiar.SeleccionOscuro = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_copiar.Size = New System.Drawing.Size(99, 44)
        Me.bt_copiar.TabIndex = 19
        Me.bt_copiar.Text = "Copiar"
        Me.bt_copiar.UseVisualStyleBackColor = True
        '
        'bt_cargar
        '
        Me.bt_cargar.BackColor = System.Drawing.Color.Transparent
        Me.bt_cargar.ColorClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_cargar.ColorOscuro = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_cargar.EstadoActual = TelvoRa.VSBoton1.Estado.Normal
        Me.bt_cargar.ForeColor = System.Drawing.Color.Black
        Me.bt_cargar.ForeColor2 = System.Drawing.Color.White
        Me.bt_cargar.Location = New System.Drawing.Point(597, 30)
        Me.bt_cargar.ModoClick = TelvoRa.VSBoton1.Modo.Temporizador
        Me.bt_cargar.Name = "bt_cargar"
        Me.bt_cargar.SeleccionClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_cargar.SeleccionOscuro = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_cargar.Size = New System.Drawing.Size(99, 44)
        Me.bt_cargar.TabIndex = 18
        Me.bt_cargar.Text = "Abrir Archivo"
        Me.bt_cargar.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridView2.Location = New System.Drawing.Point(4, 9)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridView2.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.DataGridView2.Size = New System.Drawing.Size(563, 304)
        Me.DataGridView2.TabIndex = 17
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "id_registro"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn1.HeaderText = "Registro"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "hora"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.Format = "hh:mm:ss tt"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn2.HeaderText = "Hora"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "turno"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn3.HeaderText = "Turno"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "valor_turno"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.Format = "##,##0"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn4.HeaderText = "Valor Actual"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "valor_acumulado"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.Format = "##,##0"
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn5.HeaderText = "Valor Acumulado"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'Tab_Grafico2
        '
        Me.Tab_Grafico2.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Tab_Grafico2.Controls.Add(Me.Chart2)
        Me.Tab_Grafico2.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Grafico2.Name = "Tab_Grafico2"
        Me.Tab_Grafico2.Size = New System.Drawing.Size(737, 316)
        Me.Tab_Grafico2.TabIndex = 5
        Me.Tab_Grafico2.Text = "Gráfico Historia"
        '
        'Chart2
        '
        Me.Chart2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea2.AxisX.LabelStyle.Format = "hh:mm:ss tt"
        ChartArea2.AxisX.Title = "Horas"
        ChartArea2.AxisY.Title = "Unidades"
        ChartArea2.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea2)
        Me.Chart2.ContextMenuStrip = Me.ContextMenuStrip4
        Legend2.Alignment = System.Drawing.StringAlignment.Center
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend2.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend2)
        Me.Chart2.Location = New System.Drawing.Point(12, 14)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Me.Chart2.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.Red, System.Drawing.Color.Purple}
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Legend = "Legend1"
        Series3.LegendText = "Actual"
        Series3.MarkerBorderWidth = 2
        Series3.Name = "Series1"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Legend = "Legend1"
        Series4.LegendText = "Acumulado"
        Series4.Name = "Series2"
        Me.Chart2.Series.Add(Series3)
        Me.Chart2.Series.Add(Series4)
        Me.Chart2.Size = New System.Drawing.Size(712, 289)
        Me.Chart2.TabIndex = 1
        Me.Chart2.Text = "Chart2"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuardarImagenToolStripMenuItem1})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(160, 26)
        '
        'Tab_Turnos
        '
        Me.Tab_Turnos.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Tab_Turnos.Controls.Add(Me.ListView1)
        Me.Tab_Turnos.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Turnos.Name = "Tab_Turnos"
        Me.Tab_Turnos.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Turnos.Size = New System.Drawing.Size(737, 316)
        Me.Tab_Turnos.TabIndex = 0
        Me.Tab_Turnos.Text = "Programación de turnos"
        '
        'Tab_Mensajes
        '
        Me.Tab_Mensajes.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Tab_Mensajes.Controls.Add(Me.ListView2)
        Me.Tab_Mensajes.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Mensajes.Name = "Tab_Mensajes"
        Me.Tab_Mensajes.Size = New System.Drawing.Size(737, 316)
        Me.Tab_Mensajes.TabIndex = 2
        Me.Tab_Mensajes.Text = "Programación de mensajes"
        '
        'ListView2
        '
        Me.ListView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.Location = New System.Drawing.Point(15, 16)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(703, 284)
        Me.ListView2.SmallImageList = Me.ImageList1
        Me.ListView2.TabIndex = 0
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Mensaje"
        Me.ColumnHeader1.Width = 530
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Tiempo"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Repeticiones"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 75
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarToolStripMenuItem1, Me.EfectosToolStripMenuItem, Me.EditarToolStripMenuItem1, Me.FuncionesToolStripMenuItem, Me.EliminarToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(153, 136)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "scroll_derecha.ico")
        Me.ImageList1.Images.SetKeyName(1, "parpadeo_2Hz.ico")
        Me.ImageList1.Images.SetKeyName(2, "parpadeo_4Hz.ico")
        Me.ImageList1.Images.SetKeyName(3, "parpadeo_8Hz.ico")
        Me.ImageList1.Images.SetKeyName(4, "scroll_salida_abajo.ico")
        Me.ImageList1.Images.SetKeyName(5, "scroll_salida_arriba.ico")
        Me.ImageList1.Images.SetKeyName(6, "scroll_entrada_abajo.ico")
        Me.ImageList1.Images.SetKeyName(7, "scroll_entrada_arriba.ico")
        Me.ImageList1.Images.SetKeyName(8, "letras_entran.ico")
        Me.ImageList1.Images.SetKeyName(9, "letras_salen.ico")
        Me.ImageList1.Images.SetKeyName(10, "filas_entran.ico")
        Me.ImageList1.Images.SetKeyName(11, "filas_salen.ico")
        Me.ImageList1.Images.SetKeyName(12, "columnas_entran.ico")
        Me.ImageList1.Images.SetKeyName(13, "columnas_salen.ico")
        Me.ImageList1.Images.SetKeyName(14, "scroll_izquierda.ico")
        Me.ImageList1.Images.SetKeyName(15, "viruela_entra.ico")
        Me.ImageList1.Images.SetKeyName(16, "viruela_sale.ico")
        Me.ImageList1.Images.SetKeyName(17, "mensaje_fijo.ico")
        '
        'valor_acumulado
        '
        Me.valor_acumulado.Location = New System.Drawing.Point(432, 35)
        Me.valor_acumulado.Name = "valor_acumulado"
        Me.valor_acumulado.Size = New System.Drawing.Size(100, 20)
        Me.valor_acumulado.TabIndex = 20
        Me.valor_acumulado.Text = "0"
        Me.valor_acumulado.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(432, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Conteo acumulado"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(616, 15)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox1.TabIndex = 21
        Me.CheckBox1.Text = "Automatizar conteo"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(616, 37)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox2.TabIndex = 22
        Me.CheckBox2.Text = "Automatizar mensajes"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.CheckBox3.Location = New System.Drawing.Point(616, 60)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox3.TabIndex = 23
        Me.CheckBox3.Text = "Automatizar grabación"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'bt_cero
        '
        Me.bt_cero.BackColor = System.Drawing.Color.Transparent
        Me.bt_cero.ColorClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_cero.ColorOscuro = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_cero.EstadoActual = TelvoRa.VSBoton1.Estado.Normal
        Me.bt_cero.ForeColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bt_cero.ForeColor2 = System.Drawing.Color.Black
        Me.bt_cero.Location = New System.Drawing.Point(326, 61)
        Me.bt_cero.ModoClick = TelvoRa.VSBoton1.Modo.Temporizador
        Me.bt_cero.Name = "bt_cero"
        Me.bt_cero.SeleccionClaro = System.Drawing.Color.Yellow
        Me.bt_cero.SeleccionOscuro = System.Drawing.Color.Orange
        Me.bt_cero.Size = New System.Drawing.Size(100, 30)
        Me.bt_cero.TabIndex = 17
        Me.bt_cero.Text = "Volver a cero"
        Me.bt_cero.UseVisualStyleBackColor = True
        '
        'bt_grabar
        '
        Me.bt_grabar.BackColor = System.Drawing.Color.Transparent
        Me.bt_grabar.ColorClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_grabar.ColorOscuro = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_grabar.EstadoActual = TelvoRa.VSBoton1.Estado.Normal
        Me.bt_grabar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bt_grabar.ForeColor2 = System.Drawing.Color.Black
        Me.bt_grabar.Location = New System.Drawing.Point(220, 61)
        Me.bt_grabar.ModoClick = TelvoRa.VSBoton1.Modo.Interruptor
        Me.bt_grabar.Name = "bt_grabar"
        Me.bt_grabar.SeleccionClaro = System.Drawing.Color.Yellow
        Me.bt_grabar.SeleccionOscuro = System.Drawing.Color.Orange
        Me.bt_grabar.Size = New System.Drawing.Size(100, 30)
        Me.bt_grabar.TabIndex = 10
        Me.bt_grabar.Text = "Grabar"
        Me.bt_grabar.UseVisualStyleBackColor = True
        '
        'bt_enviar
        '
        Me.bt_enviar.BackColor = System.Drawing.Color.Transparent
        Me.bt_enviar.ColorClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_enviar.ColorOscuro = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_enviar.EstadoActual = TelvoRa.VSBoton1.Estado.Normal
        Me.bt_enviar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bt_enviar.ForeColor2 = System.Drawing.Color.Black
        Me.bt_enviar.Location = New System.Drawing.Point(114, 61)
        Me.bt_enviar.ModoClick = TelvoRa.VSBoton1.Modo.Interruptor
        Me.bt_enviar.Name = "bt_enviar"
        Me.bt_enviar.SeleccionClaro = System.Drawing.Color.Yellow
        Me.bt_enviar.SeleccionOscuro = System.Drawing.Color.Orange
        Me.bt_enviar.Size = New System.Drawing.Size(100, 30)
        Me.bt_enviar.TabIndex = 6
        Me.bt_enviar.Text = "Enviar Mensajes"
        Me.bt_enviar.UseVisualStyleBackColor = True
        '
        'bt_conectar
        '
        Me.bt_conectar.BackColor = System.Drawing.Color.Transparent
        Me.bt_conectar.ColorClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_conectar.ColorOscuro = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_conectar.EstadoActual = TelvoRa.VSBoton1.Estado.Normal
        Me.bt_conectar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bt_conectar.ForeColor2 = System.Drawing.Color.Black
        Me.bt_conectar.Location = New System.Drawing.Point(8, 61)
        Me.bt_conectar.ModoClick = TelvoRa.VSBoton1.Modo.Interruptor
        Me.bt_conectar.Name = "bt_conectar"
        Me.bt_conectar.SeleccionClaro = System.Drawing.Color.Yellow
        Me.bt_conectar.SeleccionOscuro = System.Drawing.Color.Orange
        Me.bt_conectar.Size = New System.Drawing.Size(100, 30)
        Me.bt_conectar.TabIndex = 0
        Me.bt_conectar.Text = "Conectar"
        Me.bt_conectar.UseVisualStyleBackColor = True
        '
        'bt_cero2
        '
        Me.bt_cero2.BackColor = System.Drawing.Color.Transparent
        Me.bt_cero2.ColorClaro = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.bt_cero2.ColorOscuro = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.bt_cero2.EstadoActual = TelvoRa.VSBoton1.Estado.Normal
        Me.bt_cero2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bt_cero2.ForeColor2 = System.Drawing.Color.Black
        Me.bt_cero2.Location = New System.Drawing.Point(432, 61)
        Me.bt_cero2.ModoClick = TelvoRa.VSBoton1.Modo.Temporizador
        Me.bt_cero2.Name = "bt_cero2"
        Me.bt_cero2.SeleccionClaro = System.Drawing.Color.Yellow
        Me.bt_cero2.SeleccionOscuro = System.Drawing.Color.Orange
        Me.bt_cero2.Size = New System.Drawing.Size(100, 30)
        Me.bt_cero2.TabIndex = 24
        Me.bt_cero2.Text = "Volver a cero"
        Me.bt_cero2.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(616, 83)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox4.TabIndex = 25
        Me.CheckBox4.Text = "Automatizar ceros"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'valor_multiplicador
        '
        Me.valor_multiplicador.Location = New System.Drawing.Point(538, 35)
        Me.valor_multiplicador.Name = "valor_multiplicador"
        Me.valor_multiplicador.Size = New System.Drawing.Size(72, 20)
        Me.valor_multiplicador.TabIndex = 26
        Me.valor_multiplicador.Text = "1"
        Me.valor_multiplicador.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(538, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Multiplicador"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GuardarImagenToolStripMenuItem
        '
        Me.GuardarImagenToolStripMenuItem.Image = My.Resources.Resources.guardar
        Me.GuardarImagenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.GuardarImagenToolStripMenuItem.Name = "GuardarImagenToolStripMenuItem"
        Me.GuardarImagenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.GuardarImagenToolStripMenuItem.Text = "Guardar imagen"
        '
        'GuardarImagenToolStripMenuItem1
        '
        Me.GuardarImagenToolStripMenuItem1.Image = My.Resources.Resources.guardar
        Me.GuardarImagenToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Teal
        Me.GuardarImagenToolStripMenuItem1.Name = "GuardarImagenToolStripMenuItem1"
        Me.GuardarImagenToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.GuardarImagenToolStripMenuItem1.Text = "Guardar imagen"
        '
        'AgregarToolStripMenuItem
        '
        Me.AgregarToolStripMenuItem.Image = My.Resources.Resources.mas
        Me.AgregarToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.AgregarToolStripMenuItem.Name = "AgregarToolStripMenuItem"
        Me.AgregarToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.AgregarToolStripMenuItem.Text = "Agregar"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IniciaToolStripMenuItem, Me.TerminaToolStripMenuItem})
        Me.EditarToolStripMenuItem.Image = My.Resources.Resources.propiedades
        Me.EditarToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'IniciaToolStripMenuItem
        '
        Me.IniciaToolStripMenuItem.Image = My.Resources.Resources.boton_verde
        Me.IniciaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.IniciaToolStripMenuItem.Name = "IniciaToolStripMenuItem"
        Me.IniciaToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.IniciaToolStripMenuItem.Text = "Inicia"
        '
        'TerminaToolStripMenuItem
        '
        Me.TerminaToolStripMenuItem.Image = My.Resources.Resources.boton_rojo
        Me.TerminaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TerminaToolStripMenuItem.Name = "TerminaToolStripMenuItem"
        Me.TerminaToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.TerminaToolStripMenuItem.Text = "Termina"
        '
        'EliminarToolStripMenuItem
        '
        Me.EliminarToolStripMenuItem.Image = My.Resources.Resources.menos
        Me.EliminarToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.EliminarToolStripMenuItem.Name = "EliminarToolStripMenuItem"
        Me.EliminarToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EliminarToolStripMenuItem.Text = "Eliminar"
        '
        'AgregarToolStripMenuItem1
        '
        Me.AgregarToolStripMenuItem1.Image = My.Resources.Resources.mas
        Me.AgregarToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Teal
        Me.AgregarToolStripMenuItem1.Name = "AgregarToolStripMenuItem1"
        Me.AgregarToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.AgregarToolStripMenuItem1.Text = "Agregar"
        '
        'EfectosToolStripMenuItem
        '
        Me.EfectosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScrollDerechaToolStripMenuItem, Me.ScrollIzquierdaToolStripMenuItem, Me.Parpadeo2HzToolStripMenuItem, Me.Parpadeo4HzToolStripMenuItem, Me.Parpadeo8HzToolStripMenuItem, Me.ScrollAbajoSalidaToolStripMenuItem, Me.ScrollArribaSalidaToolStripMenuItem, Me.ScrollAbajoEntradaToolStripMenuItem, Me.ScrollArribaEntradaToolStripMenuItem, Me.ScrollLetrasLleganToolStripMenuItem, Me.ScrollLetrasSalenToolStripMenuItem, Me.ScrollFilasEntranToolStripMenuItem, Me.ScrollFilasSalenToolStripMenuItem, Me.ScrollColumnasEntranToolStripMenuItem, Me.ScrollColumnasSalenToolStripMenuItem, Me.ViruelaEntraToolStripMenuItem, Me.ViruelaSaleToolStripMenuItem, Me.MensajeFijoToolStripMenuItem})
        Me.EfectosToolStripMenuItem.Image = My.Resources.Resources.efecto
        Me.EfectosToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.EfectosToolStripMenuItem.Name = "EfectosToolStripMenuItem"
        Me.EfectosToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EfectosToolStripMenuItem.Text = "Efectos"
        '
        'ScrollDerechaToolStripMenuItem
        '
        Me.ScrollDerechaToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_derecha
        Me.ScrollDerechaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollDerechaToolStripMenuItem.Name = "ScrollDerechaToolStripMenuItem"
        Me.ScrollDerechaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollDerechaToolStripMenuItem.Text = "Scroll Derecha"
        '
        'ScrollIzquierdaToolStripMenuItem
        '
        Me.ScrollIzquierdaToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_izquierda
        Me.ScrollIzquierdaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollIzquierdaToolStripMenuItem.Name = "ScrollIzquierdaToolStripMenuItem"
        Me.ScrollIzquierdaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollIzquierdaToolStripMenuItem.Text = "Scroll Izquierda"
        '
        'Parpadeo2HzToolStripMenuItem
        '
        Me.Parpadeo2HzToolStripMenuItem.Image = My.Resources.Resources.efecto_parpadeo_2hz
        Me.Parpadeo2HzToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.Parpadeo2HzToolStripMenuItem.Name = "Parpadeo2HzToolStripMenuItem"
        Me.Parpadeo2HzToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.Parpadeo2HzToolStripMenuItem.Text = "Parpadeo 2Hz"
        '
        'Parpadeo4HzToolStripMenuItem
        '
        Me.Parpadeo4HzToolStripMenuItem.Image = My.Resources.Resources.efecto_parpadeo_4hz
        Me.Parpadeo4HzToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.Parpadeo4HzToolStripMenuItem.Name = "Parpadeo4HzToolStripMenuItem"
        Me.Parpadeo4HzToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.Parpadeo4HzToolStripMenuItem.Text = "Parpadeo 4Hz"
        '
        'Parpadeo8HzToolStripMenuItem
        '
        Me.Parpadeo8HzToolStripMenuItem.Image = My.Resources.Resources.efecto_parpadeo_8hz
        Me.Parpadeo8HzToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.Parpadeo8HzToolStripMenuItem.Name = "Parpadeo8HzToolStripMenuItem"
        Me.Parpadeo8HzToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.Parpadeo8HzToolStripMenuItem.Text = "Parpadeo 8Hz"
        '
        'ScrollAbajoSalidaToolStripMenuItem
        '
        Me.ScrollAbajoSalidaToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_abajo_salida
        Me.ScrollAbajoSalidaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollAbajoSalidaToolStripMenuItem.Name = "ScrollAbajoSalidaToolStripMenuItem"
        Me.ScrollAbajoSalidaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollAbajoSalidaToolStripMenuItem.Text = "Scroll Abajo Salida"
        '
        'ScrollArribaSalidaToolStripMenuItem
        '
        Me.ScrollArribaSalidaToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_arriba_salida
        Me.ScrollArribaSalidaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollArribaSalidaToolStripMenuItem.Name = "ScrollArribaSalidaToolStripMenuItem"
        Me.ScrollArribaSalidaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollArribaSalidaToolStripMenuItem.Text = "Scroll Arriba Salida"
        '
        'ScrollAbajoEntradaToolStripMenuItem
        '
        Me.ScrollAbajoEntradaToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_abajo_entrada
        Me.ScrollAbajoEntradaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollAbajoEntradaToolStripMenuItem.Name = "ScrollAbajoEntradaToolStripMenuItem"
        Me.ScrollAbajoEntradaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollAbajoEntradaToolStripMenuItem.Text = "Scroll Abajo Entrada"
        '
        'ScrollArribaEntradaToolStripMenuItem
        '
        Me.ScrollArribaEntradaToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_arriba_entrada
        Me.ScrollArribaEntradaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollArribaEntradaToolStripMenuItem.Name = "ScrollArribaEntradaToolStripMenuItem"
        Me.ScrollArribaEntradaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollArribaEntradaToolStripMenuItem.Text = "Scroll Arriba Entrada"
        '
        'ScrollLetrasLleganToolStripMenuItem
        '
        Me.ScrollLetrasLleganToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_letras_entran
        Me.ScrollLetrasLleganToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollLetrasLleganToolStripMenuItem.Name = "ScrollLetrasLleganToolStripMenuItem"
        Me.ScrollLetrasLleganToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollLetrasLleganToolStripMenuItem.Text = "Letras Entran"
        '
        'ScrollLetrasSalenToolStripMenuItem
        '
        Me.ScrollLetrasSalenToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_letras_salen
        Me.ScrollLetrasSalenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollLetrasSalenToolStripMenuItem.Name = "ScrollLetrasSalenToolStripMenuItem"
        Me.ScrollLetrasSalenToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollLetrasSalenToolStripMenuItem.Text = "Letras Salen"
        '
        'ScrollFilasEntranToolStripMenuItem
        '
        Me.ScrollFilasEntranToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_filas_entran
        Me.ScrollFilasEntranToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollFilasEntranToolStripMenuItem.Name = "ScrollFilasEntranToolStripMenuItem"
        Me.ScrollFilasEntranToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollFilasEntranToolStripMenuItem.Text = "Filas Entran"
        '
        'ScrollFilasSalenToolStripMenuItem
        '
        Me.ScrollFilasSalenToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_filas_salen
        Me.ScrollFilasSalenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollFilasSalenToolStripMenuItem.Name = "ScrollFilasSalenToolStripMenuItem"
        Me.ScrollFilasSalenToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollFilasSalenToolStripMenuItem.Text = "Filas Salen"
        '
        'ScrollColumnasEntranToolStripMenuItem
        '
        Me.ScrollColumnasEntranToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_columnas_entran
        Me.ScrollColumnasEntranToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollColumnasEntranToolStripMenuItem.Name = "ScrollColumnasEntranToolStripMenuItem"
        Me.ScrollColumnasEntranToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollColumnasEntranToolStripMenuItem.Text = "Columnas Entran"
        '
        'ScrollColumnasSalenToolStripMenuItem
        '
        Me.ScrollColumnasSalenToolStripMenuItem.Image = My.Resources.Resources.efecto_scroll_columnas_salen
        Me.ScrollColumnasSalenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ScrollColumnasSalenToolStripMenuItem.Name = "ScrollColumnasSalenToolStripMenuItem"
        Me.ScrollColumnasSalenToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScrollColumnasSalenToolStripMenuItem.Text = "Columnas Salen"
        '
        'ViruelaEntraToolStripMenuItem
        '
        Me.ViruelaEntraToolStripMenuItem.Image = My.Resources.Resources.efecto_viruela_entra
        Me.ViruelaEntraToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ViruelaEntraToolStripMenuItem.Name = "ViruelaEntraToolStripMenuItem"
        Me.ViruelaEntraToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ViruelaEntraToolStripMenuItem.Text = "Viruela Entra"
        '
        'ViruelaSaleToolStripMenuItem
        '
        Me.ViruelaSaleToolStripMenuItem.Image = My.Resources.Resources.efecto_viruela_sale
        Me.ViruelaSaleToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ViruelaSaleToolStripMenuItem.Name = "ViruelaSaleToolStripMenuItem"
        Me.ViruelaSaleToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ViruelaSaleToolStripMenuItem.Text = "Viruela Sale"
        '
        'MensajeFijoToolStripMenuItem
        '
        Me.MensajeFijoToolStripMenuItem.Image = My.Resources.Resources.efecto_mensaje_fijo
        Me.MensajeFijoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.MensajeFijoToolStripMenuItem.Name = "MensajeFijoToolStripMenuItem"
        Me.MensajeFijoToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.MensajeFijoToolStripMenuItem.Text = "Mensaje Fijo"
        '
        'EditarToolStripMenuItem1
        '
        Me.EditarToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextoToolStripMenuItem, Me.TiempoToolStripMenuItem, Me.RepeticionesToolStripMenuItem})
        Me.EditarToolStripMenuItem1.Image = My.Resources.Resources.propiedades
        Me.EditarToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Teal
        Me.EditarToolStripMenuItem1.Name = "EditarToolStripMenuItem1"
        Me.EditarToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.EditarToolStripMenuItem1.Text = "Editar"
        '
        'TextoToolStripMenuItem
        '
        Me.TextoToolStripMenuItem.Image = CType(resources.GetObject("TextoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TextoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TextoToolStripMenuItem.Name = "TextoToolStripMenuItem"
        Me.TextoToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.TextoToolStripMenuItem.Text = "Texto"
        '
        'TiempoToolStripMenuItem
        '
        Me.TiempoToolStripMenuItem.Image = My.Resources.Resources.reloj
        Me.TiempoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TiempoToolStripMenuItem.Name = "TiempoToolStripMenuItem"
        Me.TiempoToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.TiempoToolStripMenuItem.Text = "Tiempo"
        '
        'RepeticionesToolStripMenuItem
        '
        Me.RepeticionesToolStripMenuItem.Image = My.Resources.Resources.cambiar
        Me.RepeticionesToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.RepeticionesToolStripMenuItem.Name = "RepeticionesToolStripMenuItem"
        Me.RepeticionesToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.RepeticionesToolStripMenuItem.Text = "Repeticiones"
        '
        'FuncionesToolStripMenuItem
        '
        Me.FuncionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ValorActualToolStripMenuItem, Me.ValorAcumuladoToolStripMenuItem, Me.FechaToolStripMenuItem, Me.HoraToolStripMenuItem, Me.TurnoToolStripMenuItem, Me.RepeticiónActualToolStripMenuItem, Me.TiempoPerdidoEnSegundosToolStripMenuItem, Me.TiempoPerdidoEnMinutosToolStripMenuItem, Me.TiempoPerdidoEnHorasToolStripMenuItem, Me.TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem, Me.TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem, Me.TiempoPerdidoEnHorasDelTurnoToolStripMenuItem})
        Me.FuncionesToolStripMenuItem.Image = My.Resources.Resources.funcion
        Me.FuncionesToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.FuncionesToolStripMenuItem.Name = "FuncionesToolStripMenuItem"
        Me.FuncionesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.FuncionesToolStripMenuItem.Text = "Funciones"
        '
        'ValorActualToolStripMenuItem
        '
        Me.ValorActualToolStripMenuItem.Image = My.Resources.Resources.uno
        Me.ValorActualToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ValorActualToolStripMenuItem.Name = "ValorActualToolStripMenuItem"
        Me.ValorActualToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ValorActualToolStripMenuItem.Text = "Valor actual"
        '
        'ValorAcumuladoToolStripMenuItem
        '
        Me.ValorAcumuladoToolStripMenuItem.Image = My.Resources.Resources.dos
        Me.ValorAcumuladoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.ValorAcumuladoToolStripMenuItem.Name = "ValorAcumuladoToolStripMenuItem"
        Me.ValorAcumuladoToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ValorAcumuladoToolStripMenuItem.Text = "Valor acumulado"
        '
        'FechaToolStripMenuItem
        '
        Me.FechaToolStripMenuItem.Image = My.Resources.Resources.tres
        Me.FechaToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.FechaToolStripMenuItem.Name = "FechaToolStripMenuItem"
        Me.FechaToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.FechaToolStripMenuItem.Text = "Fecha"
        '
        'HoraToolStripMenuItem
        '
        Me.HoraToolStripMenuItem.Image = My.Resources.Resources.cuatro
        Me.HoraToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.HoraToolStripMenuItem.Name = "HoraToolStripMenuItem"
        Me.HoraToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.HoraToolStripMenuItem.Text = "Hora"
        '
        'TurnoToolStripMenuItem
        '
        Me.TurnoToolStripMenuItem.Image = My.Resources.Resources.cinco
        Me.TurnoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TurnoToolStripMenuItem.Name = "TurnoToolStripMenuItem"
        Me.TurnoToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.TurnoToolStripMenuItem.Text = "Turno"
        '
        'RepeticiónActualToolStripMenuItem
        '
        Me.RepeticiónActualToolStripMenuItem.Image = My.Resources.Resources.seis
        Me.RepeticiónActualToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.RepeticiónActualToolStripMenuItem.Name = "RepeticiónActualToolStripMenuItem"
        Me.RepeticiónActualToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.RepeticiónActualToolStripMenuItem.Text = "Repetición actual"
        '
        'TiempoPerdidoEnSegundosToolStripMenuItem
        '
        Me.TiempoPerdidoEnSegundosToolStripMenuItem.Image = My.Resources.Resources.siete
        Me.TiempoPerdidoEnSegundosToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TiempoPerdidoEnSegundosToolStripMenuItem.Name = "TiempoPerdidoEnSegundosToolStripMenuItem"
        Me.TiempoPerdidoEnSegundosToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.TiempoPerdidoEnSegundosToolStripMenuItem.Text = "Tiempo perdido en segundos"
        '
        'TiempoPerdidoEnMinutosToolStripMenuItem
        '
        Me.TiempoPerdidoEnMinutosToolStripMenuItem.Image = My.Resources.Resources.ocho
        Me.TiempoPerdidoEnMinutosToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TiempoPerdidoEnMinutosToolStripMenuItem.Name = "TiempoPerdidoEnMinutosToolStripMenuItem"
        Me.TiempoPerdidoEnMinutosToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.TiempoPerdidoEnMinutosToolStripMenuItem.Text = "Tiempo perdido en minutos"
        '
        'TiempoPerdidoEnHorasToolStripMenuItem
        '
        Me.TiempoPerdidoEnHorasToolStripMenuItem.Image = My.Resources.Resources.nueve
        Me.TiempoPerdidoEnHorasToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TiempoPerdidoEnHorasToolStripMenuItem.Name = "TiempoPerdidoEnHorasToolStripMenuItem"
        Me.TiempoPerdidoEnHorasToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.TiempoPerdidoEnHorasToolStripMenuItem.Text = "Tiempo perdido en horas"
        '
        'TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem
        '
        Me.TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem.Image = My.Resources.Resources.diez
        Me.TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem.Name = "TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem"
        Me.TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem.Text = "Tiempo perdido en segundos del turno"
        '
        'TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem
        '
        Me.TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem.Image = My.Resources.Resources.once
        Me.TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem.Name = "TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem"
        Me.TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem.Text = "Tiempo perdido en minutos del turno"
        '
        'TiempoPerdidoEnHorasDelTurnoToolStripMenuItem
        '
        Me.TiempoPerdidoEnHorasDelTurnoToolStripMenuItem.Image = My.Resources.Resources.doce
        Me.TiempoPerdidoEnHorasDelTurnoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Teal
        Me.TiempoPerdidoEnHorasDelTurnoToolStripMenuItem.Name = "TiempoPerdidoEnHorasDelTurnoToolStripMenuItem"
        Me.TiempoPerdidoEnHorasDelTurnoToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.TiempoPerdidoEnHorasDelTurnoToolStripMenuItem.Text = "Tiempo perdido en horas del turno"
        '
        'EliminarToolStripMenuItem1
        '
        Me.EliminarToolStripMenuItem1.Image = My.Resources.Resources.menos
        Me.EliminarToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Teal
        Me.EliminarToolStripMenuItem1.Name = "EliminarToolStripMenuItem1"
        Me.EliminarToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.EliminarToolStripMenuItem1.Text = "Eliminar"
        '
        'dispositivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(761, 477)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.valor_multiplicador)
        Me.Controls.Add(Me.bt_cero2)
        Me.Controls.Add(Me.valor_acumulado)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.bt_cero)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.tiempo_de_registro)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.bt_grabar)
        Me.Controls.Add(Me.valor_actual)
        Me.Controls.Add(Me.bt_enviar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.puerto_letrero)
        Me.Controls.Add(Me.puerto_dispositivo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bt_conectar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dispositivo"
        Me.Text = "dispositivo"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_Registros.ResumeLayout(False)
        Me.Tab_Grafico.ResumeLayout(False)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.Tab_Historia.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Grafico2.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.Tab_Turnos.ResumeLayout(False)
        Me.Tab_Mensajes.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
