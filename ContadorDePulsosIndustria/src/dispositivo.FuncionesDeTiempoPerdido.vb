' Inserts lost-time placeholder tokens into device messages from four menu items, keeping
' ListView2 and the "mensajes" table of the parent form's DataSet in step. With nothing selected
' in ListView2, a handler adds a new message row for this device and a matching list item. With a
' selection, it appends its token to the first selected item's text, in the DataSet first and then
' in the list. The four handlers differ only in the token text, and each shows any exception in a
' critical message box.
Imports System.Data.OleDb
Imports System.IO.Ports

Partial Public Class dispositivo
    Inherits System.Windows.Forms.Form

#Region " Delegados "

    ''' <summary>
    ''' Each delegate pairs a target control with the value to apply to it (a status strip with a
    ''' panel index, a text box, a list view, or a button with its text), and none returns a value.
    ''' </summary>
    Private Delegate Sub delegado_escribir_estado(ByVal st As StatusStrip, ByVal i As Integer, ByVal StMensaje As String)
    Private Delegate Sub delegado_escribir_conteo(ByVal tbx As TextBox, ByVal StValor As String)
    Private Delegate Sub delegado_cambiar_orden(ByVal lv As ListView)
    Private Delegate Sub delegado_encontrar_turno(ByVal lv As ListView)
    Private Delegate Sub delegado_boton_texto(ByVal bt As TelvoRa.VSBoton1, ByVal StTexto As String)

#End Region
#Region " Propiedades "

    

#End Region

    ''' <summary>
    ''' Example: with "Paro" selected, a click turns it into "Paro [tiempo_perdido:h]" both in the
    ''' row and in the list. With nothing selected, the click adds the message "Tiempo perdido:
    ''' [tiempo_perdido:h]".
    ''' </summary>
    Private Sub TiempoPerdidoEnHorasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiempoPerdidoEnHorasToolStripMenuItem.Click
        Try
            Dim dr As DataRow
            Dim litem As ListViewItem
            ' The branch depends only on the selection, so each click with nothing selected adds
            ' one more row and one more list item.
            If Me.ListView2.SelectedItems.Count = 0 Then
                ' The cast requires the form's MdiParent to be a principal form. If it is some
                ' other form, the cast throws; if the form has no MDI parent, reading DS throws.
                ' Either way the catch shows the error.
                dr = CType(Me.MdiParent, principal).DS.Tables("mensajes").NewRow
                With dr
                    .Item("texto") = "Tiempo perdido: [tiempo_perdido:h]"
                    ' Defaults for a new message: efecto 1, tiempo 2, repeticiones 1. The
                    ' sub-items below repeat tiempo and repeticiones.
                    .Item("efecto") = 1
                    .Item("tiempo") = 2
                    .Item("repeticiones") = 1
                    .Item("id_dispositivo") = Me.IdDispositivo
                End With
                ' The row is added to the table before its id_mensaje is read for the item's Tag.
                CType(Me.MdiParent, principal).DS.Tables("mensajes").Rows.Add(dr)

                litem = New ListViewItem
                With litem
                    ' The Tag ties the list item to its row. The else branch passes this Tag to
                    ' GuardarDatoEnDS as the key for the update.
                    .Tag = dr("id_mensaje")
                    .Text = "Tiempo perdido: [tiempo_perdido:h]"
                    ' Sub-items follow the row's values in order: tiempo (2), then repeticiones
                    ' (1).
                    .SubItems.Add(2)
                    .SubItems.Add(1)
                    .ImageIndex = 0
                End With
                Me.ListView2.Items.Add(litem)
            Else
                ' Only SelectedItems(0) changes, even when several items are selected. Both lines
                ' build the new text from the current item text, so the DataSet and the list end
                ' up with the same string. A token that is already present is appended again.
                GuardarDatoEnDS(Me.ListView2.SelectedItems(0).Tag, "texto", Me.ListView2.SelectedItems(0).Text & " [tiempo_perdido:h]", "mensajes")
                Me.ListView2.SelectedItems(0).Text = Me.ListView2.SelectedItems(0).Text & " [tiempo_perdido:h]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the hours handler above, with the token [tiempo_perdido_turno], which has no
    ''' suffix.
    ''' </summary>
    Private Sub TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiempoPerdidoEnSegundosDelTurnoToolStripMenuItem.Click
        Try
            Dim dr As DataRow
            Dim litem As ListViewItem
            If Me.ListView2.SelectedItems.Count = 0 Then
                dr = CType(Me.MdiParent, principal).DS.Tables("mensajes").NewRow
                With dr
                    .Item("texto") = "Tiempo perdido: [tiempo_perdido_turno]"
                    .Item("efecto") = 1
                    .Item("tiempo") = 2
                    .Item("repeticiones") = 1
                    .Item("id_dispositivo") = Me.IdDispositivo
                End With
                CType(Me.MdiParent, principal).DS.Tables("mensajes").Rows.Add(dr)

                litem = New ListViewItem
                With litem
                    .Tag = dr("id_mensaje")
                    .Text = "Tiempo perdido: [tiempo_perdido_turno]"
                    .SubItems.Add(2)
                    .SubItems.Add(1)
                    .ImageIndex = 0
                End With
                Me.ListView2.Items.Add(litem)
            Else
                ' The DataSet value and the item text are both built from the old text, so this
                ' order keeps them identical.
                GuardarDatoEnDS(Me.ListView2.SelectedItems(0).Tag, "texto", Me.ListView2.SelectedItems(0).Text & " [tiempo_perdido_turno]", "mensajes")
                Me.ListView2.SelectedItems(0).Text = Me.ListView2.SelectedItems(0).Text & " [tiempo_perdido_turno]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow, with the token [tiempo_perdido_turno:m].
    ''' </summary>
    Private Sub TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiempoPerdidoEnMinutosDelTurnoToolStripMenuItem.Click
        Try
            Dim dr As DataRow
            Dim litem As ListViewItem
            If Me.ListView2.SelectedItems.Count = 0 Then
                dr = CType(Me.MdiParent, principal).DS.Tables("mensajes").NewRow
                With dr
                    .Item("texto") = "Tiempo perdido: [tiempo_perdido_turno:m]"
                    .Item("efecto") = 1
                    .Item("tiempo") = 2
                    .Item("repeticiones") = 1
                    .Item("id_dispositivo") = Me.IdDispositivo
                End With
                CType(Me.MdiParent, principal).DS.Tables("mensajes").Rows.Add(dr)

                litem = New ListViewItem
                With litem
                    .Tag = dr("id_mensaje")
                    .Text = "Tiempo perdido: [tiempo_perdido_turno:m]"
                    .SubItems.Add(2)
                    .SubItems.Add(1)
                    .ImageIndex = 0
                End With
                Me.ListView2.Items.Add(litem)
            Else
                GuardarDatoEnDS(Me.ListView2.SelectedItems(0).Tag, "texto", Me.ListView2.SelectedItems(0).Text & " [tiempo_perdido_turno:m]", "mensajes")
                Me.ListView2.SelectedItems(0).Text = Me.ListView2.SelectedItems(0).Text & " [tiempo_perdido_turno:m]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow, with the token [tiempo_perdido_turno:h]. Each handler repeats its token literal
    ''' four times (row text, item text and both lines of the else branch), so changing a token
    ''' means editing all four copies.
    ''' </summary>
    Private Sub TiempoPerdidoEnHorasDelTurnoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiempoPerdidoEnHorasDelTurnoToolStripMenuItem.Click
        Try
            Dim dr As DataRow
            Dim litem As ListViewItem
            If Me.ListView2.SelectedItems.Count = 0 Then
                dr = CType(Me.MdiParent, principal).DS.Tables("mensajes").NewRow
                With dr
                    .Item("texto") = "Tiempo perdido: [tiempo_perdido_turno:h]"
                    .Item("efecto") = 1
                    .Item("tiempo") = 2
                    .Item("repeticiones") = 1
                    .Item("id_dispositivo") = Me.IdDispositivo
                End With
                CType(Me.MdiParent, principal).DS.Tables("mensajes").Rows.Add(dr)

                litem = New ListViewItem
                With litem
                    .Tag = dr("id_mensaje")
                    .Text = "Tiempo perdido: [tiempo_perdido_turno:h]"
                    .SubItems.Add(2)
                    .SubItems.Add(1)
                    .ImageIndex = 0
                End With
                Me.ListView2.Items.Add(litem)
            Else
                ' Appending with a leading space turns "Turno A" into "Turno A
                ' [tiempo_perdido_turno:h]" in both the DataSet and the list.
                GuardarDatoEnDS(Me.ListView2.SelectedItems(0).Tag, "texto", Me.ListView2.SelectedItems(0).Text & " [tiempo_perdido_turno:h]", "mensajes")
                Me.ListView2.SelectedItems(0).Text = Me.ListView2.SelectedItems(0).Text & " [tiempo_perdido_turno:h]"
            End If
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, MsgBoxStyle.Critical, "Excepción")
        End Try
    End Sub
End Class
