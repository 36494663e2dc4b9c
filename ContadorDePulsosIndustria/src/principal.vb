''' <summary>
''' Main MDI window of the device console: it keeps every device, shift and message in one DataSet
''' and opens one child "dispositivo" form per device row. Load restores or creates a binary record
''' under the user's documents folder, reads the table schema from an embedded resource, optionally
''' opens a file given on the command line, hooks custom painting on the menu and then shows the
''' access dialog modally. Opening a file discards all child forms and the current DataSet and
''' rebuilds both from the XML. Saving writes the DataSet with its schema to StArchivo, which
''' "Guardar como" sets and "Abrir" sets when a file loads.
''' </summary>
Public Class principal
    ''' <summary>
    ''' Holds the tables "dispositivos", "turnos" and "mensajes". It is replaced, not cleared, when
    ''' a file is opened, so any reference to the old instance goes stale.
    ''' </summary>
    Friend DS As New DataSet
    ''' <summary>
    ''' Path of the current project file; Guardar writes only while this names an existing file.
    ''' </summary>
    Friend StArchivo As String
    'identificar_funcion
    Public myLoan As New VSClassComercial

    ''' <summary>
    ''' Runs after FormClosing has already asked each child to close; disposing here releases any
    ''' child that is still listed.
    ''' </summary>
    Private Sub principal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            For Each frm As Form In Me.MdiChildren
                frm.Dispose()
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Children are closed before the parent finishes closing so each child form gets its own
    ''' closing events.
    ''' </summary>
    Private Sub principal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            For Each frm As Form In Me.MdiChildren
                frm.Close()
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub


    Private Sub principal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            Dim archivocom As String
            archivocom = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Tormetor\Contador\vscom.bin"
            ' The folder is made on the first start, so the record below can be written there.
            IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Tormetor\Contador")
            ' On the first start the default object is written to disk; on later starts the stored
            ' object replaces it.
            If IO.File.Exists(archivocom) Then
                ''Abre Archivo
                Dim Flujo As IO.Stream = IO.File.OpenRead(archivocom)
                Dim binary As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                binary = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                myLoan = CType(binary.Deserialize(Flujo), VSClassComercial)
                'Cerrar Archivo
                Flujo.Close()
            Else
                Dim flujo As IO.Stream = IO.File.Create(archivocom)
                Dim binario As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                binario.Serialize(flujo, myLoan)
                flujo.Close()
            End If

            '//Obtener Archivo de Schema alojado como recurso
            Dim FlujoSchema As IO.Stream
            Dim ensamblado As System.Reflection.Assembly
            ensamblado = System.Reflection.Assembly.GetExecutingAssembly
            ' The schema gives DS its tables before any file is opened, so "Nuevo" can add device
            ' rows right away. A missing resource makes the next line throw, and the Catch reports
            ' it.
            FlujoSchema = ensamblado.GetManifestResourceStream(ensamblado.GetName().Name & ".consola_de_dispositivos.xsd")
            DS.ReadXmlSchema(FlujoSchema)
            FlujoSchema.Close()
            'end identificar_funcion

            Dim commands As String() = Environment.GetCommandLineArgs
            ' The first argument is the program path, so a file to open appears from index 1 on.
            If commands.Length >= 2 Then
                ' Every "%" in the argument becomes a space before the file is opened.
                StArchivo = Replace(commands(1), "%", " ")
                Abrir_Archivo(StArchivo)
            End If

            ' Walks the whole menu tree so every menu item, nested ones too, uses the custom Paint
            ' handler.
            Pintar_Menu(VsMenuStrip1.Items)

            Dim acceso As New acceso_usuario
            ' Shown modally inside Load, so Load does not finish until this dialog closes.
            acceso.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

  
    Private Sub NuevoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuevoToolStripMenuItem.Click
        Try
            ' The default name counts the open children, e.g. two open devices give "Contador N°
            ' 3". Cancel returns an empty string, which ends the handler below without adding a
            ' row.
            Dim str As String = InputBox("Escriba el nombre que desea darle al dispositivo", "Pregunta", "Contador N° " & Me.MdiChildren.Length + 1)
            If str = "" Then
                Exit Sub
            End If
            ' New devices start on COM1 for the counter and COM2 for the sign, with zero counts,
            ' all automatic options off, Tiempo 60 and multiplier 1.
            Dim Rw As DataRow
            Rw = DS.Tables("dispositivos").NewRow
            With Rw
                .Item("Nombre") = str
                .Item("PuertoComDispositivo") = "COM1"
                .Item("PuertoComLetrero") = "COM2"
                .Item("ValorActual") = 0
                .Item("ValorAcumulado") = 0
                .Item("AutoConteo") = False
                .Item("AutoMensajes") = False
                .Item("AutoGrabar") = False
                .Item("AutoCeros") = False
                .Item("Tiempo") = 60
                .Item("Multiplicador") = 1
            End With


            DS.Tables("dispositivos").Rows.Add(Rw)

            Dim frm As New dispositivo
            With frm
                ' The form keeps the row's id so it can find its own row again in DS.
                .IdDispositivo = Rw("id_dispositivo")
                .SerialPort1.PortName = "COM1"
                .SerialPort2.PortName = "COM2"
                .Text = str
                .MdiParent = Me
                .WindowState = FormWindowState.Maximized
            End With

            ' Lets the main window refresh its tab strip whenever a device form is disposed.
            AddHandler frm.Disposed, AddressOf frm_disposed
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole workspace from an XML file: old forms are disposed first so none of them
    ''' points at the discarded DataSet.
    ''' </summary>
    Private Sub Abrir_Archivo(ByVal StArchivoX)
        Try
            For Each frm As Form In Me.MdiChildren
                frm.Dispose()
            Next

            DS.Dispose()
            DS = New DataSet
            ' The DataSet is new, so its tables come only from the file; files written by Guardar
            ' carry their schema with WriteSchema.
            DS.ReadXml(StArchivoX)
            ' Set only after ReadXml succeeds, so a failed read leaves the previous path
            ' unchanged.
            StArchivo = StArchivoX

            ' Files saved without a Multiplicador column get one, so the loop below can read it.
            ' The default covers rows added later, and the loop sets 1 on rows already loaded.
            If Not DS.Tables("dispositivos").Columns.Contains("Multiplicador") Then
                DS.Tables("dispositivos").Columns.Add("Multiplicador", Type.GetType("System.Double"))
                DS.Tables("dispositivos").Columns("Multiplicador").DefaultValue = 1
                For j As Integer = 0 To DS.Tables("dispositivos").Rows.Count - 1
                    DS.Tables("dispositivos").Rows(j)("Multiplicador") = 1
                Next
            End If

            Dim filas As DataRow()
            ' One child form per device row, filled from that row's columns.
            For i As Integer = 0 To DS.Tables("dispositivos").Rows.Count - 1
                Dim frm As New dispositivo

                'Propiedades del formulario
                With frm
                    .Text = DS.Tables("dispositivos").Rows(i)("Nombre")
                    .MdiParent = Me
                    .WindowState = FormWindowState.Maximized

                    .IdDispositivo = DS.Tables("dispositivos").Rows(i)("id_dispositivo")
                    .SerialPort1.PortName = DS.Tables("dispositivos").Rows(i)("PuertoComDispositivo")
                    .SerialPort2.PortName = DS.Tables("dispositivos").Rows(i)("PuertoComLetrero")
                    .puerto_dispositivo.Text = DS.Tables("dispositivos").Rows(i)("PuertoComDispositivo")
                    .puerto_letrero.Text = DS.Tables("dispositivos").Rows(i)("PuertoComLetrero")
                    .contador = DS.Tables("dispositivos").Rows(i)("ValorActual")
                    .acumulador = DS.Tables("dispositivos").Rows(i)("ValorAcumulado")
                    .valor_actual.Text = DS.Tables("dispositivos").Rows(i)("ValorActual")
                    .valor_acumulado.Text = DS.Tables("dispositivos").Rows(i)("ValorAcumulado")
                    .valor_multiplicador.Text = DS.Tables("dispositivos").Rows(i)("Multiplicador")
                    .tiempo_de_registro.Text = DS.Tables("dispositivos").Rows(i)("Tiempo")
                    .tiempo_reg = DS.Tables("dispositivos").Rows(i)("Tiempo")
                    .PuertoDispositivo = DS.Tables("dispositivos").Rows(i)("PuertoComDispositivo")
                    .PuertoLetrero = DS.Tables("dispositivos").Rows(i)("PuertoComLetrero")
                    .CheckBox1.Checked = DS.Tables("dispositivos").Rows(i)("AutoConteo")
                    .CheckBox2.Checked = DS.Tables("dispositivos").Rows(i)("AutoMensajes")
                    .CheckBox3.Checked = DS.Tables("dispositivos").Rows(i)("AutoGrabar")
                    .CheckBox4.Checked = DS.Tables("dispositivos").Rows(i)("AutoCeros")

                End With
                AddHandler frm.Disposed, AddressOf frm_disposed

                'Propiedades del listview de turnos

                filas = DS.Tables("turnos").Select("id_dispositivo =" & DS.Tables("dispositivos").Rows(i)("id_dispositivo"), "id_turno")
                For k As Integer = 0 To filas.Count - 1
                    Dim Elemento As New ListViewItem
                    With Elemento
                        .Tag = filas(k)("id_turno")
                        .Text = k + 1
                        .SubItems.Add(filas(k)("HoraInicia"))
                        .SubItems.Add(filas(k)("HoraTermina"))
                    End With
                    frm.ListView1.Items.Add(Elemento)
                Next

                ' Messages for the same device are sorted by id_mensaje.
                filas = DS.Tables("mensajes").Select("id_dispositivo =" & DS.Tables("dispositivos").Rows(i)("id_dispositivo"), "id_mensaje")
                For k As Integer = 0 To filas.Count - 1
                    Dim Elemento As New ListViewItem
                    With Elemento
                        .Tag = filas(k)("id_mensaje")
                        .Text = filas(k)("texto")
                        .SubItems.Add(filas(k)("tiempo"))
                        .SubItems.Add(filas(k)("repeticiones"))
                        ' efecto is one-based: efecto 1 takes the first entry of this array. A
                        ' value outside 1 to 18 throws, and the Catch then stops building the
                        ' remaining forms.
                        .ImageIndex = New Integer() {0, 14, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 15, 16, 17}(filas(k)("efecto") - 1)
                    End With

                    frm.ListView2.Items.Add(Elemento)
                Next

                ' Forms are shown only after their lists are filled.
                frm.Show()
            Next
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a .vscp file chosen by the user and rebuilds every device form from it.
    ''' </summary>
    Private Sub AbrirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbrirToolStripMenuItem.Click
        
        Try
            Dim Dialogo As New OpenFileDialog
            With Dialogo
                .Filter = "Archivos de consola de contadores (*.vscp)|*.vscp"
            End With

            If Dialogo.ShowDialog = Windows.Forms.DialogResult.OK Then
                Abrir_Archivo(Dialogo.FileName)
            End If
            Dialogo.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Quiet save to the current file, without a dialog. If StArchivo is Nothing or the file is
    ''' gone, nothing is written, so a new workspace has to be saved once through "Guardar como"
    ''' first.
    ''' </summary>
    Friend Sub Guardar()
        Try
            If IO.File.Exists(StArchivo) Then
                DS.WriteXml(StArchivo, XmlWriteMode.WriteSchema)
                End If

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Save As: after a successful write, the chosen path becomes StArchivo, so later calls to
    ''' Guardar overwrite that file.
    ''' </summary>
    Private Sub GuardarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuardarToolStripMenuItem.Click
        Try
            Dim Dialogo As New SaveFileDialog
            With Dialogo
                .Filter = "Archivos de consola de contadores (*.vscp)|*.vscp"
            End With

            If Dialogo.ShowDialog = Windows.Forms.DialogResult.OK Then
                DS.WriteXml(Dialogo.FileName, XmlWriteMode.WriteSchema)
                StArchivo = Dialogo.FileName

            End If
            Dialogo.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub

        ''' <summary>
        ''' ExitThread runs first, then each child is asked to close, then Application.Exit ends the
        ''' program.
        ''' </summary>
        Private Sub SalirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Try
            System.Windows.Forms.Application.ExitThread()
            For Each frm As Form In Me.MdiChildren
                frm.Close()
            Next frm
            Application.Exit()

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the tab strip in step with the MDI children after one of them goes away.
    ''' </summary>
    Private Sub frm_disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        Pestañas1.Refresh()
    End Sub

    ''' <summary>
    ''' Recursive: each item with a drop-down gets the same handler for its sub-items. Separators
    ''' and other item types are skipped by OfType.
    ''' </summary>
    Private Sub Pintar_Menu(ByVal MI As ToolStripItemCollection)
        Dim elemento As ToolStripMenuItem
        For Each elemento In MI.OfType(Of ToolStripMenuItem)()
            AddHandler elemento.Paint, AddressOf Pintar_ToolStripMenuItem_Paint
            If elemento.HasDropDownItems Then Pintar_Menu(elemento.DropDownItems)
        Next
    End Sub

    ''' <summary>
    ''' sender is used late-bound (width, image, selected and so on), so these members are resolved
    ''' at run time on the ToolStripMenuItem. Rect2 is the 22-pixel icon strip, Rect is the text
    ''' area to its right, and Rect3 is inset by one pixel so the border stays inside the item.
    ''' </summary>
    Private Sub Pintar_ToolStripMenuItem_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        Try
            Dim RectItem As Rectangle = New Rectangle(0, 0, sender.width, sender.height)
            Dim Rect As Rectangle = New Rectangle(22, 0, sender.width - 22, sender.height)
            Dim Rect2 As Rectangle = New Rectangle(0, 0, 22, sender.height)
            Dim Rect3 As Rectangle = New Rectangle(1, 0, sender.width - 2, sender.height - 1)
            Dim Sf As New StringFormat()
            Dim Degradado As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(e.ClipRectangle, Color.Orange, Color.LightYellow, 270.0F)
            ' Only Left and Right are handled; any other value keeps the StringFormat default.
            Select Case CType(sender, ToolStripMenuItem).Alignment
                Case ToolStripItemAlignment.Left
                    Sf.Alignment = StringAlignment.Near
                Case ToolStripItemAlignment.Right
                    Sf.Alignment = StringAlignment.Far
            End Select
            Sf.LineAlignment = StringAlignment.Center

            Dim Sf2 As New StringFormat

            Sf2.Alignment = StringAlignment.Center
            Sf2.LineAlignment = StringAlignment.Center

            Dim sf3 As New StringFormat
            sf3.Alignment = StringAlignment.Far
            sf3.LineAlignment = StringAlignment.Center

            ' Items with an image get the two-tone icon strip and a 16x16 icon at (3,3). Items
            ' without one are filled in a single colour.
            If sender.image IsNot Nothing Then
                ' The selected look is the same in both branches: an orange-to-yellow gradient
                ' over the whole item with a dark blue frame.
                If sender.selected = True Then
                    e.Graphics.FillRectangle(Degradado, RectItem)
                    e.Graphics.DrawRectangle(Pens.DarkBlue, Rect3)
                Else
                    e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(158, 190, 245)), Rect2)
                    e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(195, 218, 249)), Rect)
                End If

                e.Graphics.DrawImage(sender.image, 3, 3, 16, 16)
                If sender.enabled = True Then
                    e.Graphics.DrawString(sender.text, Font, Brushes.Black, Rect, Sf)
                Else
                    ' Disabled text uses the same colour as the icon strip, so it looks faded.
                    e.Graphics.DrawString(sender.text, Font, New SolidBrush(Color.FromArgb(158, 190, 245)), Rect, Sf)
                End If
                ' Items with sub-menus get a right-aligned arrow across the full item width.
                If sender.HasDropDownItems = True Then
                    e.Graphics.DrawString("►", New Font("Arial", 8.25, FontStyle.Bold, GraphicsUnit.Point), Brushes.DarkBlue, RectItem, sf3)
                End If
            Else
                If sender.selected = True Then
                    e.Graphics.FillRectangle(Degradado, RectItem)
                    e.Graphics.DrawRectangle(Pens.DarkBlue, Rect3)
                Else
                    e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(195, 218, 249)), RectItem)
                End If
                ' Items inside a drop-down use the item's alignment. Top-level bar items (no
                ' OwnerItem) are drawn centred with Sf2.
                If Not CType(sender, ToolStripMenuItem).OwnerItem Is Nothing Then
                    If sender.enabled = True Then
                        e.Graphics.DrawString(sender.text, Font, Brushes.Black, RectItem, Sf)
                    Else
                        e.Graphics.DrawString(sender.text, Font, New SolidBrush(Color.FromArgb(158, 190, 245)), RectItem, Sf)
                    End If
                Else
                    If sender.enabled = True Then
                        e.Graphics.DrawString(sender.text, Font, Brushes.Black, RectItem, Sf2)
                    Else
                        e.Graphics.DrawString(sender.text, Font, New SolidBrush(Color.FromArgb(158, 190, 245)), RectItem, Sf2)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

  
End Class
