' A form that counts pulses arriving on one serial port and manages a second serial port, showing
' the counts in text boxes and logging them to one XML file per form title per day. On load it
' configures both ports, restores the raw counts from the text boxes and redisplays them scaled by
' the multiplier, binds the log DataSet to the grid and chart, and can press the connect, send and
' record buttons. Connecting starts a background thread running Leer, which counts rising edges in
' the port data and hands display updates to the UI thread with BeginInvoke. Closing and disposal
' clear each worker's continuation flag, wait for the worker to end and then close the ports,
' while edits to ports and counts are written back to the parent form's DataSet.
Partial Public Class dispositivo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each flag is cleared before its Join, because the worker loops test it to end. The sending
    ''' worker thr3 is waited for before the end-of-writing bytes are sent and SerialPort2 is
    ''' closed, so those bytes go out after that worker has stopped. thr2 and the reading thread thr
    ''' are stopped before SerialPort1 is closed.
    ''' </summary>
    Private Sub dispositivo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            continuar3 = False
            If Not thr3 Is Nothing Then
                If thr3.IsAlive Then
                    thr3.Join()
                End If
            End If
            ' A closed port skips both the final write and the close.
            If SerialPort2.IsOpen Then
                'enviar final de escritura
                Dim bytes() As Byte = Volver_a_secuencia_normal()
                SerialPort2.Write(bytes, 0, bytes.Length)
                SerialPort2.Close()

            End If
            continuar2 = False
            If Not thr2 Is Nothing Then
                If thr2.IsAlive Then
                    thr2.Join()
                End If
            End If
            continuar = False
            If Not thr Is Nothing Then
                If thr.IsAlive Then
                    thr.Join()
                End If
            End If
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same order as the Disposed handler, but leaves SerialPort2 open. The
    ''' end-of-writing sequence and that close happen when the form is disposed afterwards.
    ''' </summary>
    Private Sub dispositivo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            continuar3 = False
            If Not thr3 Is Nothing Then
                If thr3.IsAlive Then
                    ' The sending worker ends with calls to this thread, so they are served while
                    ' it is waited for.
                    Do While thr3.IsAlive
                        Application.DoEvents()
                    Loop
                End If
            End If
            ' Join blocks the UI thread until the loop sees its flag cleared. For Leer this can
            ' take up to the 500 ms read timeout of SerialPort1.
            continuar2 = False
            If Not thr2 Is Nothing Then
                If thr2.IsAlive Then
                    thr2.Join()
                End If
            End If
            continuar = False
            If Not thr Is Nothing Then
                If thr.IsAlive Then
                    thr.Join()
                End If
            End If
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub dispositivo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Pintar_Menu(Me.ContextMenuStrip1.Items)
            Pintar_Menu(Me.ContextMenuStrip2.Items)
            Pintar_Menu(Me.ContextMenuStrip3.Items)
            Pintar_Menu(Me.ContextMenuStrip4.Items)


            ' The 500 ms timeouts make a blocked Read in Leer return often enough to notice that
            ' continuar was cleared.
            SerialPort1.PortName = PuertoDispositivo
            SerialPort1.BaudRate = 9600
            SerialPort1.Parity = IO.Ports.Parity.None
            SerialPort1.DataBits = 8
            SerialPort1.StopBits = IO.Ports.StopBits.One
            SerialPort1.ReadTimeout = 500
            SerialPort1.WriteTimeout = 500


            SerialPort2.PortName = PuertoLetrero
            SerialPort2.BaudRate = 9600
            SerialPort2.Parity = IO.Ports.Parity.None
            SerialPort2.DataBits = 8
            SerialPort2.StopBits = IO.Ports.StopBits.One
            SerialPort2.ReadTimeout = 5000
            SerialPort2.ReadBufferSize = 500
            SerialPort2.Handshake = IO.Ports.Handshake.None
            SerialPort2.DtrEnable = False
            SerialPort2.RtsEnable = False



            ' These handlers are attached in code rather than with Handles. From here on, each
            ' edit renames the matching port and stores the text in the parent's "dispositivos"
            ' row.
            AddHandler puerto_dispositivo.TextChanged, AddressOf puerto_dispositivo_TextChanged
            AddHandler puerto_letrero.TextChanged, AddressOf puerto_letrero_TextChanged

            ' The interval is in milliseconds, so a registration time of 60 gives 60000.
            ' Non-numeric text makes CInt throw, which sends Load to its Catch and skips every
            ' later step.
            Timer2.Interval = 1000 * CInt(tiempo_de_registro.Text)
            ' The boxes hold raw counts here and are rewritten as scaled values. For example, 25
            ' with a multiplier of 2 keeps contador at 25 and shows 50.
            contador = CInt(valor_actual.Text) 'variable de conteo
            acumulador = CInt(valor_acumulado.Text)
            multiplicador = valor_multiplicador.Text() 'variable de correlacion entre el valor actual y  el contador
            valor_actual.Text = contador * multiplicador
            valor_acumulado.Text = acumulador * multiplicador


            ' The grid and both chart series read the "registro" table. Series 0 plots valor_turno
            ' and series 1 plots valor_acumulado against hora.
            Enlazar_Archivo()
            Encontrar_Turno2()
            DataGridView1.DataSource = DSR
            DataGridView1.DataMember = "registro"
            Chart1.DataSource = DSR
            Chart1.Series(0).XValueMember = "hora"
            Chart1.Series(0).XValueType = DataVisualization.Charting.ChartValueType.DateTime
            Chart1.Series(0).YValueMembers = ("valor_turno")

            Chart1.Series(1).XValueMember = "hora"
            Chart1.Series(1).XValueType = DataVisualization.Charting.ChartValueType.DateTime
            Chart1.Series(1).YValueMembers = ("valor_acumulado")


            ' The reset happens before any auto-start, so counting begins from zero. The count
            ' text handlers are not attached yet, so the zeros are not saved to the parent here.
            If CheckBox4.CheckState = CheckState.Checked Then
                contador = 0
                acumulador = 0
                valor_actual.Text = 0
                valor_acumulado.Text = 0
            End If
            ' PerformClick runs the same handler as a user click. The button's state is then set
            ' to active so it looks pressed.
            If CheckBox1.CheckState = CheckState.Checked Then
                Me.bt_conectar.PerformClick()
                bt_conectar.EstadoActual = TelvoRa.VSBoton1.Estado.Activo
            End If
            If CheckBox2.CheckState = CheckState.Checked Then
                Me.bt_enviar.PerformClick()
                bt_enviar.EstadoActual = TelvoRa.VSBoton1.Estado.Activo
            End If
            If CheckBox3.CheckState = CheckState.Checked Then
                Me.bt_grabar.PerformClick()
                bt_grabar.EstadoActual = TelvoRa.VSBoton1.Estado.Activo
            End If


            'se ralentiza por eso me lo dejo hasta el final
            AddHandler valor_actual.TextChanged, AddressOf valor_actual_TextChanged
            AddHandler valor_acumulado.TextChanged, AddressOf valor_acumulado_TextChanged
            AddHandler valor_multiplicador.TextChanged, AddressOf valor_multiplicador_TextChanged
            AddHandler tiempo_de_registro.TextChanged, AddressOf tiempo_de_registro_TextChanged

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")

        End Try
    End Sub
    ''' <summary>
    ''' Builds the log path as Documents\Contador de Pulsos\ followed by the form title with spaces
    ''' turned into underscores and the day, month and year. It loads the schema from a resource
    ''' embedded in the running assembly, then either creates the file or reads the existing one
    ''' into a fresh DSR.
    ''' </summary>
    Private Sub Enlazar_Archivo()
        Try
            If Not DSR Is Nothing Then DSR.Dispose()
            StDirectorio = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Contador de Pulsos\"
            ' The "0#" format pads day and month to two digits. A new day gives a new file name
            ' the next time this runs.
            StRegistro = Replace(Text, " ", "_") & "_" & Format(Today.Day, "0#") & "_" & Format(Today.Month, "0#") & "_" & Today.Year & ".xml"
            If Not IO.Directory.Exists(StDirectorio) Then
                IO.Directory.CreateDirectory(StDirectorio)
            End If
            Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim sInfoStream As System.IO.Stream = asm.GetManifestResourceStream(asm.GetName.Name & ".registros_de_dispositivos.xsd")

            DSR = New DataSet
            DSR.ReadXmlSchema(sInfoStream)
            sInfoStream.Close()

            ' A missing file is written out right away, so the file for the day exists before any
            ' rows are added.
            If Not IO.File.Exists(StDirectorio & StRegistro) Then
                DSR.WriteXml(StDirectorio & StRegistro)
            Else
                DSR.ReadXml(StDirectorio & StRegistro)
            End If
            ' When the table has no tiempo_perdido column after loading, one is added as Int32
            ' with a default of 0, so new rows always carry a value.
            If Not DSR.Tables("registro").Columns.Contains("tiempo_perdido") Then
                DSR.Tables("registro").Columns.Add("tiempo_perdido", Type.GetType("System.Int32"))
                DSR.Tables("registro").Columns("tiempo_perdido").DefaultValue = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub
    ''' <summary>
    ''' Runs on thr until continuar is False. Each pass sums the bytes received; a nonzero sum means
    ''' the input is active. comparador holds the previous sum, so only a change from zero to
    ''' nonzero counts. For example, sums 0, 12, 12, 0, 7 add two pulses.
    ''' </summary>
    Private Sub Leer()
        While continuar

            Try
                ' The buffer is new on each pass, so positions that Read does not fill stay zero
                ' and add nothing to the sum.
                Dim bytes() As Byte = New Byte(5) {}
                ' Read returns once at least one byte has arrived, or throws TimeoutException
                ' after 500 ms. That exception is ignored, so the loop simply checks continuar
                ' again.
                SerialPort1.Read(bytes, 0, 5)

                Dim StResultado As String = "0"

                Dim suma As Integer = 0
                For i = 0 To bytes.Length - 1
                    suma = suma + bytes(i)
                Next
                'cuando hay un flanco positivo aumenta el contador de impulsos
                If comparador = 0 And suma <> 0 Then
                    contador = contador + 1
                    acumulador = acumulador + 1
                    ' BeginInvoke queues the text writes on the UI thread without waiting for
                    ' them. The values are scaled, so contador 10 with a multiplier of 0.5 shows
                    ' "5".
                    valor_actual.BeginInvoke(New delegado_escribir_conteo(AddressOf escribir_conteo), valor_actual, (contador * multiplicador).ToString)
                    valor_acumulado.BeginInvoke(New delegado_escribir_conteo(AddressOf escribir_conteo), valor_acumulado, (acumulador * multiplicador).ToString)
                    comparador = suma
                Else
                    comparador = suma
                End If
                StatusStrip1.Items(0).Text = "Dispositivo: " & suma


            Catch ex As TimeoutException

            Catch ex As Exception
                ' A port that fails, for example when the cable is unplugged, ends the reading;
                ' Desconectar then closes it.
                continuar = False
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Excepción")
            End Try
        End While
        StatusStrip1.Items(0).Text = "Dispositivo:Desconectado"
    End Sub
    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke. Setting Text raises the count TextChanged
    ''' handlers, but those act only while bt_conectar is inactive.
    ''' </summary>
    Private Sub escribir_conteo(ByVal tbx As TextBox, ByVal StValor As String)
        Try
            tbx.Text = StValor
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Disables the parent's main menu while any of connect, send or record is running.
    ''' </summary>
    Private Sub BloquearMenus()
        DirectCast(MdiParent, principal).MainMenuStrip.Enabled = False
    End Sub
    Private Sub DesbloquearMenus()
        DirectCast(MdiParent, principal).MainMenuStrip.Enabled = True
    End Sub
    ''' <summary>
    ''' The button caption holds the state, and "Conectar" means idle. The port is opened before the
    ''' thread starts, so Leer's first Read finds it open. On disconnect, Join waits for Leer to
    ''' leave its loop before the port is closed, so no Read runs on a closed port.
    ''' </summary>
    Private Sub bt_conectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_conectar.Click
        Try
            If bt_conectar.Text = "Conectar" Then
                continuar = True
                thr = New System.Threading.Thread(AddressOf Leer)
                bt_conectar.Text = "Desconectar"
                If Not SerialPort1.IsOpen Then SerialPort1.Open()
                thr.Start()
                BloquearMenus()
            Else
                continuar = False
                bt_conectar.Text = "Conectar"
                thr.Join()
                If SerialPort1.IsOpen Then SerialPort1.Close()
                ' Menus are re-enabled only when all three buttons show their idle captions.
                If bt_conectar.Text = "Conectar" And bt_enviar.Text = "Enviar Mensajes" And bt_grabar.Text = "Grabar" Then
                    DesbloquearMenus()
                End If
            End If
        Catch ex As Exception
            ' A failing Open, for example a missing or busy port, lands here after the caption has
            ' changed. The thread never started, so IsAlive is False, and the button is reset to
            ' idle and inactive.
            continuar = False
            If Not thr Is Nothing Then
                If thr.IsAlive Then thr.Join()
            End If
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
            bt_conectar.Text = "Conectar"
            bt_conectar.EstadoActual = TelvoRa.VSBoton1.Estado.Inactivo
            If bt_conectar.Text = "Conectar" And bt_enviar.Text = "Enviar Mensajes" And bt_grabar.Text = "Grabar" Then
                DesbloquearMenus()
            End If
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub puerto_dispositivo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles puerto_dispositivo.Leave
        Try
            ' The check only warns. TextChanged has already applied the value to the port.
            If UCase(Microsoft.VisualBasic.Left(puerto_dispositivo.Text, 3)) <> "COM" Then
                MsgBox("Este puerto debe preceder con el texto COM y luego el número", MsgBoxStyle.Information, "Información")
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    Private Sub puerto_letrero_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles puerto_letrero.Leave
        Try
            If UCase(Microsoft.VisualBasic.Left(puerto_letrero.Text, 3)) <> "COM" Then
                MsgBox("Este puerto debe preceder con el texto COM y luego el número", MsgBoxStyle.Information, "Información")
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every keystroke. Setting PortName while the port is open throws, and the error is
    ''' shown in the Catch.
    ''' </summary>
    Private Sub puerto_dispositivo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If puerto_dispositivo.Text Is Nothing Then Exit Sub
            SerialPort1.PortName = puerto_dispositivo.Text
            GuardarDatoEnDS(IdDispositivo, "PuertoComDispositivo", puerto_dispositivo.Text, "dispositivos")
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    Private Sub puerto_letrero_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If puerto_letrero.Text Is Nothing Then Exit Sub
            SerialPort2.PortName = puerto_letrero.Text
            GuardarDatoEnDS(IdDispositivo, "PuertoComLetrero", puerto_letrero.Text, "dispositivos")
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    ''' <summary>
    ''' Finds the row whose primary key equals Id in the named table of the parent's DS and sets one
    ''' column. Find needs a primary key on the table. When no row matches, FILA is Nothing and the
    ''' assignment throws, which is caught and shown.
    ''' </summary>
    Private Sub GuardarDatoEnDS(ByVal Id As Integer, ByVal StVariable As String, ByVal ObValor As Object, ByVal StTabla As String)
        Try
            With DirectCast(MdiParent, principal)
                Dim DTB As DataTable
                Dim FILA As DataRow
                DTB = .DS.Tables(StTabla)
                FILA = DTB.Rows.Find(Id)
                FILA.Item(StVariable) = ObValor
            End With
        Catch EX As Exception
            MsgBox(EX.Message & EX.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    ''' <summary>
    ''' Acts only on edits made while disconnected. It converts the shown value back to a raw count:
    ''' 50 with a multiplier of 2 gives 25, and 51 gives 25.5, which CInt rounds to the even 26. A
    ''' multiplier of 0 makes the division infinite, CInt overflows and the error is shown.
    ''' </summary>
    Private Sub valor_actual_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If bt_conectar.EstadoActual = TelvoRa.VSBoton1.Estado.Inactivo Then
                'el contador es la variable que se utiliza para iterar avanzar. Por eso debe ser entera
                If Not IsNumeric(valor_actual.Text) Then
                    contador = 0
                    valor_actual.Text = "0"
                    Exit Sub
                End If
                contador = CInt(CInt(valor_actual.Text) / CDbl(valor_multiplicador.Text))

                ' The raw count is saved, as Timer2_Tick saves it and the load reads it.
                GuardarDatoEnDS(IdDispositivo, "ValorActual", contador, "dispositivos")
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")

        End Try

    End Sub
    ''' <summary>
    ''' Works like valor_actual_TextChanged for the accumulated value. Non-numeric text resets it to
    ''' zero, and setting "0" raises this handler again, which then saves a raw 0.
    ''' </summary>
    Private Sub valor_acumulado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If bt_conectar.EstadoActual = TelvoRa.VSBoton1.Estado.Inactivo Then
                If Not IsNumeric(valor_acumulado.Text) Then
                    acumulador = 0
                    valor_acumulado.Text = "0"
                    Exit Sub
                End If
                ' For example, 90 shown with a multiplier of 3 stores a raw acumulador of 30.
                acumulador = CInt(CInt(valor_acumulado.Text) / CDbl(valor_multiplicador.Text))

                GuardarDatoEnDS(IdDispositivo, "ValorAcumulado", acumulador, "dispositivos")
            End If

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")

        End Try

    End Sub

End Class
