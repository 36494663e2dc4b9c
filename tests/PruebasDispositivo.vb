''' <summary>What the device window does: its fields, shifts, recording, chart, history and the message list.</summary>
Public Class PruebasDispositivo

    ''' <summary>
    ''' Returns the first row of the main window's device table. The tests that use it create a
    ''' single device, so that row belongs to the window under test.
    ''' </summary>
    Private Shared Function Fila(ByVal p As principal) As DataRow
        Return p.DS.Tables("dispositivos").Rows(0)
    End Function

    <Fact>
    Public Sub Los_campos_se_guardan_en_la_consola_y_volver_a_cero_limpia_los_valores()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim d = Nuevo(p, NombreUnico("Campos"))
                 Dim Titulos As New List(Of String)
                 d.puerto_dispositivo.Text = "XYZ"
                 Aceptar(Titulos)
                 ' The device port is expected in the row only after the leave event, and exactly
                 ' one dialog titled Información is expected along the way.
                 Evento(d.puerto_dispositivo, "OnLeave", EventArgs.Empty)
                 Assert.Equal({"Información"}, Titulos)
                 Assert.Equal("XYZ", Fila(p)("PuertoComDispositivo"))
                 ' Unlike the device port, the sign's port reaches the row as soon as the text
                 ' changes, with no leave event.
                 d.puerto_letrero.Text = "COM7"
                 Assert.Equal("COM7", Fila(p)("PuertoComLetrero"))
                 d.valor_multiplicador.Text = "2"
                 Assert.Equal(2.0, Fila(p)("Multiplicador"))
                 ' With the multiplier at 2, the shown 10 is turned back into a raw count of 10 /
                 ' 2 = 5. That 5 is both the counter field and the text the row stores.
                 d.valor_actual.Text = "10"
                 Assert.Equal(5L, Valor(d, "contador"))
                 Assert.Equal("5", Fila(p)("ValorActual")) ' the raw count, as the load reads it
                 ' The accumulated value follows the same rule: 10 shown at multiplier 2 is stored
                 ' as 5.
                 d.valor_acumulado.Text = "10"
                 Assert.Equal("5", Fila(p)("ValorAcumulado"))
                 ' Text that is not a number puts the box back to 0 and zeros the accumulator,
                 ' instead of keeping the earlier 5.
                 d.valor_acumulado.Text = "abc"
                 Assert.Equal("0", d.valor_acumulado.Text)
                 Assert.Equal(0L, Valor(d, "acumulador"))
                 ' The recording time is given in seconds: 5 gives a timer interval of 5 × 1000 =
                 ' 5000 ms, while the row keeps the 5.
                 d.tiempo_de_registro.Text = "5"
                 Assert.Equal(5000, d.Timer2.Interval)
                 Assert.Equal(5, Fila(p)("Tiempo"))
                 ' The four checkboxes map in order to AutoConteo, AutoMensajes, AutoGrabar and
                 ' AutoCeros.
                 d.CheckBox1.Checked = True : d.CheckBox2.Checked = True : d.CheckBox3.Checked = True : d.CheckBox4.Checked = True
                 Assert.Equal({True, True, True, True}, {Fila(p)("AutoConteo"), Fila(p)("AutoMensajes"), Fila(p)("AutoGrabar"), Fila(p)("AutoCeros")})
                 ' The zero button clears both the shown value and the raw counter.
                 d.bt_cero.PerformClick()
                 Assert.Equal("0", d.valor_actual.Text)
                 Assert.Equal(0L, Valor(d, "contador"))
                 ' A multiplier that is not a number falls back to 1.
                 d.valor_multiplicador.Text = "x"
                 Assert.Equal(1.0, Valor(d, "multiplicador"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Al_abrir_AutoCeros_pone_los_valores_en_cero_y_AutoGrabar_empieza_a_grabar()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 ' The console is saved with values 7 and 9 and with AutoCeros and AutoGrabar set.
                 ' Opening it must show both values as 0 and must already be recording.
                 Dim d = Abrir(p, Consola(NombreUnico("Auto"), {"ValorActual", "7"}, {"ValorAcumulado", "9"}, {"AutoCeros", True}, {"AutoGrabar", True}))(0)
                 Assert.Equal("0", d.valor_actual.Text)
                 Assert.Equal("0", d.valor_acumulado.Text)
                 Assert.Equal("Grabando...", d.bt_grabar.Text)
                 ' A second press stops the recording that AutoGrabar started, so the button text
                 ' returns to Grabar.
                 Pulsar(d.bt_grabar)
                 Assert.Equal("Grabar", d.bt_grabar.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Turnos_agregar_con_sus_controles_editar_y_eliminar()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim d = Nuevo(p, NombreUnico("Turnos"))
                 Mostrar(d.Tab_Turnos)
                 Dim Titulos As New List(Of String)
                 ' First attempt: an impossible start time, which is expected to end in a dialog
                 ' titled Advertencia.
                 Contestar("25:99") : Aceptar(Titulos)
                 d.AgregarToolStripMenuItem.PerformClick()
                 ' Second attempt: a valid start time, but the word ocho where a number is asked.
                 ' This gives the second Advertencia.
                 Contestar("06:00:00 a. m.") : Contestar("ocho") : Aceptar(Titulos)
                 d.AgregarToolStripMenuItem.PerformClick()
                 ' Third attempt: the second prompt is cancelled. That adds nothing and shows no
                 ' dialog, so only two titles are expected and the table stays empty.
                 Contestar("06:00:00 a. m.") : Contestar(Aceptar:=False)
                 d.AgregarToolStripMenuItem.PerformClick()
                 Assert.Equal({"Advertencia", "Advertencia"}, Titulos)
                 Assert.Equal(0, p.DS.Tables("turnos").Rows.Count)
                 ' A shift from an hour ago to an hour ahead, with 2 answered between start and
                 ' end. Both times are formatted like the stored text, so the end can be compared
                 ' as a plain string.
                 Dim Inicio = Format(Now.AddHours(-1), "hh:mm:ss tt"), Fin = Format(Now.AddHours(1), "hh:mm:ss tt")
                 Contestar(Inicio) : Contestar("2") : Contestar(Fin)
                 d.AgregarToolStripMenuItem.PerformClick()
                 Assert.Equal(1, p.DS.Tables("turnos").Rows.Count)
                 Assert.Equal(Fin, p.DS.Tables("turnos").Rows(0)("HoraTermina"))
                 ' With the first shift selected, Inicia replaces its start. Termina given x
                 ' leaves the end as it was and shows a dialog titled Información.
                 d.ListView1.Items(0).Selected = True
                 Contestar("01:00:00 a. m.")
                 d.IniciaToolStripMenuItem.PerformClick()
                 Contestar("x") : Aceptar(Titulos)
                 d.TerminaToolStripMenuItem.PerformClick()
                 Assert.Equal("01:00:00 a. m.", p.DS.Tables("turnos").Rows(0)("HoraInicia"))
                 Assert.Equal(Fin, p.DS.Tables("turnos").Rows(0)("HoraTermina"))
                 Assert.Equal("Información", Titulos.Last())
                 ' Deleting is confirmed through the dialog, and both the table row and its list
                 ' item go.
                 Aceptar(Titulos)
                 d.EliminarToolStripMenuItem.PerformClick()
                 Assert.Equal(0, p.DS.Tables("turnos").Rows.Count)
                 Assert.Empty(d.ListView1.Items)
             End Sub)
    End Sub

    <Fact>
    Public Sub Encontrar_turno2_sin_turnos_toma_el_dia_y_con_turnos_el_que_contiene_la_hora()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim d = Nuevo(p, NombreUnico("Reglas"))
                 Mostrar(d.Tab_Turnos)
                 ' With no shifts listed, the whole day counts as shift 1, from midnight to Today
                 ' plus 86399 seconds, that is 23:59:59.
                 Llamar(d, "Encontrar_Turno2")
                 Assert.Equal({1, Today, Today.AddSeconds(86399)}, {Valor(d, "turno_actual"), Valor(d, "turno_inicia"), Valor(d, "turno_termina")})
                 ' Fuera is the half of the day that does not hold the current time: the afternoon
                 ' before noon, the morning from noon on.
                 Dim Fuera = If(Now.Hour < 12, {"12:00:00 p. m.", "11:59:59 p. m."}, {"12:00:00 a. m.", "11:59:59 a. m."})
                 ' Three rows are added in order: Fuera, a half hour late in the evening, and the
                 ' whole day.
                 For Each t In {Fuera, ({"11:00:00 p. m.", "11:30:00 p. m."}), ({"12:00:00 a. m.", "11:59:59 p. m."})}
                     Dim Item = d.ListView1.Items.Add(CStr(d.ListView1.Items.Count + 1))
                     Item.SubItems.Add(t(0)) : Item.SubItems.Add(t(1))
                 Next
                 ' across midnight: from a minute ago round to two minutes ago
                 d.ListView1.Items(1).SubItems(1).Text = Format(Now.AddMinutes(-1), "hh:mm:ss tt")
                 d.ListView1.Items(1).SubItems(2).Text = Format(Now.AddMinutes(-2), "hh:mm:ss tt")
                 ' Two rows now hold the current time. The second runs from a minute ago to two
                 ' minutes ago, wrapping round midnight; the third covers the whole day. The
                 ' expected 2 means the earlier matching row wins, and only that row is painted
                 ' orange.
                 Llamar(d, "Encontrar_Turno2")
                 Assert.Equal(2, Valor(d, "turno_actual"))
                 Assert.True(Valor(d, "turno_inicia") <= Now AndAlso Now < Valor(d, "turno_termina"))
                 Assert.Equal({Color.White, Color.Orange, Color.White}, d.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.BackColor))
             End Sub)
    End Sub

    <Fact>
    Public Sub El_cambio_de_turno_escribe_la_fila_de_cierre_y_pone_el_turno_en_cero()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim d = Nuevo(p, NombreUnico("Cierre"))
                 ' One shift, three minutes long, that ended two minutes ago.
                 Dim Item = d.ListView1.Items.Add("1")
                 Item.SubItems.Add(Format(Now.AddMinutes(-3), "hh:mm:ss tt")) : Item.SubItems.Add(Format(Now.AddMinutes(-2), "hh:mm:ss tt"))
                 Pulsar(d.bt_grabar) ' the shift ended: while recording, the worker looks for the next one on the UI thread
                 ' Recording runs briefly with the only shift already over, and must then stop
                 ' cleanly with the button back to Grabar.
                 Pausa(0.3)
                 Pulsar(d.bt_grabar)
                 Assert.Equal("Grabar", d.bt_grabar.Text)
                 ' Moved twelve hours away, the shift no longer holds the current time.
                 Item.SubItems(1).Text = Format(Now.AddHours(12), "hh:mm:ss tt") : Item.SubItems(2).Text = Format(Now.AddHours(12).AddMinutes(1), "hh:mm:ss tt")
                 ' At multiplier 1 the raw count becomes 4.
                 d.valor_actual.Text = "4"
                 Dim Registros = CType(Valor(d, "DSR"), DataSet).Tables("registro")
                 ' No shift holds the current time, so no closing row is written and the count of
                 ' 4 is kept.
                 Llamar(d, "encontrar_turno", d.ListView1)
                 Assert.Equal(0, Registros.Rows.Count)
                 Assert.Equal(4L, Valor(d, "contador"))
                 Item.SubItems(1).Text = Format(Now.AddMinutes(-1), "hh:mm:ss tt")
                 ' The end is thirty minutes ahead, clamped to 23:59:59 when that would cross
                 ' midnight, so this shift holds the time without wrapping.
                 Item.SubItems(2).Text = Format(If(Now.AddMinutes(30).Date > Today, Today.AddSeconds(86399), Now.AddMinutes(30)), "hh:mm:ss tt")
                 ' Entering a shift writes one closing row carrying the count so far (4.0). It
                 ' also zeros the counter, makes shift 1 current and paints its item orange.
                 Llamar(d, "encontrar_turno", d.ListView1)
                 Assert.Equal(1, Registros.Rows.Count)
                 Assert.Equal(4.0, Registros.Rows(0)("valor_turno"))
                 Assert.Equal(0L, Valor(d, "contador"))
                 Assert.Equal(1, Valor(d, "turno_actual"))
                 Assert.Equal(Color.Orange, Item.BackColor)
                 ' Start a minute ago and end two minutes ago gives a shift round midnight. It is
                 ' found again as holding the time and writes a second closing row.
                 Item.SubItems(1).Text = Format(Now.AddMinutes(-1), "hh:mm:ss tt") : Item.SubItems(2).Text = Format(Now.AddMinutes(-2), "hh:mm:ss tt")
                 Llamar(d, "encontrar_turno", d.ListView1) ' a shift across midnight that holds the time
                 Assert.Equal(2, Registros.Rows.Count)
                 Assert.True(Valor(d, "turno_inicia") <= Now AndAlso Now <= Valor(d, "turno_termina"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Grabar_escribe_filas_con_tiempo_perdido_y_la_historia_las_carga_y_copia()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim Nombre = NombreUnico("Graba")
                 Dim d = Nuevo(p, Nombre)
                 ' A one-second interval, so that rows arrive within the waits below.
                 d.tiempo_de_registro.Text = "1"
                 d.valor_actual.Text = "3"
                 Pulsar(d.bt_grabar)
                 Assert.Equal("Grabando...", d.bt_grabar.Text)
                 ' The main menu stays disabled while recording and comes back once it stops.
                 Assert.False(p.MainMenuStrip.Enabled)
                 Dim Registros = CType(Valor(d, "DSR"), DataSet).Tables("registro")
                 ' At least two rows should arrive within ten seconds. The first carries 0 lost
                 ' time and the second 1, since the count stayed at 3 between them.
                 Assert.True(Esperar(Function() Registros.Rows.Count >= 2, 10))
                 ' After the count moves to 8, the next row is expected to record no lost time and
                 ' 8 as its shift value.
                 d.valor_actual.Text = "8"
                 Dim Antes = Registros.Rows.Count
                 Assert.True(Esperar(Function() Registros.Rows.Count > Antes, 5))
                 Pulsar(d.bt_grabar)
                 Assert.Equal("Grabar", d.bt_grabar.Text)
                 Assert.True(p.MainMenuStrip.Enabled)
                 Assert.Equal(0, Registros.Rows(0)("tiempo_perdido"))
                 Assert.Equal(1, Registros.Rows(1)("tiempo_perdido"))
                 Assert.Equal(0, Registros.Rows(Antes)("tiempo_perdido"))
                 Assert.Equal(8.0, Registros.Rows(Antes)("valor_turno"))
                 ' The day's file lies in a folder under Documents. Its name is the device name
                 ' with spaces as underscores, then the date, e.g. a device Graba 7 gives Graba_7_
                 ' followed by the date in dd_MM_yyyy form and .xml.
                 Dim Archivo = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/Contador de Pulsos/" & Replace(Nombre, " ", "_") & "_" & Format(Today, "dd_MM_yyyy") & ".xml"
                 Assert.True(IO.File.Exists(Archivo))
                 ' The grid shows at least every recorded row.
                 Assert.True(d.DataGridView1.Rows.Count >= Registros.Rows.Count)

                 Dim Imagen = IO.Path.Combine(IO.Path.GetTempPath(), NombreUnico("grafico").Replace(" ", "_") & ".bmp")
                 Contestar(Imagen)
                 d.GuardarImagenToolStripMenuItem.PerformClick()
                 ' Series waits up to five seconds for a saved chart image, then counts pixels of
                 ' exactly each series colour. More than 200 of each shows that the line itself
                 ' was drawn.
                 Dim Series = Sub(Bmp As String, Primera As Color, Segunda As Color)
                                  Assert.True(Esperar(Function() IO.File.Exists(Bmp), 5), Bmp)
                                  Using b As New Bitmap(Bmp)
                                      Dim Colores = Enumerable.Range(0, b.Width).SelectMany(Function(x) Enumerable.Range(0, b.Height).Select(Function(y) b.GetPixel(x, y).ToArgb())).ToList()
                                      Assert.True(Colores.LongCount(Function(c) c = Primera.ToArgb()) > 200) ' more than the legend's square
                                      Assert.True(Colores.LongCount(Function(c) c = Segunda.ToArgb()) > 200)
                                  End Using
                              End Sub
                 ' The live recording chart draws its two series in blue and green.
                 Series(Imagen, Color.Blue, Color.Green)

                 Mostrar(d.Tab_Historia)
                 Contestar(Archivo)
                 ' The day file written above is loaded into the history tab.
                 d.bt_cargar.PerformClick()
                 Pausa(0.5) ' the grid paints its rows, as a user sees them
                 ' The history set must hold exactly as many rows as were recorded.
                 Assert.Equal(Registros.Rows.Count, CType(Valor(d, "DSH"), DataSet).Tables("registro").Rows.Count)
                 Assert.Equal(5, d.DataGridView2.Columns.Count)
                 d.bt_copiar.PerformClick()
                 ' The clipboard text is tab-separated: a header line, then one line per row, with
                 ' the shift value in the fourth field (index 3).
                 Dim Lineas = Clipboard.GetText().Split({vbNewLine}, StringSplitOptions.RemoveEmptyEntries)
                 Assert.Equal("Registro" & vbTab & "Hora" & vbTab & "Turno" & vbTab & "Valor Actual" & vbTab & "Valor Acumulado", Lineas(0))
                 For k = 0 To Registros.Rows.Count - 1
                     ' The grid column DataGridViewTextBoxColumn4 is the one showing valor_turno.
                     Assert.Equal(Registros.Rows(k)("valor_turno"), d.DataGridView2.Rows(k).Cells("DataGridViewTextBoxColumn4").Value)
                     Assert.Equal(CStr(Registros.Rows(k)("valor_turno")), Lineas(k + 1).Split(vbTab)(3))
                 Next
                 Mostrar(d.Tab_Grafico2)
                 Dim Historia = Imagen.Replace(".bmp", "_historia.bmp")
                 Contestar(Historia)
                 d.GuardarImagenToolStripMenuItem1.PerformClick()
                 ' The history chart draws its two series in red and purple.
                 Series(Historia, Color.Red, Color.Purple)
             End Sub)
    End Sub

    <Fact>
    Public Sub Reemplazar_datos_pone_valores_expresiones_fechas_y_tiempo_perdido()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim d = Nuevo(p, NombreUnico("Datos"))
                 ' At multiplier 1, the shown 5 and 9 are used as they are. [actual*2] gives 5 × 2
                 ' = 10 and [Acumulado] gives 9, whatever the tag's case.
                 d.valor_actual.Text = "5"
                 d.valor_acumulado.Text = "9"
                 Assert.Equal("10 y 9", Llamar(d, "Reemplazar_Datos", "[actual*2] y [Acumulado]"))
                 ' The date uses the dd-MMM-yyyy format, and with no shifts [turno] is 1.
                 Assert.Equal(Format(Today, "dd-MMM-yyyy") & " 1", Llamar(d, "Reemplazar_Datos", "[fecha] [turno]"))
                 ' With no rows recorded, both lost-time tags give 0.
                 Assert.Equal("0 0", Llamar(d, "Reemplazar_Datos", "[tiempo_perdido] [tiempo_perdido_turno:m]"))
                 Dim Registros = CType(Valor(d, "DSR"), DataSet).Tables("registro")
                 ' Perdido adds a record row stamped now, with the given lost seconds and shift.
                 Dim Perdido = Sub(t As Integer, Turno As Integer)
                                   Dim r = Registros.NewRow() : r("hora") = Now : r("turno") = Turno : r("tiempo_perdido") = t
                                   Registros.Rows.Add(r)
                               End Sub
                 Perdido(60, 2) ' another shift's; the current one has no rows yet
                 ' [tiempo_perdido] sums all rows, giving 60. The per-shift form counts only rows
                 ' of the current shift 1, which has none yet. Upper-case tag and suffix give the
                 ' same result as lower case.
                 Assert.Equal("60 0", Llamar(d, "Reemplazar_Datos", "[tiempo_perdido] [TIEMPO_PERDIDO_TURNO:M]"))
                 Perdido(90, 1)
                 ' 60 + 90 = 150 seconds over all rows. Shift 1's 90 seconds, with :m, becomes 90
                 ' / 60 = 1.5 minutes.
                 Assert.Equal("150 1.5", Llamar(d, "Reemplazar_Datos", "[tiempo_perdido] [tiempo_perdido_turno:m]"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Mensajes_agregar_editar_efectos_funciones_y_eliminar()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim d = Nuevo(p, NombreUnico("Mensajes"))
                 Mostrar(d.Tab_Mensajes)
                 Dim Mensajes = p.DS.Tables("mensajes")
                 ' An empty text adds no message.
                 Contestar("")
                 d.AgregarToolStripMenuItem1.PerformClick()
                 Assert.Equal(0, Mensajes.Rows.Count)
                 ' Opening the context menu with nothing selected leaves the effects submenu
                 ' disabled.
                 Evento(d.ContextMenuStrip2, "OnOpening", New ComponentModel.CancelEventArgs())
                 Assert.False(d.EfectosToolStripMenuItem.Enabled)
                 ' Fecha with no message selected adds a new message whose text is just the
                 ' [fecha] tag.
                 d.FechaToolStripMenuItem.PerformClick()
                 Assert.Equal("[fecha]", Mensajes.Rows(0)("texto"))
                 Contestar("Hola")
                 d.AgregarToolStripMenuItem1.PerformClick()
                 Dim Fila = Mensajes.Rows(1)
                 ' A new message starts with effect 1, time 2 and one repetition.
                 Assert.Equal({1, 2, 1}, {Fila("efecto"), Fila("tiempo"), Fila("repeticiones")})
                 d.ListView2.Items(1).Selected = True
                 Evento(d.ContextMenuStrip2, "OnOpening", New ComponentModel.CancelEventArgs())
                 Assert.True(d.EfectosToolStripMenuItem.Enabled)
                 Dim Titulos As New List(Of String)
                 ' The time dos is refused with a dialog titled Información, so the time stays 2.
                 ' The answers 3 for repetitions and Adios for the text are taken.
                 Contestar("dos") : Aceptar(Titulos)
                 d.TiempoToolStripMenuItem.PerformClick()
                 Contestar("3")
                 d.RepeticionesToolStripMenuItem.PerformClick()
                 Contestar("Adios")
                 d.TextoToolStripMenuItem.PerformClick()
                 Assert.Equal({"Información"}, Titulos)
                 Assert.Equal({"Adios", 2, 3}, {Fila("texto"), Fila("tiempo"), Fila("repeticiones")})
                 ' Turno appends a space and [turno] to the selected message, in both the row and
                 ' the list text.
                 d.TurnoToolStripMenuItem.PerformClick()
                 Assert.Equal("Adios [turno]", Fila("texto"))
                 Assert.Equal("Adios [turno]", d.ListView2.Items(1).Text)
                 ' Picking the k-th effect item sets efecto k + 1 and shows image Iconos(k). For
                 ' example, the second item sets 2 and shows image 14, and the third sets 3 and
                 ' shows image 1.
                 Dim Iconos = {0, 14, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 15, 16, 17}
                 For k = 0 To 17
                     d.EfectosToolStripMenuItem.DropDownItems(k).PerformClick()
                     Assert.Equal(k + 1, Fila("efecto"))
                     Assert.Equal(Iconos(k), d.ListView2.Items(1).ImageIndex)
                 Next
                 Aceptar(Titulos)
                 ' After the confirmed delete, only the [fecha] message is left.
                 d.EliminarToolStripMenuItem1.PerformClick()
                 Assert.Equal(1, Mensajes.Rows.Count)
                 Assert.Single(d.ListView2.Items)
             End Sub)
    End Sub
End Class
