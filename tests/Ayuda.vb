Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: one thread that owns every window, the answers to the modal dialogs
''' that the program opens (given before the step that opens them), and the program's start
''' behind the licence check.
''' </summary>
Friend Module Ayuda
    Private Hilo As Thread
    Private Enlace As Control
    Private Reloj As System.Windows.Forms.Timer
    Private Pendientes As New Queue(Of Action(Of Form))

    ''' <summary>Runs the test's body on the window thread and rethrows what it throws.</summary>
    Sub EnUI(ByVal Cuerpo As Action)
        If Hilo Is Nothing Then
            Dim Listo As New ManualResetEvent(False)
            Hilo = New Thread(Sub()
                                  Enlace = New Control()
                                  Enlace.CreateControl()
                                  Dim h = Enlace.Handle
                                  Reloj = New System.Windows.Forms.Timer With {.Interval = 150}
                                  AddHandler Reloj.Tick, AddressOf Reloj_Tick
                                  Listo.Set()
                                  Do
                                      Application.Run() ' again after a test's Application.Exit
                                  Loop
                              End Sub)
            Hilo.SetApartmentState(ApartmentState.STA)
            Hilo.IsBackground = True
            Hilo.Start()
            Listo.WaitOne()
        End If
        Dim Falla As Exception = Nothing
        Enlace.Invoke(New MethodInvoker(Sub()
                                            Try
                                                Pendientes.Clear()
                                                Cuerpo()
                                            Catch ex As Exception
                                                Falla = ex
                                            Finally
                                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                    f.Dispose()
                                                Next
                                            End Try
                                        End Sub))
        If Falla IsNot Nothing Then ExceptionDispatchInfo.Capture(Falla).Throw()
    End Sub

    ''' <summary>The next modal dialog that opens gets this answer.</summary>
    Sub Responder(ByVal Respuesta As Action(Of Form))
        Pendientes.Enqueue(Respuesta)
        Reloj.Start()
    End Sub

    ''' <summary>Types Texto (if given) into the dialog's first text box or editable combo box (a file dialog's file name), then accepts it, or cancels it.</summary>
    Sub Contestar(Optional ByVal Texto As String = Nothing, Optional ByVal Aceptar As Boolean = True)
        Responder(Sub(f)
                      If Texto IsNot Nothing Then Campo(f).Text = Texto
                      CType(If(Aceptar, f.AcceptButton, f.CancelButton), Button).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>The next dialog is accepted, and its title kept in Titulos.</summary>
    Sub Aceptar(ByVal Titulos As List(Of String))
        Responder(Sub(f)
                      Titulos.Add(f.Text)
                      CType(f.AcceptButton, Button).PerformClick()
                  End Sub)
    End Sub

    Private Function Campo(ByVal c As Control) As Control
        For Each k As Control In c.Controls
            If TypeOf k Is TextBox Then Return k
            If k.GetType() Is GetType(ComboBox) AndAlso CType(k, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList Then Return k
        Next
        For Each k As Control In c.Controls
            Dim r As Control = Campo(k)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    Private Sub Reloj_Tick(ByVal sender As Object, ByVal e As EventArgs)
        If Pendientes.Count = 0 Then Reloj.Stop() : Exit Sub
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then
                ' Given after the tick, so that the timer goes on in a dialog that the answer opens.
                Dim Respuesta = Pendientes.Dequeue()
                Reloj.Stop()
                Enlace.BeginInvoke(New MethodInvoker(Sub()
                                                         Reloj.Start()
                                                         Respuesta(f)
                                                     End Sub))
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Lets the window thread work until Condicion holds; False after the time is out.</summary>
    Function Esperar(ByVal Condicion As Func(Of Boolean), Optional ByVal Segundos As Double = 10) As Boolean
        Dim Limite As Date = Now.AddSeconds(Segundos)
        Do Until Condicion()
            If Now > Limite Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    Sub Pausa(ByVal Segundos As Double)
        Esperar(Function() False, Segundos)
    End Sub

    ''' <summary>
    ''' The main window as the program starts it; the access dialog that it opens is closed
    ''' unanswered. The test host's own first argument is taken for a console file: its error box
    ''' is accepted and the empty console that the program had before is put back.
    ''' </summary>
    Function AbrirPrincipal() As principal
        Dim ConArgumento As Boolean = Environment.GetCommandLineArgs().Length >= 2
        If ConArgumento Then Contestar()
        Responder(Sub(f) f.Close())
        Dim p As New principal
        p.Show()
        Assert.True(Esperar(Function() p.Visible AndAlso Pendientes.Count = 0))
        Assert.True(p.Enabled)
        If ConArgumento Then
            p.DS = New DataSet
            p.DS.ReadXmlSchema(GetType(principal).Assembly.GetManifestResourceStream("ContadorDePulsosIndustria.consola_de_dispositivos.xsd"))
            p.StArchivo = Nothing
        End If
        Return p
    End Function

    ''' <summary>Archivo > Nuevo with the name given; the new device window.</summary>
    Function Nuevo(ByVal p As principal, ByVal Nombre As String) As dispositivo
        Contestar(Nombre)
        p.NuevoToolStripMenuItem.PerformClick()
        Return p.MdiChildren.OfType(Of dispositivo)().Last()
    End Function

    ''' <summary>A name of its own for each run, so the day's record file is new.</summary>
    Function NombreUnico(ByVal Base As String) As String
        Return Base & " " & Guid.NewGuid().ToString("N").Substring(0, 6)
    End Function

    ''' <summary>Calls a private member of the program.</summary>
    Function Llamar(ByVal Objeto As Object, ByVal Nombre As String, ByVal ParamArray Argumentos() As Object) As Object
        Return Objeto.GetType().GetMethod(Nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(Objeto, Argumentos)
    End Function

    ''' <summary>Brings a tab of the device window forward, as a user does before using its list.</summary>
    Sub Mostrar(ByVal Pestaña As TabPage)
        CType(Pestaña.Parent, TabControl).SelectedTab = Pestaña
        For Each c As Control In Pestaña.Controls
            Dim Ventana As IntPtr = c.Handle
        Next
        Pausa(0.2)
    End Sub

    ''' <summary>A click as a user gives it: the button's own mouse handling, then its Click.</summary>
    Sub Pulsar(ByVal Boton As Button)
        Evento(Boton, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Evento(Boton, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Boton.PerformClick()
    End Sub

    ''' <summary>
    ''' A console file of one device with the values that Nuevo gives, changed by Cambios
    ''' (column, value); its path.
    ''' </summary>
    Function Consola(ByVal Nombre As String, ByVal ParamArray Cambios()() As Object) As String
        Dim ds As New DataSet
        ds.ReadXmlSchema(GetType(principal).Assembly.GetManifestResourceStream("ContadorDePulsosIndustria.consola_de_dispositivos.xsd"))
        Dim Fila = ds.Tables("dispositivos").NewRow()
        Fila("Nombre") = Nombre : Fila("PuertoComDispositivo") = "COM1" : Fila("PuertoComLetrero") = "COM2"
        For Each c In Cambios
            Fila(CStr(c(0))) = c(1)
        Next
        ds.Tables("dispositivos").Rows.Add(Fila)
        Dim Mensaje = ds.Tables("mensajes").NewRow()
        Mensaje("texto") = "Hola" : Mensaje("efecto") = 1 : Mensaje("tiempo") = 1 : Mensaje("repeticiones") = 1 : Mensaje("id_dispositivo") = Fila("id_dispositivo")
        ds.Tables("mensajes").Rows.Add(Mensaje)
        Dim Archivo = IO.Path.Combine(IO.Path.GetTempPath(), NombreUnico("consola").Replace(" ", "_") & ".vscp")
        ds.WriteXml(Archivo, XmlWriteMode.WriteSchema)
        Return Archivo
    End Function

    ''' <summary>Archivo > Abrir of that file; its device windows.</summary>
    Function Abrir(ByVal p As principal, ByVal Archivo As String) As dispositivo()
        Contestar(Archivo)
        p.AbrirToolStripMenuItem.PerformClick()
        Return p.Pestañas1.Ventanas().Cast(Of dispositivo).ToArray()
    End Function

    ''' <summary>Raises a control's event as Windows Forms does, through its On... method.</summary>
    Sub Evento(ByVal c As Control, ByVal Metodo As String, ByVal Argumentos As EventArgs)
        c.GetType().GetMethod(Metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {Argumentos})
    End Sub

    Function Valor(ByVal Objeto As Object, ByVal Nombre As String) As Object
        Return Objeto.GetType().GetField(Nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Objeto)
    End Function
End Module
