Imports TelvoRa

''' <summary>Conectar with the pulse sensor on its port; Enviar Mensajes to the sign; a port that does not exist.</summary>
Public Class PruebasPuertos

    <Fact>
    Public Sub Conectar_cuenta_los_pulsos_del_sensor_por_el_multiplicador()
        ' Each test opens its own port name, and the Using block releases it when the test ends.
        Using Com As New Puerto("COM71")
            EnUI(Sub()
                     Dim p = AbrirPrincipal()
                     Dim d = Nuevo(p, NombreUnico("Linea"))
                     d.valor_multiplicador.Text = "2"
                     d.puerto_dispositivo.Text = Com.Nombre
                     Pulsar(d.bt_conectar)
                     Assert.Equal("Desconectar", d.bt_conectar.Text)
                     Assert.False(p.MainMenuStrip.Enabled)
                     ' Seven pulses at multiplier 2 show 7 × 2 = 14 in both the current and
                     ' accumulated boxes, while the counter keeps the raw 7.
                     Com.Pulsos(7)
                     Assert.True(Esperar(Function() d.valor_actual.Text = "14", 5), d.valor_actual.Text)
                     Assert.Equal("14", d.valor_acumulado.Text)
                     Assert.Equal("Dispositivo: 0", d.StatusStrip1.Items(0).Text)
                     ' While connected, text typed into the box does not change the counter, which
                     ' stays at 7.
                     d.valor_actual.Text = "999"
                     Assert.Equal(7L, Valor(d, "contador"))
                     Pulsar(d.bt_conectar)
                     Assert.Equal("Conectar", d.bt_conectar.Text)
                     ' The disconnected status may appear after the button changes, so the test
                     ' waits for it.
                     Assert.True(Esperar(Function() d.StatusStrip1.Items(0).Text = "Dispositivo:Desconectado", 3))
                     Assert.True(p.MainMenuStrip.Enabled)
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Una_trama_sostenida_cuenta_una_vez()
        Using Com As New Puerto("COM72")
            EnUI(Sub()
                     Dim p = AbrirPrincipal()
                     Dim d = Nuevo(p, NombreUnico("Linea"))
                     d.puerto_dispositivo.Text = Com.Nombre
                     Pulsar(d.bt_conectar)
                     ' Three Alta frames in a row count once, and the Alta after two Baja frames
                     ' counts again, 2 in all, for both the shown value and the accumulator.
                     Dim Alta As Byte() = {1, 2, 0, 0, 1}, Baja As Byte() = {0, 0, 0, 0, 0}
                     Com.Tramas(Alta, Alta, Alta, Baja, Baja, Alta, Baja)
                     Assert.True(Esperar(Function() d.valor_actual.Text = "2", 3), d.valor_actual.Text)
                     Assert.Equal(2L, Valor(d, "acumulador"))
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Un_puerto_que_no_existe_da_su_error_y_devuelve_los_botones()
        EnUI(Sub()
                 Dim p = AbrirPrincipal()
                 Dim d = Nuevo(p, NombreUnico("Linea"))
                 Dim Titulos As New List(Of String)
                 d.puerto_dispositivo.Text = "COM79"
                 d.puerto_letrero.Text = "COM89"
                 Aceptar(Titulos)
                 ' Each failing press shows one dialog titled Excepción, dismissed by the Aceptar
                 ' just before it, and puts its button back to its idle text and state.
                 Pulsar(d.bt_conectar)
                 Aceptar(Titulos)
                 Pulsar(d.bt_enviar)
                 Assert.Equal({"Excepción", "Excepción"}, Titulos)
                 Assert.Equal("Conectar", d.bt_conectar.Text)
                 Assert.Equal(VSBoton1.Estado.Inactivo, d.bt_conectar.EstadoActual)
                 Assert.Equal("Enviar Mensajes", d.bt_enviar.Text)
                 Assert.True(p.MainMenuStrip.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub Un_dispositivo_guardado_con_AutoConteo_se_conecta_al_abrir()
        Using Sensor As New Puerto("COM73")
            EnUI(Sub()
                     Dim p = AbrirPrincipal()
                     ' AutoConteo saved as true connects on open, so a single pulse already
                     ' counts.
                     Dim d = Abrir(p, Consola(NombreUnico("Auto"), {"PuertoComDispositivo", Sensor.Nombre}, {"AutoConteo", True}))(0)
                     Assert.Equal("Desconectar", d.bt_conectar.Text)
                     Assert.Equal(VSBoton1.Estado.Activo, d.bt_conectar.EstadoActual)
                     Sensor.Pulsos(1)
                     Assert.True(Esperar(Function() d.valor_actual.Text = "1", 3))
                 End Sub)
        End Using
    End Sub

    ''' <summary>Sending is always stopped, and its worker let go, before the window closes.</summary>
    Private Sub Parar(ByVal d As dispositivo)
        ' Parar presses stop only while sending, then waits up to ten seconds for the idle label.
        If d.bt_enviar.Text = "Enviando..." Then Pulsar(d.bt_enviar)
        Assert.True(Esperar(Function() d.bt_enviar.Text = "Enviar Mensajes", 10))
    End Sub

    <Fact>
    Public Sub Enviar_mensajes_manda_el_conteo_y_la_lista_en_orden_con_su_efecto_y_al_parar_la_secuencia_normal()
        Using Com As New Puerto("COM74")
            Dim Log = Com.Letrero()
            EnUI(Sub()
                     Dim p = AbrirPrincipal()
                     Dim d = Nuevo(p, NombreUnico("Letrero"))
                     d.puerto_letrero.Text = Com.Nombre
                     Mostrar(d.Tab_Mensajes)
                     ' Two messages, each with time 1: Hola shown twice with the 2 Hz blink, and a
                     ' value message shown once as a fixed message.
                     For Each m In {({"Hola", "2"}), ({"Valor actual: [actual*2]", "1"})}
                         Contestar(m(0))
                         d.AgregarToolStripMenuItem1.PerformClick()
                         d.ListView2.Items(d.ListView2.Items.Count - 1).Selected = True
                         Contestar("1")
                         d.TiempoToolStripMenuItem.PerformClick()
                         Contestar(m(1))
                         d.RepeticionesToolStripMenuItem.PerformClick()
                         If m(1) = "2" Then d.Parpadeo2HzToolStripMenuItem.PerformClick() Else d.MensajeFijoToolStripMenuItem.PerformClick()
                         d.ListView2.SelectedItems.Clear()
                     Next
                     ' At multiplier 1 the count shown is 5.
                     d.valor_actual.Text = "5"
                     Control.CheckForIllegalCrossThreadCalls = True ' as under a debugger: the worker leaves the controls to the UI thread
                     Try
                         Pulsar(d.bt_enviar)
                         Assert.Equal("Enviando...", d.bt_enviar.Text)
                         Assert.False(p.MainMenuStrip.Enabled)
                         ' The test waits for five sign messages, up to twenty seconds, and shows
                         ' the log if they do not arrive.
                         Assert.True(Esperar(Function() Puerto.Mensajes(Log).Length >= 5, 20), String.Join("|", Puerto.Mensajes(Log)))
                         Assert.True(Esperar(Function() d.StatusStrip1.Items(1).Text.StartsWith("Letrero: "), 3))
                     Finally
                         Parar(d)
                         ' Reset in Finally, so later tests run with the check off even after a
                         ' failure.
                         Control.CheckForIllegalCrossThreadCalls = False
                     End Try
                     Assert.True(p.MainMenuStrip.Enabled)
                     Pausa(0.5)
                     Dim Vistos = Puerto.Mensajes(Log)
                     ' The count message comes first, as efecto 18 with text 5. Then the list
                     ' plays in order: Hola twice with the blink sent as efecto 3, then the value
                     ' message as efecto 18 with [actual*2] replaced by 10. The list then starts
                     ' again with Hola.
                     Assert.Equal({"Mensaje: efecto=18 tiempo=1 letra=1 texto=5",
                                   "Mensaje: efecto=3 tiempo=1 letra=1 texto=Hola",
                                   "Mensaje: efecto=3 tiempo=1 letra=1 texto=Hola",
                                   "Mensaje: efecto=18 tiempo=1 letra=1 texto=Valor actual: 10",
                                   "Mensaje: efecto=3 tiempo=1 letra=1 texto=Hola"}, Vistos.Take(5))
                     ' Stopping is expected to send Secuencia normal as the sixth entry.
                     Assert.Equal("Secuencia normal", Vistos(5))
                 End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Un_dispositivo_guardado_con_AutoMensajes_envia_al_abrir()
        Using Com As New Puerto("COM75")
            Dim Log = Com.Letrero()
            EnUI(Sub()
                     Dim p = AbrirPrincipal()
                     ' AutoMensajes saved as true starts sending as soon as the console opens.
                     Dim d = Abrir(p, Consola(NombreUnico("Auto"), {"PuertoComLetrero", Com.Nombre}, {"AutoMensajes", True}))(0)
                     Try
                         Assert.Equal("Enviando...", d.bt_enviar.Text)
                         Assert.True(Esperar(Function() Puerto.Mensajes(Log).Contains("Mensaje: efecto=1 tiempo=1 letra=1 texto=Hola"), 10))
                         d.Close() ' while sending: the window waits for the worker, which must not wait for it
                         ' Closing while sending must finish and dispose the window rather than
                         ' hang.
                         Assert.True(d.IsDisposed)
                         Pausa(1)
                     Finally
                         ' If closing did not dispose the window, sending is stopped here so no
                         ' worker outlives the test.
                         If Not d.IsDisposed Then Parar(d)
                     End Try
                 End Sub)
        End Using
    End Sub
End Class
