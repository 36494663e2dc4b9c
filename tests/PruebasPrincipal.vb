Imports TelvoRa

''' <summary>The main window, its tab strip, the console file (Nuevo, Abrir, Guardar) and the schema.</summary>
Public Class PruebasPrincipal

    <Fact>
    Public Sub La_ventana_principal_abre_con_su_menu_y_la_tira_de_pestañas()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Assert.Equal("Contador de Pulsos - Aplicación Industrial", p.Text)
                 ' The File menu items must appear in exactly this order.
                 Assert.Equal({"Abrir", "Nuevo", "Guardar", "Salir"}, p.ArchivoToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
                 Assert.True(p.Pestañas1.Visible)
                 Assert.Equal(DockStyle.Top, p.Pestañas1.Dock)
                 Assert.NotNull(p.AbrirToolStripMenuItem.Image)
             End Sub)
    End Sub

    <Fact>
    Public Sub Nuevo_con_nombre_agrega_el_dispositivo_su_ventana_y_su_pestaña()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim Nombre = NombreUnico("Linea")
                 Dim d = Nuevo(p, Nombre)
                 ' A new device row takes ports COM1 and COM2, a time of 60 and a multiplier of
                 ' 1.0, and shares its id with its window.
                 Dim Fila = p.DS.Tables("dispositivos").Rows(0)
                 Assert.Equal(Nombre, Fila("Nombre"))
                 Assert.Equal("COM1", Fila("PuertoComDispositivo"))
                 Assert.Equal("COM2", Fila("PuertoComLetrero"))
                 Assert.Equal(60, Fila("Tiempo"))
                 Assert.Equal(1.0, Fila("Multiplicador"))
                 Assert.Equal(d.IdDispositivo, Fila("id_dispositivo"))
                 Assert.Equal(Nombre, d.Text)
                 Assert.Equal(FormWindowState.Maximized, d.WindowState)
                 ' Both sides are sorted, so only the set of tab titles matters, not their order.
                 Assert.Equal({"Programación de turnos", "Programación de mensajes", "Registros", "Grafico Registro", "Historia", "Gráfico Historia"}.OrderBy(Function(t) t), d.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).OrderBy(Function(t) t))
                 ' The tab strip lists exactly one window, the new one.
                 Assert.Equal({d}, p.Pestañas1.Ventanas().ToArray())
             End Sub)
    End Sub

    <Fact>
    Public Sub Nuevo_con_nombre_vacio_o_cancelado_no_agrega_nada()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 ' Both an empty name and a cancelled prompt leave no device row and no child
                 ' window.
                 Contestar("")
                 p.NuevoToolStripMenuItem.PerformClick()
                 Contestar(Aceptar:=False)
                 p.NuevoToolStripMenuItem.PerformClick()
                 Assert.Equal(0, p.DS.Tables("dispositivos").Rows.Count)
                 Assert.Empty(p.MdiChildren)
             End Sub)
    End Sub

    <Fact>
    Public Sub Una_pestaña_por_ventana_un_clic_la_activa_y_al_cerrarla_se_va()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim a = Nuevo(p, NombreUnico("A"))
                 Dim b = Nuevo(p, NombreUnico("B"))
                 ' Tabs follow creation order, and the window created last is the active one.
                 Assert.Equal({a, b}, p.Pestañas1.Ventanas().ToArray())
                 Assert.Same(b, p.ActiveMdiChild)
                 ' Each tab is taken as at most 160 pixels wide, or half the strip when that is
                 ' narrower. A click at half that width and y 5 lands inside the first tab.
                 Dim Ancho = Math.Min(160, p.Pestañas1.Width \ 2)
                 Evento(p.Pestañas1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, Ancho \ 2, 5, 0))
                 ' Activation may not be immediate, so the test waits up to three seconds before
                 ' checking.
                 Esperar(Function() p.ActiveMdiChild Is a, 3)
                 Assert.Same(a, p.ActiveMdiChild)
                 a.Close()
                 ' Once the closed window is disposed, its tab is gone and only B's remains.
                 Assert.True(Esperar(Function() a.IsDisposed, 5))
                 Assert.Equal({b}, p.Pestañas1.Ventanas().ToArray())
             End Sub)
    End Sub

    <Fact>
    Public Sub Abrir_un_vscp_da_una_ventana_por_dispositivo_con_sus_datos()
        EnUI(Sub()
                 Dim Archivo = IO.Path.Combine(IO.Path.GetTempPath(), NombreUnico("consola").Replace(" ", "_") & ".vscp")
                 Dim Uno = NombreUnico("Uno"), Dos = NombreUnico("Dos")
                 ' The first device has ports COM5 and COM6, values 7 and 9, a time of 30, one
                 ' shift and one message. The second has default values. Neither has a
                 ' Multiplicador element.
                 IO.File.WriteAllText(Archivo, "<consola_de_dispositivos>" &
                     "<dispositivos><id_dispositivo>1</id_dispositivo><Nombre>" & Uno & "</Nombre><PuertoComDispositivo>COM5</PuertoComDispositivo><PuertoComLetrero>COM6</PuertoComLetrero><ValorActual>7</ValorActual><ValorAcumulado>9</ValorAcumulado><AutoConteo>false</AutoConteo><AutoMensajes>false</AutoMensajes><AutoGrabar>false</AutoGrabar><Tiempo>30</Tiempo><AutoCeros>false</AutoCeros></dispositivos>" &
                     "<dispositivos><id_dispositivo>2</id_dispositivo><Nombre>" & Dos & "</Nombre><PuertoComDispositivo>COM1</PuertoComDispositivo><PuertoComLetrero>COM2</PuertoComLetrero><ValorActual>0</ValorActual><ValorAcumulado>0</ValorAcumulado><AutoConteo>false</AutoConteo><AutoMensajes>false</AutoMensajes><AutoGrabar>false</AutoGrabar><Tiempo>60</Tiempo><AutoCeros>false</AutoCeros></dispositivos>" &
                     "<turnos><id_turno>1</id_turno><id_dispositivo>1</id_dispositivo><HoraInicia>06:00:00 a. m.</HoraInicia><HoraTermina>02:00:00 p. m.</HoraTermina></turnos>" &
                     "<mensajes><id_mensaje>1</id_mensaje><texto>Hola</texto><efecto>3</efecto><tiempo>2</tiempo><repeticiones>4</repeticiones><id_dispositivo>1</id_dispositivo></mensajes>" &
                     "</consola_de_dispositivos>")
                 Dim p = AbrirPrincipal()
                 Contestar(Archivo)
                 p.AbrirToolStripMenuItem.PerformClick()
                 Dim Ventanas = p.Pestañas1.Ventanas().Cast(Of dispositivo).ToArray()
                 Assert.Equal({Uno, Dos}, Ventanas.Select(Function(v) v.Text).ToArray())
                 Dim d = Ventanas(0)
                 Assert.Equal("COM5", d.puerto_dispositivo.Text)
                 Assert.Equal("COM6", d.puerto_letrero.Text)
                 ' The loaded port name is also applied to the serial port, not only to the text
                 ' box.
                 Assert.Equal("COM5", d.SerialPort1.PortName)
                 Assert.Equal("7", d.valor_actual.Text)
                 Assert.Equal("9", d.valor_acumulado.Text)
                 ' The missing multiplier loads as 1, both in the box and in the second device's
                 ' table row.
                 Assert.Equal("1", d.valor_multiplicador.Text)
                 Assert.Equal("30", d.tiempo_de_registro.Text)
                 Assert.Equal(1, p.DS.Tables("dispositivos").Rows(1)("Multiplicador"))
                 Assert.Equal("06:00:00 a. m.", d.ListView1.Items(0).SubItems(1).Text)
                 Assert.Equal("02:00:00 p. m.", d.ListView1.Items(0).SubItems(2).Text)
                 Assert.Equal("Hola", d.ListView2.Items(0).Text)
                 ' Repetitions 4 appear in the second subitem, and efecto 3 shows image 1.
                 Assert.Equal("4", d.ListView2.Items(0).SubItems(2).Text)
                 Assert.Equal(1, d.ListView2.Items(0).ImageIndex)
                 ' Shifts and messages go only to the device whose id they carry.
                 Assert.Empty(Ventanas(1).ListView1.Items)
             End Sub)
    End Sub

    <Fact>
    Public Sub Guardar_y_abrir_de_nuevo_da_los_mismos_dispositivos_turnos_y_mensajes()
        EnUI(Sub()
                 Dim Archivo = IO.Path.Combine(IO.Path.GetTempPath(), NombreUnico("vuelta").Replace(" ", "_") & ".vscp")
                 Dim p = AbrirPrincipal()
                 Dim Nombre = NombreUnico("Linea")
                 Dim d = Nuevo(p, Nombre)
                 ' A shift from 10 p. m. to 6 a. m. with 8 answered in between, so it crosses
                 ' midnight.
                 Contestar("10:00:00 p. m.") : Contestar("8") : Contestar("06:00:00 a. m.")
                 d.AgregarToolStripMenuItem.PerformClick()
                 Contestar("Hola")
                 d.AgregarToolStripMenuItem1.PerformClick()
                 ' A fractional multiplier must come back as the same text 2.5.
                 d.valor_multiplicador.Text = "2.5"
                 Contestar(Archivo)
                 p.GuardarToolStripMenuItem.PerformClick()
                 ' Saving remembers the chosen path in StArchivo.
                 Assert.Equal(Archivo, p.StArchivo)
                 Contestar(Archivo)
                 p.AbrirToolStripMenuItem.PerformClick()
                 ' Opening gives exactly one device window, a new one rather than the old one, and
                 ' the message table holds one row, not two.
                 Dim v = p.MdiChildren.OfType(Of dispositivo)().Single()
                 Assert.NotSame(d, v)
                 Assert.Equal(Nombre, v.Text)
                 Assert.Equal("2.5", v.valor_multiplicador.Text)
                 Assert.Equal("10:00:00 p. m.", v.ListView1.Items(0).SubItems(1).Text)
                 Assert.Equal("06:00:00 a. m.", v.ListView1.Items(0).SubItems(2).Text)
                 Assert.Equal("Hola", v.ListView2.Items(0).Text)
                 Assert.Equal(1, p.DS.Tables("mensajes").Rows.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub El_esquema_de_la_consola_da_claves_y_valores_por_omision()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 For Each t In {"dispositivos", "turnos", "mensajes"}
                     Dim Tabla = p.DS.Tables(t)
                     ' Each table has a single auto-increment key column.
                     Assert.Single(Tabla.PrimaryKey)
                     Assert.True(Tabla.PrimaryKey(0).AutoIncrement)
                     ' Two fresh rows get distinct keys, so Find with the second row's key returns
                     ' that row.
                     Dim a = Tabla.NewRow() : Tabla.Rows.Add(a)
                     Dim b = Tabla.NewRow() : Tabla.Rows.Add(b)
                     Assert.Same(b, Tabla.Rows.Find(b(0)))
                 Next
                 ' The first device row added above is built from column defaults alone.
                 Dim Fila = p.DS.Tables("dispositivos").Rows(0)
                 Assert.Equal("0", Fila("ValorActual"))
                 Assert.Equal(60, Fila("Tiempo"))
                 Assert.Equal(False, Fila("AutoConteo"))
                 Assert.Equal(1.0, Fila("Multiplicador"))
             End Sub)
    End Sub

    <Fact>
    Public Sub VSBoton1_en_modo_interruptor_queda_pulsado_y_vuelve_al_siguiente_clic_y_alinea_su_texto()
        EnUI(Sub()
                 Dim f As New Form
                 ' One button is in toggle mode and the other in timed mode, so both behaviours
                 ' can be checked side by side.
                 Dim b As New VSBoton1 With {.ModoClick = VSBoton1.Modo.Interruptor}
                 Dim m As New VSBoton1 With {.ModoClick = VSBoton1.Modo.Temporizador}
                 f.Controls.Add(b) : f.Controls.Add(m) : f.Show()
                 Dim Raton = Sub(Boton As VSBoton1, Nombre As String) Evento(Boton, Nombre, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                 ' In toggle mode, each full press and release flips the state: Activo after the
                 ' first and Inactivo after the second.
                 Raton(b, "OnMouseDown") : Raton(b, "OnMouseUp")
                 Assert.Equal(VSBoton1.Estado.Activo, b.EstadoActual)
                 Raton(b, "OnMouseDown") : Raton(b, "OnMouseUp")
                 Assert.Equal(VSBoton1.Estado.Inactivo, b.EstadoActual)
                 ' In timed mode, the state is Click while held and Normal after release.
                 Raton(m, "OnMouseDown")
                 Assert.Equal(VSBoton1.Estado.Click, m.EstadoActual)
                 Raton(m, "OnMouseUp")
                 Assert.Equal(VSBoton1.Estado.Normal, m.EstadoActual)
                 Dim t As New VSBoton1 With {.Text = "III", .Size = New Size(120, 60), .TextAlign = ContentAlignment.MiddleLeft}
                 f.Controls.Add(t)
                 Using Bmp As New Bitmap(120, 60)
                     t.DrawToBitmap(Bmp, New Rectangle(0, 0, 120, 60))
                     ' Pixels with red above 128 inside an 8-pixel margin count as lettering. All
                     ' of them left of x 40 means left alignment, and a mean y between 20 and 40
                     ' on a 60-pixel height means vertical centring.
                     Dim Letras = (From x In Enumerable.Range(8, 104) From y In Enumerable.Range(8, 44) Where Bmp.GetPixel(x, y).R > 128 Select New Point(x, y)).ToList()
                     Assert.NotEmpty(Letras)
                     Assert.True(Letras.Max(Function(q) q.X) < 40, "left")
                     Assert.InRange(Letras.Average(Function(q) q.Y), 20, 40)
                 End Using
             End Sub)
    End Sub
End Class
