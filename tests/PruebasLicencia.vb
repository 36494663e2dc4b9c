''' <summary>The access and registration dialogs: the machine's product number and the licence kept in force.</summary>
Public Class PruebasLicencia

    ''' <summary>
    ''' The product number is built from the volume serial of / and the drive's total size: the
    ''' serial's first five characters, the size's last five digits, then the serial's last five
    ''' characters. That makes 15 characters in all.
    ''' </summary>
    Private Shared Function NumeroEsperado() As String
        Dim Serie As String = New acceso_usuario().GetVolumeSerial("/")
        Return Left(Serie, 5) & Right(CStr(New IO.DriveInfo("/").TotalSize), 5) & Right(Serie, 5)
    End Function

    <Fact>
    Public Sub El_registro_muestra_el_numero_de_producto_de_esta_maquina_y_avanza_de_caja_en_caja()
        EnUI(Sub()
                 AbrirPrincipal()
                 ' Opening the main window is expected to leave the vscom.bin registration file in
                 ' the personal folder.
                 Assert.True(IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/Tormetor/Contador/vscom.bin"))
                 Dim r As New registro
                 r.Show()
                 Assert.Equal(15, r.IDNumber.Text.Length)
                 Assert.Equal(NumeroEsperado(), r.IDNumber.Text)
                 Assert.NotEqual("0", New acceso_usuario().GetVolumeSerial("/"))
                 ' Five characters in a box move focus to the next box, four leave it in place,
                 ' and a full last box moves focus to aceptar.
                 r.Linea1.Focus()
                 r.Linea1.Text = "12345"
                 Assert.True(r.Linea2.Focused)
                 r.Linea2.Text = "1234"
                 Assert.True(r.Linea2.Focused)
                 r.Linea5.Text = "12345"
                 Assert.True(r.aceptar.Focused)
             End Sub)
    End Sub

    <Fact>
    Public Sub Ingresar_sin_registro_abre_el_registro_con_el_numero_de_producto()
        EnUI(Sub()
                 AbrirPrincipal()
                 Dim Abierto As Form = Nothing
                 Dim Numero As String = Nothing
                 ' The first handler presses aceptar on the access dialog. The second keeps the
                 ' form it receives and that form's product number, then closes it.
                 Responder(Sub(f) CType(f, acceso_usuario).aceptar.PerformClick())
                 Responder(Sub(f)
                               Abierto = f
                               Numero = CType(f, registro).IDNumber.Text
                               f.Close()
                           End Sub)
                 Dim Acceso As New acceso_usuario
                 Acceso.ShowDialog()
                 Assert.IsType(Of registro)(Abierto)
                 Assert.Equal(NumeroEsperado(), Numero)
             End Sub)
    End Sub

    <Fact>
    Public Sub En_el_primer_arranque_escribe_su_registro_y_Salir_en_el_acceso_termina_el_programa()
        Dim Casa = IO.Path.Combine(IO.Path.GetTempPath(), NombreUnico("casa").Replace(" ", "_"))
        ' A fresh, empty home folder, so the run counts as a first start.
        IO.Directory.CreateDirectory(Casa) ' with no Tormetor/Contador in it yet
        Using p As New Programa(Casa)
            Assert.True(IO.File.Exists(Casa & "/Tormetor/Contador/vscom.bin"))
            p.Clic("Salir")
            Assert.True(p.Termino())
        End Using
    End Sub

    <Fact>
    Public Sub Un_codigo_equivocado_se_rechaza_con_su_mensaje_y_termina_el_programa()
        Using p As New Programa
            p.Clic("Ingresar")
            p.Esperar("Registro del programa")
            ' A twenty-digit entry and a five-digit entry that do not form a valid code; Return
            ' submits them.
            p.Teclear("11111222223333344444")
            p.Teclear("55555")
            p.Tecla("Return")
            p.Esperar("Clave incorrecta")
            ' While the Clave incorrecta message is up, the program must still be running;
            ' dismissing it with Return ends it.
            Assert.False(p.Termino(1))
            p.Tecla("Return")
            Assert.True(p.Termino())
        End Using
    End Sub
End Class
