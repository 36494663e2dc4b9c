' Adds custom menu painting, input handling and context-menu actions to the dispositivo form. A
' paint routine draws menu items by hand with a gradient highlight and a two-tone blue background.
' A text-change handler keeps the multiplicador field and the device's row in the dispositivos
' table matched to the typed value. Two menu handlers export Chart1 and Chart2 as bitmap files.
' The remaining handlers either add a new row to the MDI parent's mensajes table with a matching
' ListView2 item, or append a bracketed token to the selected message, writing the table before
' the list so both hold the same text.
Imports System.IO.Ports

Partial Public Class dispositivo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one menu item by hand. sender is used late-bound (width, height, image, selected,
    ''' enabled, text, HasDropDownItems), so it must be a ToolStripMenuItem; anything else fails at
    ''' run time and the catch reports it.
    ''' </summary>
    Private Sub Pintar_ToolStripMenuItem_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            ' r1 is the whole item, r3 the 22-pixel image margin on the left, and r2 the text area
            ' to its right. r4 is the frame inset so DrawRectangle stays inside the item. For a
            ' 120x22 item: r2 = (22,0,98,22) and r4 = (1,0,118,21).
            Dim r1 As New Rectangle(0, 0, sender.width, sender.height)
            Dim r2 As New Rectangle(22, 0, (sender.width) - 22, sender.height)
            Dim r3 As New Rectangle(0, 0, 22, sender.height)
            Dim r4 As New Rectangle(1, 0, (sender.width) - 2, (sender.height) - 1)
            Dim sf As New StringFormat
            ' The brush spans the clip rectangle rather than r1, so the orange-to-light-yellow
            ' gradient at 270 degrees is laid over whatever area is being repainted.
            Dim br As New System.Drawing.Drawing2D.LinearGradientBrush(e.ClipRectangle, Color.Orange, Color.LightYellow, 270) 'Degradado de colores del formulario
            ' Only Left and Right are mapped; for any other value sf keeps its default Near
            ' alignment. sf lays out text for items with an image and for drop-down items without
            ' one, SFCenter for top-level items without an image, and SFRight for the submenu
            ' arrow.
            Select Case CType(sender, ToolStripMenuItem).Alignment
                Case System.Windows.Forms.ToolStripItemAlignment.Left
                    sf.Alignment = Drawing.StringAlignment.Near
                Case System.Windows.Forms.ToolStripItemAlignment.Right
                    sf.Alignment = Drawing.StringAlignment.Far
            End Select
            sf.LineAlignment = Drawing.StringAlignment.Center
            Dim SFCenter As New StringFormat
            SFCenter.Alignment = Drawing.StringAlignment.Center
            SFCenter.LineAlignment = Drawing.StringAlignment.Center
            Dim SFRight As New StringFormat
            SFRight.Alignment = Drawing.StringAlignment.Far
            SFRight.LineAlignment = Drawing.StringAlignment.Center
            ' Unselected items with an image get a split background, with the margin r3 in the
            ' darker blue and the text area r2 in the lighter blue. Selected items get the
            ' gradient over the whole item plus a dark blue frame.
            If sender.image IsNot Nothing Then
                If sender.selected = True Then
                    e.Graphics.FillRectangle(br, r1)
                    e.Graphics.DrawRectangle(Pens.DarkBlue, r4)
                Else
                    e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(158, 190, 245)), r3)
                    e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(195, 218, 249)), r2)
                End If
                ' The icon is scaled to 16x16 at x = 3, which leaves 3 pixels on each side inside
                ' the 22-pixel margin, so it never reaches r2.
                e.Graphics.DrawImage(sender.image, 3, 3, 16, 16)
                ' Disabled items draw their text in the margin colour, so it shows faintly against
                ' the lighter text-area background.
                If sender.enabled = True Then
                    e.Graphics.DrawString(sender.text, Me.Font, Brushes.Black, r2, sf)
                Else
                    e.Graphics.DrawString(sender.text, Me.Font, (New SolidBrush(Color.FromArgb(158, 190, 245))), r2, sf)
                End If
                ' The arrow is laid over the full width with SFRight, so it sits at the right edge
                ' whatever the text alignment is.
                If sender.HasDropDownItems = True Then
                    e.Graphics.DrawString("►", New Font("Arial", 8.25, FontStyle.Bold, GraphicsUnit.Point), Brushes.DarkBlue, r1, SFRight)
                End If
            Else
                ' Without an image there is no separate margin: the whole item is filled in the
                ' lighter blue when not selected.
                If sender.selected = True Then
                    e.Graphics.FillRectangle(br, r1)
                    e.Graphics.DrawRectangle(Pens.DarkBlue, r4)
                Else
                    e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(195, 218, 249)), r1)
                End If
                ' OwnerItem is Nothing for top-level menu-bar items, which get centred text. Items
                ' inside a drop-down use sf and so follow their Alignment.
                If CType(sender, ToolStripMenuItem).OwnerItem IsNot Nothing Then
                    If sender.enabled = True Then
                        e.Graphics.DrawString(sender.text, Me.Font, Brushes.Black, r1, sf)
                    Else
                        e.Graphics.DrawString(sender.text, Me.Font, (New SolidBrush(Color.FromArgb(158, 190, 245))), r1, sf)
                    End If
                Else
                    If sender.enabled = True Then
                        e.Graphics.DrawString(sender.text, Me.Font, Brushes.Black, r1, SFCenter)
                    Else
                        e.Graphics.DrawString(sender.text, Me.Font, (New SolidBrush(Color.FromArgb(158, 190, 245))), r1, SFCenter)
                    End If
                End If
            End If
            ' The brush and the three StringFormat objects are created on every paint, so they are
            ' released once drawing is done.
            br.Dispose()
            sf.Dispose()
            SFCenter.Dispose()
            SFRight.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' A numeric entry such as "3" sets multiplicador to 3.0 and stores the same value in the
    ''' Multiplicador column for IdDispositivo in dispositivos. Anything IsNumeric rejects,
    ''' including an empty box, resets multiplicador to 1 without storing anything, so the saved
    ''' value stays at the last numeric entry.
    ''' </summary>
    Private Sub valor_multiplicador_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' IsNumeric and the Double conversion both follow the current culture, so any decimal
            ' separator accepted here is one the conversion also understands.
            If IsNumeric(valor_multiplicador.Text) Then
                multiplicador = CType(valor_multiplicador.Text, Double)
                GuardarDatoEnDS(IdDispositivo, "Multiplicador", CType(valor_multiplicador.Text, Double), "dispositivos")
            Else
                multiplicador = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Evaluates an arithmetic expression with the DataTable expression engine and returns the
    ''' result as text. The input is wrapped in parentheses and Compute is given an empty filter, so
    ''' "2+3*4" becomes "(2+3*4)" and returns "14". An expression Compute cannot parse throws to the
    ''' caller, since there is no handler here.
    ''' </summary>
    Function Equate(ByVal str As String)
        Return New DataTable().Compute(String.Format("({0})", str), "").ToString
    End Function

#Region "Menú de botón derecho: Gráfico general"

    ''' <summary>
    ''' Exports Chart1 as a BMP file. The suggested name ends with today formatted as dd-MMM-yyyy,
    ''' whose month abbreviation follows the current culture; cancelling the dialog saves nothing.
    ''' </summary>
    Private Sub GuardarImagenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarImagenToolStripMenuItem.Click
        'SE GUARDA EL GRÁFICO EN UNA IMAGEN BITMAP
        Try
            Dim guardar As SaveFileDialog = New SaveFileDialog()
            guardar.Filter = "Imágenes (*.bmp)|*.bmp"
            guardar.FileName = "Imagen del " & Format(Today, "dd-MMM-yyyy")
            If guardar.ShowDialog() = DialogResult.OK Then
                Chart1.SaveImage(guardar.FileName, System.Windows.Forms.DataVisualization.Charting.ChartImageFormat.Bmp)
            End If
            guardar.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

#End Region

#Region "Menú de botón derecho: Histórico"

    ''' <summary>
    ''' Same export as the general chart's menu, but for Chart2 and with a fixed suggested name, so
    ''' every save proposes the same file.
    ''' </summary>
    Private Sub GuardarImagenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarImagenToolStripMenuItem1.Click
        'SE GUARDA EL GRÁFICO EN UNA IMAGEN BITMAP
        Try
            Dim guardar As SaveFileDialog = New SaveFileDialog()
            guardar.Filter = "Imágenes (*.bmp)|*.bmp"
            guardar.FileName = "Historico"
            If guardar.ShowDialog() = DialogResult.OK Then
                Chart2.SaveImage(guardar.FileName, System.Windows.Forms.DataVisualization.Charting.ChartImageFormat.Bmp)
            End If
            guardar.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

#End Region

#Region "Collection de Mensajes: Menú Añadir"

    ''' <summary>
    ''' With nothing selected in ListView2, this creates a new message for this device; with a
    ''' selection, it appends " [actual]" to the first selected message. The handlers below follow
    ''' the same two branches and differ only in their token and in the defaults given to a new
    ''' message.
    ''' </summary>
    Private Sub ValorActualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValorActualToolStripMenuItem.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                ' DS is taken from the MDI parent, so this form must be an MDI child of principal;
                ' otherwise the cast fails and the catch reports it.
                Dim NuevaFilaMensaje As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
                With NuevaFilaMensaje
                    .Item("texto") = "Valor actual: [actual]"
                    .Item("efecto") = 18 'Back In
                    ' tiempo 1 and repeticiones 10 are repeated as the two sub-items of the list
                    ' entry below, tiempo first.
                    .Item("tiempo") = 1
                    .Item("repeticiones") = 10
                    .Item("id_dispositivo") = IdDispositivo
                End With
                ' The row must be added before id_mensaje is read, so any value the table fills in
                ' on add is present when the Tag is set.
                CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(NuevaFilaMensaje)
                Dim NuevoItem As New ListViewItem 'Crear items en el ListView
                With NuevoItem
                    ' The Tag keeps the message id, which the selection branch passes to
                    ' GuardarDatoEnDS as the first argument, together with the "mensajes" table
                    ' name.
                    .Tag = NuevaFilaMensaje.Item("id_mensaje")
                    .Text = "Valor actual: [actual]"
                    .SubItems.Add(1)
                    .SubItems.Add(10)
                    ' Back In is effect 18 and uses image 17, and Appear is effect 1 and uses
                    ' image 0.
                    .ImageIndex = 17 'Back In
                End With
                ListView2.Items.Add(NuevoItem)
            Else
                ' The new text is built from the item's current text and stored first, then
                ' applied to the item, so the table and the list hold the same string. Each click
                ' appends again: "Hola" becomes "Hola [actual]", then "Hola [actual] [actual]".
                GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", ListView2.SelectedItems(0).Text & " [actual]", "mensajes")
                ListView2.SelectedItems(0).Text &= " [actual]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the current-value entry but with the [acumulado] token; a new message also gets Back
    ''' In, tiempo 1 and 10 repetitions.
    ''' </summary>
    Private Sub ValorAcumuladoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValorAcumuladoToolStripMenuItem.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Dim NuevaFilaMensaje As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
                With NuevaFilaMensaje
                    .Item("texto") = "Valor acumulado: [acumulado]"
                    .Item("efecto") = 18 'Back In
                    .Item("tiempo") = 1
                    .Item("repeticiones") = 10
                    .Item("id_dispositivo") = IdDispositivo
                End With
                CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(NuevaFilaMensaje)
                Dim NuevoItem As New ListViewItem 'Crear items en el ListView
                With NuevoItem
                    .Tag = NuevaFilaMensaje.Item("id_mensaje")
                    .Text = "Valor acumulado: [acumulado]"
                    .SubItems.Add(1)
                    .SubItems.Add(10)
                    .ImageIndex = 17 'Back In
                End With
                ListView2.Items.Add(NuevoItem)
            Else
                GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", ListView2.SelectedItems(0).Text & " [acumulado]", "mensajes")
                ListView2.SelectedItems(0).Text &= " [acumulado]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Adds the [fecha] token. A new message uses the Appear settings, with tiempo 2 and a single
    ''' repetition, unlike the Back In defaults of the value tokens.
    ''' </summary>
    Private Sub FechaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FechaToolStripMenuItem.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Dim NuevaFilaMensaje As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
                With NuevaFilaMensaje
                    .Item("texto") = "[fecha]"
                    .Item("efecto") = 1 'Appear
                    .Item("tiempo") = 2
                    .Item("repeticiones") = 1
                    .Item("id_dispositivo") = IdDispositivo
                End With
                CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(NuevaFilaMensaje)
                Dim NuevoItem As New ListViewItem 'Crear items en el ListView
                With NuevoItem
                    .Tag = NuevaFilaMensaje.Item("id_mensaje")
                    .Text = "[fecha]"
                    .SubItems.Add(2)
                    .SubItems.Add(1)
                    .ImageIndex = 0 'Appear
                End With
                ListView2.Items.Add(NuevoItem)
            Else
                ' As in the other handlers, only SelectedItems(0) changes, even when several items
                ' are selected.
                GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", ListView2.SelectedItems(0).Text & " [fecha]", "mensajes")
                ListView2.SelectedItems(0).Text &= " [fecha]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Adds the [hora] token, with the same Back In defaults as the value tokens.
    ''' </summary>
    Private Sub HoraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoraToolStripMenuItem.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Dim NuevaFilaMensaje As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
                With NuevaFilaMensaje
                    .Item("texto") = "[hora]"
                    .Item("efecto") = 18 'Back In
                    .Item("tiempo") = 1
                    .Item("repeticiones") = 10
                    .Item("id_dispositivo") = IdDispositivo
                End With
                CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(NuevaFilaMensaje)
                Dim NuevoItem As New ListViewItem 'Crear items en el ListView
                With NuevoItem
                    .Tag = NuevaFilaMensaje.Item("id_mensaje")
                    .Text = "[hora]"
                    .SubItems.Add(1)
                    .SubItems.Add(10)
                    .ImageIndex = 17 'Back In
                End With
                ListView2.Items.Add(NuevoItem)
            Else
                GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", ListView2.SelectedItems(0).Text & " [hora]", "mensajes")
                ListView2.SelectedItems(0).Text &= " [hora]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Adds the [turno] token; new messages get the Appear defaults of tiempo 2, one repetition and
    ''' image 0.
    ''' </summary>
    Private Sub TurnoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TurnoToolStripMenuItem.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Dim NuevaFilaMensaje As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
                With NuevaFilaMensaje
                    .Item("texto") = "Turno actual: [turno]"
                    .Item("efecto") = 1 'Appear
                    .Item("tiempo") = 2
                    .Item("repeticiones") = 1
                    .Item("id_dispositivo") = IdDispositivo
                End With
                CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(NuevaFilaMensaje)
                Dim NuevoItem As New ListViewItem 'Crear items en el ListView
                With NuevoItem
                    .Tag = NuevaFilaMensaje.Item("id_mensaje")
                    .Text = "Turno actual: [turno]"
                    .SubItems.Add(2)
                    .SubItems.Add(1)
                    .ImageIndex = 0 'Appear
                End With
                ListView2.Items.Add(NuevoItem)
            Else
                GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", ListView2.SelectedItems(0).Text & " [turno]", "mensajes")
                ListView2.SelectedItems(0).Text &= " [turno]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Adds the [repeticion] token with the Back In defaults. The token is inserted only as text;
    ''' nothing here ties it to the repeticiones column.
    ''' </summary>
    Private Sub RepeticiónActualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepeticiónActualToolStripMenuItem.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Dim NuevaFilaMensaje As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
                With NuevaFilaMensaje
                    .Item("texto") = "[repeticion]"
                    .Item("efecto") = 18 'Back In
                    .Item("tiempo") = 1
                    .Item("repeticiones") = 10
                    .Item("id_dispositivo") = IdDispositivo
                End With
                CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(NuevaFilaMensaje)
                Dim NuevoItem As New ListViewItem 'Crear items en el ListView
                With NuevoItem
                    .Tag = NuevaFilaMensaje.Item("id_mensaje")
                    .Text = "[repeticion]"
                    .SubItems.Add(1)
                    .SubItems.Add(10)
                    .ImageIndex = 17 'Back In
                End With
                ListView2.Items.Add(NuevoItem)
            Else
                GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", ListView2.SelectedItems(0).Text & " [repeticion]", "mensajes")
                ListView2.SelectedItems(0).Text &= " [repeticion]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Adds the [tiempo_perdido] token with the Appear defaults; the next handler differs only in
    ''' the ":m" suffix of its token.
    ''' </summary>
    Private Sub TiempoPerdidoEnSegundosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiempoPerdidoEnSegundosToolStripMenuItem.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Dim NuevaFilaMensaje As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
                With NuevaFilaMensaje
                    .Item("texto") = "Tiempo perdido: [tiempo_perdido]"
                    .Item("efecto") = 1 'Appear
                    .Item("tiempo") = 2
                    .Item("repeticiones") = 1
                    .Item("id_dispositivo") = IdDispositivo
                End With
                CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(NuevaFilaMensaje)
                Dim NuevoItem As New ListViewItem 'Crear items en el ListView
                With NuevoItem
                    .Tag = NuevaFilaMensaje.Item("id_mensaje")
                    .Text = "Tiempo perdido: [tiempo_perdido]"
                    .SubItems.Add(2)
                    .SubItems.Add(1)
                    .ImageIndex = 0 'Appear
                End With
                ListView2.Items.Add(NuevoItem)
            Else
                GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", ListView2.SelectedItems(0).Text & " [tiempo_perdido]", "mensajes")
                ListView2.SelectedItems(0).Text &= " [tiempo_perdido]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' The ":m" suffix is part of the token string itself, so the two lost-time entries produce
    ''' different message texts while sharing the same defaults.
    ''' </summary>
    Private Sub TiempoPerdidoEnMinutosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiempoPerdidoEnMinutosToolStripMenuItem.Click
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Dim NuevaFilaMensaje As DataRow = CType(MdiParent, principal).DS.Tables("mensajes").NewRow
                With NuevaFilaMensaje
                    .Item("texto") = "Tiempo perdido: [tiempo_perdido:m]"
                    .Item("efecto") = 1 'Appear
                    .Item("tiempo") = 2
                    .Item("repeticiones") = 1
                    .Item("id_dispositivo") = IdDispositivo
                End With
                CType(MdiParent, principal).DS.Tables("mensajes").Rows.Add(NuevaFilaMensaje)
                Dim NuevoItem As New ListViewItem 'Crear items en el ListView
                With NuevoItem
                    .Tag = NuevaFilaMensaje.Item("id_mensaje")
                    .Text = "Tiempo perdido: [tiempo_perdido:m]"
                    .SubItems.Add(2)
                    .SubItems.Add(1)
                    .ImageIndex = 0 'Appear
                End With
                ListView2.Items.Add(NuevoItem)
            Else
                GuardarDatoEnDS(ListView2.SelectedItems(0).Tag, "texto", ListView2.SelectedItems(0).Text & " [tiempo_perdido:m]", "mensajes")
                ListView2.SelectedItems(0).Text &= " [tiempo_perdido:m]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

#End Region

End Class
