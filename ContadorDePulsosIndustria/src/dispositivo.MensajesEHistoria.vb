' Manages one device form's message list and history viewer. ListView2 mirrors the "mensajes"
' table in the MDI parent's DataSet: rows are added there, edits go through GuardarDatoEnDS with
' the row's id_mensaje kept in each item's Tag, and deletes find the row by that key. The
' context-menu Opening handlers enable the edit, effect and delete items only while an item is
' selected, and the edit handlers depend on that because they read SelectedItems(0).
' Forzar_Mensaje packs a text and its display settings into the payload handed to Command. The
' history part loads a saved XML record file into DSH, binds it to a grid and a chart, and can
' copy the grid to the clipboard.
Imports System.IO
Partial Public Class dispositivo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a header of four ASCII digit bytes (effect, time, font, then a fixed "0"), appends
    ''' the message bytes and passes the result to Command with command byte 51 and a length of text
    ''' length plus 52. For "HOLA" with effect 3, time 2 and font 1, the payload is 51 50 49 48
    ''' followed by the four text bytes, and the length is 56. Any failure is shown in a message box
    ''' and Nothing is returned, so callers must handle a Nothing result.
    ''' </summary>
    Private Function Forzar_Mensaje(StMensaje As String, IntEfecto As Integer, IntTiempo As Integer, IntLetra As Integer) As Byte()
        Try
            Dim miCodificacion As System.Text.Encoding
            Dim Texto_Enviar() As Byte
            Dim Comando As Byte
            Dim Textos_a_Enviar() As Byte
            Dim StLargo As Byte
            ' Code page 437 is a single-byte encoding, so the byte count from GetBytes equals
            ' Len(StMensaje) and the length byte stays consistent with the bytes appended.
            miCodificacion = System.Text.Encoding.GetEncoding(437)


            Texto_Enviar = miCodificacion.GetBytes(StMensaje)
            Comando = 51
            ' StLargo is a Byte, so a text longer than 203 characters makes the sum exceed 255.
            ' The conversion then throws OverflowException into the catch and no frame is built.
            StLargo = Len(StMensaje) + 52


            ReDim Textos_a_Enviar(3)

            ' Adding 48 turns small values into ASCII digits, for example efecto 12 gives 60. A
            ' sum above 255 or below 0 cannot fit in a Byte and throws into the catch.
            Textos_a_Enviar(0) = 48 + IntEfecto
            Textos_a_Enviar(1) = 48 + IntTiempo
            Textos_a_Enviar(2) = IntLetra + 48
            Textos_a_Enviar(3) = 48


            ' Each text byte is added by growing the array by one slot with ReDim Preserve, so the
            ' header stays in the first four positions and the text follows in order.
            For K As Integer = 0 To Texto_Enviar.Length - 1
                ReDim Preserve Textos_a_Enviar(Textos_a_Enviar.GetUpperBound(0) + 1)
                Textos_a_Enviar(Textos_a_Enviar.GetUpperBound(0)) = Texto_Enviar(K)
            Next
            Return Command(Comando, StLargo, Textos_a_Enviar, 1)

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
            Return Nothing
        End Try

    End Function

    Private Sub ListView2_Resize(sender As Object, e As System.EventArgs) Handles ListView2.Resize
        Try
            ' Gives the first column whatever width columns 1 and 2 leave, minus a 35-pixel
            ' margin. For example, a 400-pixel list with columns of 80 and 60 makes column 0 225
            ' pixels wide.
            ListView2.Columns(0).Width = ListView2.Width - ListView2.Columns(1).Width - ListView2.Columns(2).Width - 35
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub
    Private Sub AgregarToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles AgregarToolStripMenuItem1.Click
        Try
            ' InputBox returns an empty string both for Cancel and for an empty entry, so either
            ' case adds nothing.
            Dim StTexto As String = InputBox("Escriba el texto a proyectar", "Pregunta")
            If StTexto = "" Then Exit Sub
            ' New messages start with efecto 1, tiempo 2 and repeticiones 1. The list item built
            ' below shows the same values: subitem 1 is tiempo, subitem 2 is repeticiones, and
            ' image 0 is the icon the effect handlers use for efecto 1.
            Dim Dr As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
            With Dr
                .Item("texto") = StTexto
                .Item("efecto") = 1
                .Item("tiempo") = 2
                .Item("repeticiones") = 1
                .Item("id_dispositivo") = IdDispositivo
            End With
            CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(Dr)
            Dim Lt As New ListViewItem
            With Lt
                ' The id is read after the row is added, and the Tag is the key that the edit
                ' handlers and the delete handler later use to locate this row.
                .Tag = Dr.Item("id_mensaje")
                .Text = StTexto
                .SubItems.Add(2)
                .SubItems.Add(1)
                .ImageIndex = 0
            End With
            ListView2.Items.Add(Lt)
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub
    Private Sub TextoToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles TextoToolStripMenuItem.Click
        Try
            ' The prompt is prefilled with the current text. If no item is selected,
            ' SelectedItems(0) throws and the error is only shown.
            Dim StTexto As String = InputBox("Escriba el texto del mensaje", "Pregunta", ListView2.SelectedItems(0).Text)
            If StTexto = "" Then Exit Sub
            ' The table is updated before the list item, so a failed save leaves the displayed
            ' text unchanged.
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", StTexto, "mensajes")
            ListView2.SelectedItems(0).Text = StTexto
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub

    Private Sub TiempoToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles TiempoToolStripMenuItem.Click
        Try
            Dim StTiempo As String = InputBox("Escriba el tiempo de espera entre mensaje", "Pregunta", ListView2.SelectedItems(0).SubItems(1).Text)
            If StTiempo = "" Then Exit Sub
            If Not IsNumeric(StTiempo) Then
                MsgBox(StTiempo & " no es un valor numérico válido!!", MsgBoxStyle.Information, "Información")
                Exit Sub
            End If
            ' CInt rounds a decimal entry, so 2.6 is stored and shown as 3. A number outside the
            ' Integer range throws into the catch.
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "tiempo", CInt(StTiempo), "mensajes")
            ListView2.SelectedItems(0).SubItems(1).Text = CInt(StTiempo)
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    Private Sub RepeticionesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RepeticionesToolStripMenuItem.Click
        Try
            Dim StRepeticiones As String = InputBox("Escriba el número de repeticiones de espera para este mensaje", "Pregunta", ListView2.SelectedItems(0).SubItems(2).Text)
            If StRepeticiones = "" Then Exit Sub
            If Not IsNumeric(StRepeticiones) Then
                MsgBox(StRepeticiones & " no es un valor numérico válido!!", MsgBoxStyle.Information, "Información")
                Exit Sub
            End If
            ' CInt rounds a half to the even number, so 2.5 is stored as 2 and 3.5 as 4.
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "repeticiones", CInt(StRepeticiones), "mensajes")
            ListView2.SelectedItems(0).SubItems(2).Text = CInt(StRepeticiones)
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub


    ''' <summary>
    ''' Each effect handler stores a fixed efecto code from 1 to 18 and shows a matching icon. The
    ''' icon index is efecto minus 2 for codes 3 to 15 and efecto minus 1 for codes 16 to 18. Code 1
    ''' uses image 0, and code 2 uses image 14, so a new effect needs both numbers chosen to match
    ''' this table.
    ''' </summary>
    Private Sub ScrollDerechaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollDerechaToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 1, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollIzquierdaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollIzquierdaToolStripMenuItem.Click
        Try
            ' Scroll left is the one code outside the regular sequence: efecto 2 displays image
            ' 14.
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 2, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 14
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub



    Private Sub Parpadeo2HzToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Parpadeo2HzToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 3, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 1
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub Parpadeo4HzToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Parpadeo4HzToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 4, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 2
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' efecto 5 uses image 3, which follows the regular efecto-minus-2 pattern.
    ''' </summary>
    Private Sub Parpadeo8HzToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles Parpadeo8HzToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 5, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 3
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub


    Private Sub ScrollAbajoSalidaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollAbajoSalidaToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 6, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 4
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollArribaSalidaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollArribaSalidaToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 7, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 5
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollAbajoEntradaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollAbajoEntradaToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 8, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 6
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollArribaEntradaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollArribaEntradaToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 9, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 7
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollLetrasLleganToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollLetrasLleganToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 10, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 8
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollLetrasSalenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollLetrasSalenToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 11, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 9
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollFilasEntranToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollFilasEntranToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 12, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 10
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollFilasSalenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollFilasSalenToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 13, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 11
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollColumnasEntranToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollColumnasEntranToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 14, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 12
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ScrollColumnasSalenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ScrollColumnasSalenToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 15, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 13
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' From efecto 16 the offset changes to one, because image 14 is already used by efecto 2.
    ''' </summary>
    Private Sub ViruelaEntraToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ViruelaEntraToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 16, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 15
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub ViruelaSaleToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ViruelaSaleToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 17, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 16
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Fixed message is efecto 18 with image 17, the highest code set here.
    ''' </summary>
    Private Sub MensajeFijoToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MensajeFijoToolStripMenuItem.Click
        Try
            GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "efecto", 18, "mensajes")
            ListView2.SelectedItems(0).ImageIndex = 17
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub EliminarToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles EliminarToolStripMenuItem1.Click
        Try
            If MsgBox("Está seguro de eliminar este mensaje?", MsgBoxStyle.YesNo, "Pregunta") = MsgBoxResult.Yes Then
                ' Rows.Find looks up the table's primary key using the id held in the Tag. If no
                ' row matches, Dr is Nothing, Delete throws into the catch, and the list item is
                ' kept.
                Dim Dr As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").Rows.Find(ListView2.SelectedItems(0).Tag)
                ' DataRow.Delete removes a row that was only added and never accepted; otherwise
                ' it marks the row Deleted until changes are accepted. The row is deleted before
                ' the list item is removed, so the list never loses an item whose row still
                ' exists.
                Dr.Delete()
                ListView2.SelectedItems(0).Remove()
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try

    End Sub
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Try
            ' This menu belongs to ListView1, and editing or deleting there is allowed only while
            ' an item is selected.
            If ListView1.SelectedItems.Count > 0 Then
                EditarToolStripMenuItem.Enabled = True
                EliminarToolStripMenuItem.Enabled = True
            Else
                EditarToolStripMenuItem.Enabled = False
                EliminarToolStripMenuItem.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    Private Sub ContextMenuStrip2_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        Try

            ' Disabling these items with no selection keeps the ListView2 handlers above from
            ' reaching SelectedItems(0) on an empty selection through the menu.
            If ListView2.SelectedItems.Count > 0 Then
                EditarToolStripMenuItem1.Enabled = True
                EfectosToolStripMenuItem.Enabled = True
                EliminarToolStripMenuItem1.Enabled = True
            Else
                EditarToolStripMenuItem1.Enabled = False
                EfectosToolStripMenuItem.Enabled = False
                EliminarToolStripMenuItem1.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
    Private Sub bt_cargar_Click(sender As Object, e As System.EventArgs) Handles bt_cargar.Click

        Try
            Dim Dialogo As New OpenFileDialog
            With Dialogo
                .Filter = "Archivos XML ()*.xml|*.xml"
                .InitialDirectory = StDirectorio
            End With
            If Dialogo.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The previous history DataSet is released before it is replaced, since the grid
                ' and the chart are rebound to the new one below.
                If DSH IsNot Nothing Then DSH.Dispose()
                Dim Ensamblado As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
                ' The schema is read from an embedded resource named after the assembly. Reading
                ' it before the data gives the "registro" table typed columns, so hora loads as a
                ' date the chart can use as a DateTime X axis.
                Dim Input As IO.Stream = Ensamblado.GetManifestResourceStream(Ensamblado.GetName().Name & ".registros_de_dispositivos.xsd")
                DSH = New DataSet
                DSH.ReadXmlSchema(Input)
                Input.Close()
                ' ReadXml fills the tables defined by the schema that was read first.
                DSH.ReadXml(Dialogo.FileName)
                ' The grid shows its five designer columns; the table's tiempo_perdido gets none.
                DataGridView2.AutoGenerateColumns = False
                DataGridView2.DataSource = DSH
                DataGridView2.DataMember = "registro"
                ' Series 0 plots valor_turno and series 1 plots valor_acumulado, both against hora
                ' from the same "registro" rows.
                Chart2.DataSource = DSH
                Chart2.Series(0).XValueMember = "hora"
                Chart2.Series(0).XValueType = DataVisualization.Charting.ChartValueType.DateTime
                Chart2.Series(0).YValueMembers = "valor_turno"
                Chart2.Series(1).XValueMember = "hora"
                Chart2.Series(1).XValueType = DataVisualization.Charting.ChartValueType.DateTime
                Chart2.Series(1).YValueMembers = "valor_acumulado"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    Private Sub bt_copiar_Click(sender As Object, e As System.EventArgs) Handles bt_copiar.Click
        Try
            ' The header always makes Texto non-empty. That matters because Clipboard.SetText
            ' throws on an empty string, even when the grid has no rows.
            Dim Texto As String = "Registro" & vbTab & "Hora" & vbTab & "Turno" & vbTab & "Valor Actual" & vbTab & "Valor Acumulado" & vbNewLine

            With DataGridView2
                For K As Integer = 0 To .Rows.Count - 1
                    ' Cells are read by designer column name in the same order as the header,
                    ' giving one tab-separated line per grid row, so the output pastes into a
                    ' spreadsheet as columns.
                    Texto &= .Rows(K).Cells("DataGridViewTextBoxColumn1").Value & vbTab & .Rows(K).Cells("DataGridViewTextBoxColumn2").Value & vbTab & .Rows(K).Cells("DataGridViewTextBoxColumn3").Value & vbTab & .Rows(K).Cells("DataGridViewTextBoxColumn4").Value & vbTab & .Rows(K).Cells("DataGridViewTextBoxColumn5").Value & vbNewLine
                Next
            End With
            ' Replaces the clipboard contents with the whole table as plain text.
            Windows.Forms.Clipboard.SetText(Texto)
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try


    End Sub

    Private Sub Pintar_Menu(MI As ToolStripItemCollection)
        ' Every entry must be a ToolStripMenuItem, because the loop variable casts each item. Any
        ' other item type throws here, and there is no Try in this method, so the exception goes
        ' to the caller.
        For Each Item As ToolStripMenuItem In MI
            ' Each call adds another handler. Running it twice on the same menu makes
            ' Pintar_ToolStripMenuItem_Paint run twice for every paint.
            AddHandler Item.Paint, AddressOf Pintar_ToolStripMenuItem_Paint
            ' The method calls itself on each submenu, so nested items at any depth get the same
            ' paint handler.
            If Item.HasDropDownItems Then Pintar_Menu(Item.DropDownItems)
        Next
    End Sub
End Class
