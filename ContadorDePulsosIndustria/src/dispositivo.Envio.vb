' Runs the form's message sending to the sign over SerialPort2 and stores the form's auto-option
' checkboxes in the device's row. The enviar button starts a background thread running Mensajes,
' and the flag continuar3 is shared by both threads: the button sets it and the loop checks it.
' Each time the device answers with byte 85, the UI thread advances idx_actual and rep_actual
' through ListView2 and fills in the message's placeholders, and the worker then sends the
' message. Stopping sends the normal-sequence command and clears the flag; the worker then closes
' the port and restores the button.
Imports System.IO.Ports
Imports System.Threading
Imports System.IO

Partial Public Class dispositivo
    Inherits System.Windows.Forms.Form

    '*******************************************************************
    'Se agrega para que los mensajes se envien en un thread aparte

    '*******************************************************************
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Try
            ' The checkbox state is stored as a True/False value in the "dispositivos" table for
            ' this device, and the three checkbox handlers differ only in the column they write.
            If CheckBox2.CheckState = CheckState.Checked Then
                Call GuardarDatoEnDS(IdDispositivo, "AutoMensajes", True, "dispositivos")
            Else
                Call GuardarDatoEnDS(IdDispositivo, "AutoMensajes", False, "dispositivos")
            End If
        Catch ex As Exception
            ' The error is shown with its stack trace and not rethrown, so the checkbox keeps its
            ' new state.
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Try
            If CheckBox3.CheckState = CheckState.Checked Then
                Call GuardarDatoEnDS(IdDispositivo, "AutoGrabar", True, "dispositivos")
            Else
                Call GuardarDatoEnDS(IdDispositivo, "AutoGrabar", False, "dispositivos")
            End If
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Try
            If CheckBox4.CheckState = CheckState.Checked Then
                Call GuardarDatoEnDS(IdDispositivo, "AutoCeros", True, "dispositivos")
            Else
                Call GuardarDatoEnDS(IdDispositivo, "AutoCeros", False, "dispositivos")
            End If
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' The button's caption holds the on/off state: "Enviar Mensajes" means idle, and any other
    ''' caption means sending, so the next click takes the stop branch.
    ''' </summary>
    Private Sub bt_enviar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_enviar.Click
        'Para que funcione el thread
        Try
            'Para que funcione el hilo
            If bt_enviar.Text = "Enviar Mensajes" Then
                bt_enviar.Text = "Enviando..."
                continuar3 = True 'Si se pone False el thread deja de ejecutarse
                'Abrimos puerto
                If SerialPort2.IsOpen = False Then
                    SerialPort2.Open() 'Abrimos puerto
                End If
                ' The worker starts before the first write, so it is already reading the port when
                ' the device's answer can arrive.
                thr3 = New Thread(AddressOf Mensajes)
                thr3.Start()
                Dim Data2() As Byte 'Arreglo auxiliar
                ' The first message carries contador, and every later message is taken from
                ' ListView2 by Mensajes.
                Data2 = Forzar_Mensaje(contador, 18, 1, 1)
                SerialPort2.Write(Data2, 0, Data2.Length)
                Call BloquearMenus()
            Else
                Dim Data() As Byte 'Arreglo auxiliar
                ' The stop branch sends the normal-sequence command only if the port is open; the
                ' worker ends at its next check of continuar3 and closes the port itself.
                Data = Volver_a_secuencia_normal()
                If SerialPort2.IsOpen = True Then
                    SerialPort2.Write(Data, 0, Data.Length) 'Mandamos señal de parada
                End If
                continuar3 = False
                If bt_conectar.Text = "Conectar" And bt_enviar.Text = "Enviar Mensajes" And bt_grabar.Text = "Grabar" Then
                    Call DesbloquearMenus()
                End If

            End If
        Catch ex As Exception
            ' Any failure returns the form to idle by clearing the flag, closing the port,
            ' restoring the caption and button state, and unlocking the menus if no other
            ' operation is running.
            continuar3 = False
            If SerialPort2.IsOpen = True Then
                SerialPort2.Close() 'Cerramos puerto
            End If
            bt_enviar.Text = "Enviar Mensajes"
            bt_enviar.EstadoActual = TelvoRa.VSBoton1.Estado.Liberado
            If bt_conectar.Text = "Conectar" And bt_enviar.Text = "Enviar Mensajes" And bt_grabar.Text = "Grabar" Then
                Call DesbloquearMenus()
            End If
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on thr3 until continuar3 is False, polling the port for the device's answer and
    ''' resending the current message after each acknowledgement.
    ''' </summary>
    Private Sub Mensajes()
        Do While continuar3 = True
            Try
                ' Data(5) holds six bytes, but only five are requested and only Data(0) is tested,
                ' so a short read still works as long as it holds the first byte.
                Dim Data(5) As Byte
                If SerialPort2.IsOpen = True Then 'Preguntamos si el puerto esta abierto
                    Array.Clear(Data, 0, Data.Length) 'Limpiamos el arreglo auxiliar
                    SerialPort2.DiscardOutBuffer() 'Limpiamos el puerto
                    ' Read waits until bytes arrive or the port's read timeout passes; the
                    ' TimeoutException is swallowed, so the loop just checks continuar3 again.
                    SerialPort2.Read(Data, 0, 5) 'Leemos el puerto y guardamos el valor obtenido en el arreglo auxiliar
                End If
                ' While the port is closed the array stays zeroed, so no advance happens and only
                ' the status line is written.
                If Data(0) = 85 Then 'Si recibe la señal de C-OK
                    If Me.InvokeRequired Then
                        ' cambiar_orden reads ListView2, so it runs on the UI thread, reached through
                        ' the form, since the list has no handle until its tab is shown.
                        Me.Invoke(New delegado_cambiar_orden(AddressOf cambiar_orden), New Object() {ListView2})
                    End If
                    Dim Data1() As Byte 'Arreglo auxiliar
                    'Actualizamos el comando que se envio hace un momento ya que se duplico el comparador
                    Data1 = Forzar_Mensaje(texto_actual, efecto_actual, tiempo_actual, 1)
                    SerialPort2.Write(Data1, 0, Data1.Length) ' se envia nuevamente el comando
                    ' comparador2 is reset after each resend.
                    comparador2 = 0
                End If
                ' The status is written on the UI thread, without waiting for it.
                StatusStrip1.BeginInvoke(New delegado_escribir_estado(AddressOf escribir_estado), StatusStrip1, 1, "Letrero: " + texto_actual)
            Catch ex As TimeoutException

            Catch ex As IOException
                ' An IOException ends the loop, and the code after it then closes the port and
                ' restores the button.
                continuar3 = False
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Excepción")
            End Try
        Loop
        If SerialPort2.IsOpen = True Then
            SerialPort2.Close() 'Cerramos puerto
        End If
        ' Invoke waits for the UI thread, so the caption is restored before the thread ends.
        If bt_enviar.InvokeRequired Then
            bt_enviar.Invoke(New delegado_boton_texto(AddressOf boton_texto), New Object() {bt_enviar, "Enviar Mensajes"})
        End If
    End Sub
    ''' <summary>
    ''' Called on the UI thread when the worker ends; the button returns to its released state and
    ''' is repainted at once.
    ''' </summary>
    Private Sub boton_texto(ByVal bt As TelvoRa.VSBoton1, ByVal StTexto As String)
        bt.Text = StTexto
        bt.EstadoActual = TelvoRa.VSBoton1.Estado.Liberado
        bt.Refresh()
        ' The stop only clears continuar3, so the menus unlock here, once the worker has ended.
        If bt_conectar.Text = "Conectar" And bt_enviar.Text = "Enviar Mensajes" And bt_grabar.Text = "Grabar" Then
            Call DesbloquearMenus()
        End If
    End Sub
    ''' <summary>
    ''' i is the index of the status strip item; Mensajes passes 1.
    ''' </summary>
    Private Sub escribir_estado(ByVal st As StatusStrip, ByVal i As Integer, ByVal StMensaje As String)
        Try
            st.Items(i).Text = StMensaje
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    ''' <summary>
    ''' Advances the rotation one step. SubItems(2) is how many times an item repeats: with a value
    ''' of 3, rep_actual goes 1, 2, 3, then goes back to 1 and idx_actual moves to the next row,
    ''' wrapping from the last row to 0.
    ''' </summary>
    Private Sub cambiar_orden(ByVal lv As ListView)
        Try
            If rep_actual < CInt(lv.Items(idx_actual).SubItems(2).Text) Then
                rep_actual = rep_actual + 1
            Else
                rep_actual = 1
                If idx_actual < lv.Items.Count - 1 Then
                    idx_actual = idx_actual + 1
                Else
                    idx_actual = 0
                End If
            End If

            ' Placeholders are filled in at this point, so values such as [hora] stay fixed in
            ' texto_actual for every resend until the next advance.
            texto_actual = Reemplazar_Datos(lv.Items(idx_actual).Text)
            ' The effect is the one stored for the message; its icon follows no formula.
            efecto_actual = CType(MdiParent, principal).DS.Tables("mensajes").Rows.Find(lv.Items(idx_actual).Tag)("efecto") ' es el índice del efecto de entrada
            ' SubItems(1) holds the display time passed to Forzar_Mensaje, and SubItems(2) holds
            ' the repetition count.
            tiempo_actual = CInt(lv.Items(idx_actual).SubItems(1).Text)
            repeticiones_actual = CInt(lv.Items(idx_actual).SubItems(2).Text)


        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the message text with its bracketed placeholders replaced by live values: counter
    ''' expressions, date, time, shift, repetition and summed lost time.
    ''' </summary>
    Private Function Reemplazar_Datos(ByVal StTexto As String) As String
        Try
            StTexto = Replace(StTexto, "[Actual", "[actual")
            StTexto = Replace(StTexto, "[ACTUAL", "[actual")
            ' Only the first "[actual" token is handled. For example, with contador 150,
            ' "[actual/10]" gives the inner text "actual/10", which becomes "150/10" before it
            ' goes to Equate.
            Dim InO As Integer = StTexto.IndexOf("[actual")
            If InO > -1 Then
                ' If no "]" follows, InF is -1, Substring throws, and the function shows the error
                ' and returns Nothing.
                Dim InF As Integer = StTexto.IndexOf("]", InO)
                Dim CompTxt As String = StTexto.Substring(InO + 1, InF - InO - 1)
                CompTxt = Replace(CompTxt, "actual", contador)
                CompTxt = Equate(CompTxt)
                ' Every copy of that exact token, such as "[actual/10]", is replaced by Equate's
                ' result.
                StTexto = Replace(StTexto, StTexto.Substring(InO, InF - InO + 1), CompTxt)
            End If
            StTexto = Replace(StTexto, "[Acumulado", "[acumulado")
            StTexto = Replace(StTexto, "[ACUMULADO", "[acumulado")
            InO = StTexto.IndexOf("[acumulado")
            If InO > -1 Then
                Dim InF As Integer = StTexto.IndexOf("]", InO)
                Dim CompTxt As String = StTexto.Substring(InO + 1, InF - InO - 1)
                CompTxt = Replace(CompTxt, "acumulado", acumulador)
                CompTxt = Equate(CompTxt)
                StTexto = Replace(StTexto, StTexto.Substring(InO, InF - InO + 1), CompTxt)
            End If
            ' Only the lower, Title and UPPER spellings are matched; a mixed case such as
            ' "[fEcha]" is left as it is.
            StTexto = Replace(StTexto, "[fecha]", Format(Today, "dd-MMM-yyyy"))
            StTexto = Replace(StTexto, "[Fecha]", Format(Today, "dd-MMM-yyyy"))
            StTexto = Replace(StTexto, "[FECHA]", Format(Today, "dd-MMM-yyyy"))

            ' "hh" and "tt" give a 12-hour clock followed by the AM/PM designator.
            StTexto = Replace(StTexto, "[hora]", Format(Now, "hh:mm:ss tt"))
            StTexto = Replace(StTexto, "[Hora]", Format(Now, "hh:mm:ss tt"))
            StTexto = Replace(StTexto, "[HORA]", Format(Now, "hh:mm:ss tt"))

            StTexto = Replace(StTexto, "[turno]", turno_actual)
            StTexto = Replace(StTexto, "[repeticion]", rep_actual)
            StTexto = Replace(StTexto, "[Repeticion]", rep_actual)
            StTexto = Replace(StTexto, "[REPETICION]", rep_actual)

            ' SUM returns DBNull when "registro" has no rows with a value, and in that case every
            ' lost-time placeholder becomes "0".
            If DSR.Tables("registro").Compute("SUM(tiempo_perdido)", "") IsNot DBNull.Value Then
                StTexto = Replace(StTexto, "[tiempo_perdido]", DSR.Tables("registro").Compute("SUM(tiempo_perdido)", ""))
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO]", DSR.Tables("registro").Compute("SUM(tiempo_perdido)", ""))
                StTexto = Replace(StTexto, "[tiempo_perdido:s]", DSR.Tables("registro").Compute("SUM(tiempo_perdido)", ""))
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO:S]", DSR.Tables("registro").Compute("SUM(tiempo_perdido)", ""))

                ' The sum is in seconds: 5400 gives 90 for ":m" and 1.5 for ":h", rounded to two
                ' decimals.
                StTexto = Replace(StTexto, "[tiempo_perdido:m]", Math.Round(DSR.Tables("registro").Compute("SUM(tiempo_perdido)", "") / 60, 2))
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO:M]", Math.Round(DSR.Tables("registro").Compute("SUM(tiempo_perdido)", "") / 60, 2))

                StTexto = Replace(StTexto, "[tiempo_perdido:h]", Math.Round(DSR.Tables("registro").Compute("SUM(tiempo_perdido)", "") / 3600, 2))
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO:H]", Math.Round(DSR.Tables("registro").Compute("SUM(tiempo_perdido)", "") / 3600, 2))


                ' The same sum, limited to rows of the current shift through the "turno=N" filter;
                ' a shift with no rows yet gives 0.
                Dim SumaTurno As Object = DSR.Tables("registro").Compute("SUM(tiempo_perdido)", "turno=" + turno_actual.ToString)
                If SumaTurno Is DBNull.Value Then SumaTurno = 0
                StTexto = Replace(StTexto, "[tiempo_perdido_turno]", SumaTurno)
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO_TURNO]", SumaTurno)
                StTexto = Replace(StTexto, "[tiempo_perdido_turno:s]", SumaTurno)
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO_TURNO:S]", SumaTurno)

                StTexto = Replace(StTexto, "[tiempo_perdido_turno:m]", Math.Round(SumaTurno / 60, 2))
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO_TURNO:M]", Math.Round(SumaTurno / 60, 2))

                StTexto = Replace(StTexto, "[tiempo_perdido_turno:h]", Math.Round(SumaTurno / 3600, 2))
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO_TURNO:H]", Math.Round(SumaTurno / 3600, 2))
            Else

                StTexto = Replace(StTexto, "[tiempo_perdido]", "0")
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO]", "0")
                StTexto = Replace(StTexto, "[tiempo_perdido:s]", "0")
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO:S]", "0")

                StTexto = Replace(StTexto, "[tiempo_perdido:m]", "0")
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO:M]", "0")

                StTexto = Replace(StTexto, "[tiempo_perdido:h]", "0")
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO:H]", "0")

                StTexto = Replace(StTexto, "[tiempo_perdido_turno]", "0")
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO_TURNO]", "0")
                StTexto = Replace(StTexto, "[tiempo_perdido_turno:s]", "0")
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO_TURNO:S]", "0")

                StTexto = Replace(StTexto, "[tiempo_perdido_turno:m]", "0")
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO_TURNO:M]", "0")

                StTexto = Replace(StTexto, "[tiempo_perdido_turno:h]", "0")
                StTexto = Replace(StTexto, "[TIEMPO_PERDIDO_TURNO:H]", "0")

            End If
            Return StTexto
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
            ' On error the caller receives Nothing, and cambiar_orden stores it in texto_actual.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds a frame of b1 and b2 followed by every byte of Parametros. For example, b1 &amp;H35,
    ''' b2 &amp;H30 and Parametros {7, 9} give {&amp;H35, &amp;H30, 7, 9}; with no Parametros the
    ''' frame is two bytes.
    ''' </summary>
    Private Function Command(ByVal b1 As Byte, ByVal b2 As Byte, ByVal Parametros() As Byte, ByVal Retorno As Integer) As Byte()
        Try
            Dim Mensaje() As Byte
            ' asignamos los primeros 2 bytes con los comandos enviados por parámetro
            ReDim Mensaje(1)
            Mensaje(0) = b1
            Mensaje(1) = b2
            ' Si hay otros parámetros se agregan al comando
            If Parametros Is Nothing = False Then
                Dim i As Integer
                For i = 0 To Parametros.Length - 1
                    ' The array grows by one slot for each parameter, and the parameter is written
                    ' into that new last slot.
                    ReDim Preserve Mensaje(Mensaje.GetUpperBound(0) + 1)
                    Mensaje(Mensaje.GetUpperBound(0)) = Parametros(i)
                Next
            End If
            Return Mensaje

        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
            Return Nothing
        End Try

    End Function
    Private Function Volver_a_secuencia_normal() As Byte()
        Try
            ' The stop command is the two-byte frame with no parameters; bt_enviar_Click writes it
            ' when sending is switched off.
            Return Command(&H35, &H30, Nothing, 1)
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
            Return Nothing
        End Try
    End Function
End Class
