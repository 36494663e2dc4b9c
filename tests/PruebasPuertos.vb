Imports TelvoRa

''' <summary>Conectar with the pulse sensor on its port; a port that does not exist.</summary>
Public Class PruebasPuertos

    <Fact>
    Public Sub Conectar_cuenta_los_pulsos_del_sensor_por_el_multiplicador()
        Using Com As New Puerto("COM71")
            EnUI(Sub()
                     Dim p = AbrirPrincipal()
                     Dim d = Nuevo(p, NombreUnico("Linea"))
                     d.valor_multiplicador.Text = "2"
                     d.puerto_dispositivo.Text = Com.Nombre
                     Pulsar(d.bt_conectar)
                     Assert.Equal("Desconectar", d.bt_conectar.Text)
                     Assert.False(p.MainMenuStrip.Enabled)
                     Com.Pulsos(7)
                     Assert.True(Esperar(Function() d.valor_actual.Text = "14", 5), d.valor_actual.Text)
                     Assert.Equal("14", d.valor_acumulado.Text)
                     Assert.Equal("Dispositivo: 0", d.StatusStrip1.Items(0).Text)
                     d.valor_actual.Text = "999"
                     Assert.Equal(7L, Valor(d, "contador"))
                     Pulsar(d.bt_conectar)
                     Assert.Equal("Conectar", d.bt_conectar.Text)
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
                     Dim d = Abrir(p, Consola(NombreUnico("Auto"), {"PuertoComDispositivo", Sensor.Nombre}, {"AutoConteo", True}))(0)
                     Assert.Equal("Desconectar", d.bt_conectar.Text)
                     Assert.Equal(VSBoton1.Estado.Activo, d.bt_conectar.EstadoActual)
                     Sensor.Pulsos(1)
                     Assert.True(Esperar(Function() d.valor_actual.Text = "1", 3))
                 End Sub)
        End Using
    End Sub
End Class
