' Manages a device's shift list and the periodic recording of its counters on a form that runs as
' an MDI child of a principal form. The add, edit and delete menu handlers keep each ListView item
' and its row in the parent's "turnos" table linked through the item's Tag. The record button
' first runs Encontrar_Turno2 to set turno_actual, turno_inicia and turno_termina, then starts the
' Turnos worker thread and Timer2. The worker waits for turno_termina to pass and posts
' encontrar_turno to the UI thread, while Timer2 appends a row to DSR's "registro" table on every
' tick and writes DSR to XML. Timer1 also calls Encontrar_Turno2 when the shift end passes, so
' turno_termina, turno_actual and contador are shared state between these handlers and the worker
' loop.
Imports TelvoRa

Partial Public Class dispositivo
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks in turn for the start time, the length in hours and the end time; an empty answer, as
    ''' Cancel gives, leaves without adding anything, and an answer that is not a date stops with a
    ''' message.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarToolStripMenuItem.Click
        Try
            Dim hora_inicia As String
            If ListView1.Items.Count = 0 Then
                hora_inicia = "12:00:00 a.m."
            Else
                ' The default start is one second after the last shift's end, so shifts follow
                ' each other without overlap: an end of 02:00:00 p.m. proposes 02:00:01 p.m.
                hora_inicia = Format(CDate(ListView1.Items(ListView1.Items.Count - 1).SubItems(2).Text).AddSeconds(1), "hh:mm:ss tt")
            End If
            hora_inicia = InputBox("Escriba la hora donde incia el turno", "Pregunta", hora_inicia)

            If hora_inicia = "" Then
                Exit Sub
            End If
            If Not IsDate(hora_inicia) Then
                MsgBox(hora_inicia & " no es un formato de hora válido!!.", MsgBoxStyle.Critical, "Advertencia")
                Exit Sub
            End If

            Dim len_turno As String
            len_turno = InputBox("Establezca las horas del turno", "Pregunta", 8)
            If len_turno = "" Then
                Exit Sub
            End If
            If Not IsNumeric(len_turno) Then
                MsgBox(len_turno & " no es un formato de número válido!!", MsgBoxStyle.Critical, "Advertencia")
                Exit Sub
            End If
            Dim hora_termina As String
            ' CInt rounds the length to whole hours, to even on halves (7.5 gives 8, 8.5 gives 8),
            ' and only the time of day is kept. So 06:00:00 a.m. plus 8 proposes 02:00:00 p.m.,
            ' and 10:00:00 p.m. plus 8 wraps to 06:00:00 a.m., a shift that crosses midnight.
            hora_termina = Format(CDate(hora_inicia).AddHours(CInt(len_turno)), "hh:mm:ss tt")
            hora_termina = InputBox("Escriba la hora donde termina el turno", "Pregunta", hora_termina)

            If hora_termina = "" Then
                Exit Sub
            End If

            If Not IsDate(hora_termina) Then
                MsgBox(hora_termina & " no es un formato de hora válido!!.", MsgBoxStyle.Critical, "Advertencia")
                Exit Sub
            End If

            ' The cast throws when MdiParent is not a principal form, and the Catch below shows
            ' the message.
            Dim dt_turnos As DataTable = CType(Me.MdiParent, principal).DS.Tables("turnos")
            Dim dr_turnos As DataRow = dt_turnos.NewRow

            dr_turnos("id_dispositivo") = IdDispositivo
            dr_turnos("HoraInicia") = hora_inicia
            dr_turnos("HoraTermina") = hora_termina


            dt_turnos.Rows.Add(dr_turnos)

            'Anadir a listview
            Dim lv_turno As New ListViewItem
            With lv_turno
                ' The edit and delete handlers pass this Tag to Rows.Find, which needs id_turno to
                ' be the primary key of "turnos".
                .Tag = dr_turnos("id_turno")
                ' The 1-based position shown here matches the x + 1 that the shift finders store
                ' in turno_actual.
                .Text = ListView1.Items.Count + 1
                .SubItems.Add(hora_inicia)
                .SubItems.Add(hora_termina)
            End With
            ListView1.Items.Add(lv_turno)


        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub IniciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IniciaToolStripMenuItem.Click
        Try
            Dim hora_turno As String
            ' SelectedItems(0) throws when no item is selected, so with no selection the handler
            ' only shows the exception message.
            hora_turno = InputBox("Escriba la hora inicial a editar", "Pregunta", ListView1.SelectedItems(0).SubItems(1).Text)
            If hora_turno = "" Then
                Exit Sub
            End If
            If Not IsDate(hora_turno) Then
                MsgBox(hora_turno & " no es un formato de hora válido!!", MsgBoxStyle.Information, "Información")
                Exit Sub
            End If
            ListView1.SelectedItems(0).SubItems(1).Text = hora_turno
            Dim dt_turnos As DataTable = CType(Me.MdiParent, principal).DS.Tables("turnos")
            ' The list text above changes before the row lookup, so a failed Find leaves the list
            ' and the table with different times.
            Dim dr_turnos As DataRow = dt_turnos.Rows.Find(ListView1.SelectedItems(0).Tag)
            dr_turnos("HoraInicia") = hora_turno

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub TerminaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminaToolStripMenuItem.Click
        Try
            Dim hora_turno As String
            hora_turno = InputBox("Escriba la hora de terminación a editar", "Pregunta", ListView1.SelectedItems(0).SubItems(2).Text)
            If hora_turno = "" Then
                Exit Sub
            End If
            If Not IsDate(hora_turno) Then
                MsgBox(hora_turno & " no es un formato de hora válido!!", MsgBoxStyle.Information, "Información")
                Exit Sub
            End If
            ListView1.SelectedItems(0).SubItems(2).Text = hora_turno
            Dim dt_turnos As DataTable = CType(Me.MdiParent, principal).DS.Tables("turnos")
            Dim dr_turnos As DataRow = dt_turnos.Rows.Find(ListView1.SelectedItems(0).Tag)
            dr_turnos("HoraTermina") = hora_turno

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub EliminarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarToolStripMenuItem.Click
        Try
            If MsgBox("Está seguro de eliminar este turno?", MsgBoxStyle.YesNo, "Pregunta") = MsgBoxResult.Yes Then
                Dim dt_turnos As DataTable = CType(Me.MdiParent, principal).DS.Tables("turnos")
                Dim dr_turnos As DataRow = dt_turnos.Rows.Find(ListView1.SelectedItems(0).Tag)
                ' Delete marks the row as deleted in the DataTable, and the matching list item is
                ' removed right after.
                dr_turnos.Delete()
                ListView1.SelectedItems(0).Remove()
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub


    Private Sub bt_grabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_grabar.Click
        Try

            ' The button caption serves as the state flag: "Grabar" means not recording.
            If bt_grabar.Text = "Grabar" Then


                bt_grabar.Text = "Grabando..."

                ' Encontrar_Turno2 must run before the worker starts, so that turno_termina
                ' already holds the current shift's end. An older end would make the worker post
                ' encontrar_turno at once.
                Encontrar_Turno2()

                proximo_registro = Now
                thr2 = New Threading.Thread(AddressOf Turnos)

                ' continuar2 is set before Start, so the worker's loop does not exit on its first
                ' test.
                continuar2 = True
                thr2.Start()
                Timer2.Enabled = True
                Timer2.Start()
                BloquearMenus()


            Else
                bt_grabar.Text = "Grabar"

                ' Clearing continuar2 ends both loops in Turnos, so Join returns even when the
                ' worker is waiting on a posted call that the blocked UI thread cannot run.
                continuar2 = False
                thr2.Join()
                Timer2.Stop()
                Timer2.Enabled = False
                ' The menus are unlocked only when the connect, send and record buttons are all
                ' back in their idle captions.
                If bt_conectar.Text = "Conectar" And bt_enviar.Text = "Enviar Mensajes" And bt_grabar.Text = "Grabar" Then
                    DesbloquearMenus()
                End If


            End If


        Catch ex As Exception
            ' On any error, the worker is stopped and joined before the button and menus go back
            ' to the idle state.
            continuar2 = False
            If Not thr2 Is Nothing Then
                If thr2.IsAlive Then
                    thr2.Join()
                End If
            End If
            bt_grabar.Text = "Grabar"
            bt_grabar.EstadoActual = VSBoton1.Estado.apagado
            If bt_conectar.Text = "Conectar" And bt_enviar.Text = "Enviar Mensajes" And bt_grabar.Text = "Grabar" Then
                DesbloquearMenus()
            End If

            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub
    ''' <summary>
    ''' Polls on a worker thread. encontrar_turno changes ListView items, so it is marshalled to the
    ''' UI thread with BeginInvoke, and waited for only while recording goes on: the UI thread that
    ''' stops recording waits in Join for this thread.
    ''' </summary>
    Private Sub Turnos()

        Do While continuar2
            ' Once the current end has passed, the worker posts encontrar_turno and repeats that
            ' for as long as turno_termina stays in the past.
            If Now > turno_termina Then
                Dim Llamada As IAsyncResult = Me.BeginInvoke(New delegado_encontrar_turno(AddressOf encontrar_turno), ListView1)
                Do While continuar2 And Not Llamada.IsCompleted
                Loop
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, posted by Turnos. Once it moves turno_termina past Now, the worker
    ''' stops posting calls.
    ''' </summary>
    Private Sub encontrar_turno(ByVal lv As ListView)
        For x As Integer = 0 To lv.Items.Count - 1
            ' Each bound is today's date joined to the item's time text and parsed with CDate.
            ' Both ends are inclusive here. The first matching shift in list order is taken; a
            ' shift that crosses midnight holds the times from its start on and up to its end.
            Dim Inicia As DateTime = CDate(Today.Day & "-" & MonthName(Today.Month, True) & "-" & Today.Year & " " & lv.Items(x).SubItems(1).Text)
            Dim Termina As DateTime = CDate(Today.Day & "-" & MonthName(Today.Month, True) & "-" & Today.Year & " " & lv.Items(x).SubItems(2).Text)
            ' And binds tighter than Or, so a shift matches when Now lies between start and end,
            ' or when it crosses midnight and Now is after its start or before its end. For 10:00
            ' p.m. to 06:00 a.m. at 11:30 p.m., only the second part holds.
            If Now >= Inicia And Now <= Termina Or Inicia > Termina And (Now >= Inicia Or Now <= Termina) Then
                ' This row closes the shift that just ended. It is written before turno_actual and
                ' contador change, and it holds the values scaled by multiplicador, as Timer2_Tick
                ' writes them.
                Dim dr_registro As DataRow = DSR.Tables("registro").NewRow
                With dr_registro
                    .Item("hora") = Now()
                    .Item("turno") = turno_actual
                    .Item("valor_turno") = contador * multiplicador
                    .Item("valor_acumulado") = acumulador * multiplicador
                End With
                DSR.Tables("registro").Rows.Add(dr_registro)
                ' The whole DataSet is rewritten to the file at StDirectorio & StRegistro on each
                ' write.
                DSR.WriteXml(StDirectorio & StRegistro)

                turno_inicia = Inicia

                turno_termina = Termina

                ' A start later than the end means the shift crosses midnight. For 10:00 p.m. to
                ' 06:00 a.m., the end moves to tomorrow's 06:00 a.m. before midnight, and the start
                ' to yesterday's 10:00 p.m. after it.
                If turno_inicia > turno_termina Then
                    If Now > turno_termina Then turno_termina = turno_termina.AddDays(1) Else turno_inicia = turno_inicia.AddDays(-1)
                End If

                lv.Items(x).BackColor = Color.Orange
                turno_actual = x + 1
                ' Only the shift counter restarts; acumulador carries on across shifts.
                contador = 0


                Exit For

            End If

        Next

    End Sub
    ''' <summary>
    ''' Chooses the current shift for Now, with a start that counts as inside and an end that does
    ''' not. An empty list makes the whole day shift 1, from 12:00:00 AM to 11:59:59 PM. When no
    ''' item matches, turno_actual is kept and the bounds stay at the last item's values.
    ''' </summary>
    Private Sub Encontrar_Turno2()
        Try

            Dim Actual As DateTime
            If ListView1.Items.Count = 0 Then
                turno_actual = 1
                ' MonthName gives the month abbreviation of the current culture, and CDate parses
                ' the joined text with that culture.
                turno_inicia = CDate(Today.Day & "/" & MonthName(Today.Month, True) & "/" & Today.Year & " 12:00:00 AM")
                turno_termina = CDate(Today.Day & "/" & MonthName(Today.Month, True) & "/" & Today.Year & " 11:59:59 PM")
            Else
                Actual = Now

                For x As Integer = 0 To ListView1.Items.Count - 1
                    turno_inicia = CDate(Today.Day & "/" & MonthName(Today.Month, True) & "/" & Today.Year & " " & ListView1.Items(x).SubItems(1).Text)

                    turno_termina = CDate(Today.Day & "/" & MonthName(Today.Month, True) & "/" & Today.Year & " " & ListView1.Items(x).SubItems(2).Text)
                    ' A shift that crosses midnight ends tomorrow when the time is past today's end,
                    ' and else began yesterday.
                    If turno_inicia > turno_termina Then
                        If Actual >= turno_termina Then turno_termina = turno_termina.AddDays(1) Else turno_inicia = turno_inicia.AddDays(-1)
                    End If
                    StatusStrip1.Text = Actual & " >= " & turno_inicia & " y " & Actual & " <" & turno_termina
                    ' Ticks are compared, so the test uses the full date and time, down to the
                    ' tick.
                    If Actual.Ticks >= turno_inicia.Ticks And Actual.Ticks < turno_termina.Ticks Then
                        ' The colours are repainted only when the shift actually changes, so a
                        ' repeat call on the same shift leaves the list as it is.
                        If turno_actual <> x + 1 Then
                            turno_actual = x + 1
                            For y As Integer = 0 To ListView1.Items.Count - 1
                                ListView1.Items(y).BackColor = Color.White
                            Next
                            ListView1.Items(x).BackColor = Color.Orange
                        End If
                        Exit For
                    End If
                Next
            End If
            ListView1.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Try


            ' When the shift end has passed, the status shows "Para", the shift is looked up again
            ' and, after the pause, "Empieza" is shown.
            If Now.Ticks >= turno_termina.Ticks Then
                StatusStrip1.Items(1).Text = "Para"
                Encontrar_Turno2()
                ' This loop holds the UI thread for about one second, across midnight too.
                Dim temp As DateTime = Now
                Do While Now <= temp.AddSeconds(1)
                Loop
                StatusStrip1.Items(1).Text = "Empieza"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' The text is read as whole seconds, and non-numeric text is ignored. "30" sets a 30000 ms
    ''' interval, "2.5" rounds to 2, and "0" makes the Interval setter throw before anything is
    ''' stored.
    ''' </summary>
    Private Sub tiempo_de_registro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If IsNumeric(tiempo_de_registro.Text) Then
                Timer2.Interval = 1000 * CInt(tiempo_de_registro.Text)
                GuardarDatoEnDS(IdDispositivo, "Tiempo", CInt(tiempo_de_registro.Text), "dispositivos")
                tiempo_reg = CInt(tiempo_de_registro.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            ' When the date changes, Enlazar_Archivo runs before this tick's row is added to DSR.
            If Not DiaDeHoy = Today Then
                DiaDeHoy = Today
                Enlazar_Archivo()
            End If

            Dim dr_registro As DataRow = DSR.Tables("registro").NewRow
            With dr_registro
                .Item("hora") = Now
                .Item("turno") = turno_actual
                .Item("valor_turno") = contador * multiplicador
                .Item("valor_acumulado") = acumulador * multiplicador
                If DSR.Tables("registro").Rows.Count > 0 Then
                    ' When the scaled shift value has not changed since the last row, the whole
                    ' interval counts as lost time. With tiempo_reg 60 and valor_turno 120 on both
                    ' rows, tiempo_perdido is 60. The first row in the table always gets 0.
                    If DSR.Tables("registro").Rows(DSR.Tables("registro").Rows.Count - 1).Item("valor_turno") = contador * multiplicador Then
                        .Item("tiempo_perdido") = tiempo_reg
                    Else
                        .Item("tiempo_perdido") = 0
                    End If
                Else
                    .Item("tiempo_perdido") = 0
                End If

            End With

            DSR.Tables("registro").Rows.Add(dr_registro)
            DSR.WriteXml(StDirectorio & StRegistro)

            If DSR.Tables("registro").Rows.Count > 0 Then
                ' Moves the binding position to the newest row, so bound controls show the latest
                ' record.
                BindingContext(DSR, "registro").Position = DSR.Tables("registro").Rows.Count - 1
            End If

            ' The device table stores the raw counters, while the registro rows hold them
            ' multiplied by multiplicador.
            GuardarDatoEnDS(IdDispositivo, "ValorActual", contador, "dispositivos")
            GuardarDatoEnDS(IdDispositivo, "ValorAcumulado", acumulador, "dispositivos")

            CType(Me.MdiParent, principal).Guardar()


            ' The grid and the chart are bound again on every tick, so they show the row just
            ' added.
            DataGridView1.DataSource = DSR
            DataGridView1.DataMember = "registro"

            Chart1.DataSource = DSR
            Chart1.Series(0).XValueMember = "hora"
            Chart1.Series(0).XValueType = DataVisualization.Charting.ChartValueType.DateTime
            Chart1.Series(0).YValueMembers = "valor_turno"

            Chart1.Series(1).XValueMember = "hora"
            Chart1.Series(1).XValueType = DataVisualization.Charting.ChartValueType.DateTime
            Chart1.Series(1).YValueMembers = "valor_acumulado"

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Resets only the shift counter; bt_cero2 below resets the accumulated one.
    ''' </summary>
    Private Sub bt_cero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cero.Click
        Try
            contador = 0
            valor_actual.Text = 0
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    Private Sub bt_cero2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cero2.Click
        Try
            acumulador = 0
            valor_acumulado.Text = 0
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' The AutoConteo flag stored for the device follows the checkbox, checked or not.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Try
            If CheckBox1.CheckState = CheckState.Checked Then
                GuardarDatoEnDS(IdDispositivo, "AutoConteo", True, "dispositivos")
            Else
                GuardarDatoEnDS(IdDispositivo, "AutoConteo", False, "dispositivos")
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
End Class
