' Handles the action buttons, grids and text boxes of the service order form. It deletes and
' previews attached images, stamps the notes, and closes, invoices, cancels and prints the order.
' It also opens the related client, vehicle, invoice, payment and mail forms as modal dialogs.
' Most edit handlers only raise the shared blnHayCambiosPedientesDeGrabar flag, which the
' status-changing actions set or clear around GuardarCambios and before closing the form. Key
' filtering relies on event order: a KeyDown handler stores whether the key is allowed in
' blnEsCaracterPermitido, and the KeyPress handler for the same keystroke reads that flag to
' swallow the character.
Partial Public Class frmOrdenDeServicio
    Inherits System.Windows.Forms.Form

    Private Sub cmdEliminarImagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminarImagen.Click
        If dgvImagenes.RowCount > 0 Then
            ' All three cell values are captured before anything changes, because the grid is
            ' reloaded afterwards and the current row may then belong to a different image; cell 0
            ' feeds the record delete, cell 1 the file delete and cell 2 only the prompt text.
            Dim intOrdID As String = dgvImagenes.CurrentRow.Cells(0).Value.ToString
            Dim strNombreImagen As String = dgvImagenes.CurrentRow.Cells(1).Value.ToString
            Dim strNombreArchivo As String = dgvImagenes.CurrentRow.Cells(2).Value.ToString
            If MsgBox("Se eliminará La imágen " & Trim(strNombreArchivo) & ", ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Pregunta") = MsgBoxResult.Ok Then
                ' The record is removed and the grid reloaded before the file is deleted, so the
                ' file removal uses the name captured from the old row.
                EliminarImagenDeOS(txtOrdenDeServicio.Text, intOrdID)
                LLenarDetalleDeImagenesEnOrdenDeServicio(txtOrdenDeServicio.Text)
                BorrarArchivoImagen(strNombreImagen)
                ' If the deleted image was the last one there is no current row left, so the
                ' preview is not refreshed.
                If dgvImagenes.RowCount > 0 Then
                    MostrarImagenDeOrdenDeServicio2(CStr(dgvImagenes.CurrentRow.Cells("NombreDeArchivo").Value))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' SelectionChanged can fire with no current row, for example while the grid is emptied or
    ''' refilled, which is why the guard comes before reading the cell.
    ''' </summary>
    Private Sub dgvImagenes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvImagenes.SelectionChanged
        'Muestra las imágenes al hacer click sobre la Grid de Imágenes
        If dgvImagenes.CurrentRow Is Nothing Then Exit Sub
        MostrarImagenDeOrdenDeServicio2(CStr(dgvImagenes.CurrentRow.Cells("NombreDeArchivo").Value))
    End Sub

    Private Sub cmdAgregarFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregarFecha.Click
        ' Appends two carriage returns and the current time as year-month-day with 24-hour hours,
        ' minutes and seconds.
        txtObservaciones.Text = txtObservaciones.Text & vbCr & vbCr & Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Sub

    Private Sub cmdAgregarUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregarUsuario.Click
        txtObservaciones.Text = txtObservaciones.Text & vbCr & vbCr & strUsuarioDeSesion
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdCerrarOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrarOrden.Click
        ' Closing requires at least one assigned resource; with an empty resource grid nothing
        ' else is checked.
        If dgvRecursos.RowCount = 0 Then
            MsgBox("No se ha asignado ningun recurso a la Orden de Servicio, revisar", vbExclamation, "Aviso")
            Exit Sub
        End If

        If DatosValidosDeOrdenDeServicio() Then
            'Si es correcto proceder con el cierre de la orden
            If MsgBox("La Orden de Servicio se cerrará definitivamente, ¿desea continuar?", vbQuestion + vbYesNo, "Pregunta") = MsgBoxResult.No Then
                Exit Sub
            End If
            ' The closing date is set before saving so GuardarCambios writes it with the rest of
            ' the order.
            dtpFechaDeCierre.Value = Now
            ' The flag is forced on, so the following check always passes and the save always
            ' runs.
            blnHayCambiosPedientesDeGrabar = True
            If blnHayCambiosPedientesDeGrabar Then
                GuardarCambios()
            End If
            ' Follow-up scheduling happens only after the order has been saved.
            If chkSeguimientoCte.Checked Then
                'Entonces hay que poner el siguiente servicio
                AsignarFechaDeProximoServicio()
                ProgramarSecuenciaDeSeguimientoDeOrdenDeServicio()
            End If

            'Modificar el Status de la Orden
            CambiarElStatusDeLaOrdenDeServicioACerrada(txtOrdenDeServicio.Text.Trim)
            cboStatus.Text = "Cerrada"
            ' The remembered last order is emptied before the Validated handler is called directly
            ' with this click's sender and event args.
            strUltOrdenDeServicioEncontrada = ""
            txtOrdenDeServicio_Validated(sender, e)
            HabilitarDeshabilitarOrdenEnStatus("Cerrada")
            MsgBox("La Orden de Servicio ha sido cerrada", MsgBoxStyle.Information, "Información")
            ' The flag is cleared last so the form closes with no pending changes recorded.
            blnHayCambiosPedientesDeGrabar = False

            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Every change of the discount value marks the order as modified and recalculates the totals
    ''' at once.
    ''' </summary>
    Private Sub numPctjeDescto_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPctjeDescto.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
        RecalcularTotalesPorCambioDeDescuento()
    End Sub

    Private Sub cmdVerCorreoSelecc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerCorreoSelecc.Click
        ' The viewer is created before the row check so it is disposed whether or not a row was
        ' shown; cell 0 is the record key and cell 6 the mail title.
        Dim frmNewFrmVerCorreos As New frmVisorDeCorreos
        If dgvCorreosDeSeguimiento.RowCount > 0 Then
            frmNewFrmVerCorreos.RegistroAConsultar = dgvCorreosDeSeguimiento.CurrentRow.Cells(0).Value
            frmNewFrmVerCorreos.txtTituloDeCorreo.Text = dgvCorreosDeSeguimiento.CurrentRow.Cells(6).Value
            frmNewFrmVerCorreos.ShowDialog()
        End If
        frmNewFrmVerCorreos.Dispose()
    End Sub

    ''' <summary>
    ''' Double-clicking mirrors the button only while the button is enabled.
    ''' </summary>
    Private Sub dgvCorreosDeSeguimiento_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCorreosDeSeguimiento.DoubleClick
        'Ejecuta el comando para ver correos si está activo
        If cmdVerCorreoSelecc.Enabled Then cmdVerCorreoSelecc_Click(sender, e)
    End Sub

    Private Sub cmdFacturarOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFacturarOrden.Click
        Dim strSQL As String
        ' The trimmed order number has its backslashes doubled and then its single quotes doubled
        ' before being placed in the CALL text; for example O'1 becomes 'O''1'.
        strSQL = "Call spCrearFacturaDeOrdenDeServicio('" & Replace(Replace(Trim(txtOrdenDeServicio.Text), "\", "\\"), "'", "''") & "')"
        ' If the connection fails the procedure is not called, yet the status change, reload and
        ' form close below still run.
        If objSql.ConectarBD() Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If
        'Modificar el Status de la Orden
        CambiarElStatusDeLaOrdenDeServicioAFacturada()
        cboStatus.Text = "Facturada"
        strUltOrdenDeServicioEncontrada = ""
        txtOrdenDeServicio_Validated(sender, e)
        ' The controls are switched to the invoiced state before the message, then the pending
        ' flag is cleared so closing does not count unsaved edits.
        HabilitarDeshabilitarOrdenEnStatus("Facturada")
        MsgBox("La Orden de Servicio ha sido facturada" & Trim(txtFacturaID.Text), MsgBoxStyle.Information, "Información")
        blnHayCambiosPedientesDeGrabar = False

        Me.Close()
    End Sub

    Private Sub cmdImprimirOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimirOrden.Click
        Dim newFrmTipoImpresion As New frmTipoImpresionOrdenServicio
        newFrmTipoImpresion.ShowDialog()
        ' The print format is used only when the choice dialog reports a positive answer;
        ' cancelling skips printing.
        If newFrmTipoImpresion.getRespuesta Then
            ImprimirOrdenServicioFormato(newFrmTipoImpresion.getOpcion)
        End If
        newFrmTipoImpresion.Dispose()
    End Sub

    Private Sub cmdVerFactura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerFactura.Click
        ' With a blank invoice number the button does nothing; without permission the new form is
        ' disposed unused.
        If Trim(txtFacturaID.Text) <> "" Then
            Dim newfrmFacturas As New frmFactura
            If Not newfrmFacturas.blnTienePermiso Then
                newfrmFacturas.Dispose()
                Exit Sub
            End If

            If txtFacturaID.Text <> "" Then
                newfrmFacturas.RegistroAConsultar = txtFacturaID.Text
                newfrmFacturas.ShowDialog()
            End If
            newfrmFacturas.Dispose()
        End If
    End Sub

    Private Sub cmdAplicarPagoAnticipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicarPagoAnticipo.Click
        If Trim(txtFacturaID.Text) <> "" Then
            Dim objfrmPagos As New frmPagos
            If Not objfrmPagos.blnTienePermiso Then
                objfrmPagos.Dispose()
                Exit Sub
            End If
            If txtFacturaID.Text <> "" Then
                ' The payment form receives the client number, not the invoice number, even though
                ' a blank invoice number prevents it from opening.
                objfrmPagos.ClienteQuePaga = txtClienteID.Text
                objfrmPagos.ShowDialog()
            End If
            objfrmPagos.Dispose()
            'Actualizar total de pagos
            Dim objOrdenDeServicio As clsOrdenServicio
            ' After the dialog, the order header is reread and its FacturaID drives the payments
            ' grid, so payments entered in the dialog appear here.
            objOrdenDeServicio = ObtenerDatosDeOrdenDeServicioHdr(txtOrdenDeServicio.Text)
            MostrarDatosDeOrdenDeServicio(objOrdenDeServicio)
            LlenarDatosDePagosAFactura(objOrdenDeServicio.FacturaID)
        End If
    End Sub

    Private Sub cmdVerLotePago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerLotePago.Click
        ' Returns before creating the payment form when no applied payment is listed; cell 0 of
        ' the current row is the payment record key.
        If dgvPagosAplicados.RowCount = 0 Then
            Exit Sub
        End If
        Dim newfrmPagos As New frmPagos
        If Not newfrmPagos.blnTienePermiso Then
            newfrmPagos.Dispose()
            Exit Sub
        End If

        If dgvPagosAplicados.RowCount > 0 Then
            newfrmPagos.RegistroAConsultar = dgvPagosAplicados.CurrentRow.Cells(0).Value
            newfrmPagos.ShowDialog()
        End If
        newfrmPagos.Dispose()
    End Sub

    Private Sub dgvPagosAplicados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPagosAplicados.DoubleClick
        'Ejecuta el comando ir si está activo
        If cmdVerLotePago.Enabled Then cmdVerLotePago_Click(sender, e)
    End Sub

    Private Sub cmdCancelarOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelarOrden.Click
        Dim strSQL As String
        ' Cancellation is refused while any resource row remains, so assigned parts must be
        ' returned first.
        If dgvRecursos.RowCount > 0 Then
            MsgBox("Para cancelar la Orden de Servicio, las refacciones asignadas se deben regresar  al Inventario", vbExclamation, "Aviso")
            Exit Sub
        End If

        If MsgBox("La Orden de Servicio será cancelada, ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Pregunta") = MsgBoxResult.Ok Then
            ' The status is written directly with an UPDATE, using the same backslash and quote
            ' doubling as the invoice call.
            strSQL = "Update OrdenesDeServicioHdr Set Status = 'Cancelada' Where OrdenDeServicioID = '" & Replace(Replace(Trim(txtOrdenDeServicio.Text), "\", "\\"), "'", "''") & "'"
            If objSql.ConectarBD() Then
                objSql.AgregarModifElimDatos(strSQL)
                objSql.CerrarBD()
            End If
            cboStatus.Text = "Cancelada"
            MsgBox("La Orden de servicio ha sido cancelada", MsgBoxStyle.Information, "Mensaje")
            HabilitarDeshabilitarOrdenEnStatus("Cancelada")
            ' Here the save follows the status change, whereas closing saves first and changes the
            ' status afterwards.
            GuardarCambios()
        End If
    End Sub

    Private Sub txtOrdenDeServicio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrdenDeServicio.KeyDown
        ' The flag is reset to allowed on every key, then cleared unless the key is a digit, a
        ' letter or backspace.
        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And _
           Not CaracterEsLetra(sender, e) And _
           Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtOrdenDeServicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrdenDeServicio.KeyPress
        ' Setting Handled suppresses the character chosen by the preceding KeyDown, so only the
        ' keys accepted there reach the box.
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub
    'Identificador del Vehículo
    Private Sub txtPlacas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlacas.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    'Plantilla
    Private Sub txtPlantillaID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPlantillaID.KeyPress
        ' Depends on blnEsCaracterPermitido having been set by a KeyDown handler for the same
        ' keystroke.
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtNombrePlantilla_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombrePlantilla.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtNombrePlantilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombrePlantilla.KeyDown
        ' Only the single quote is blocked here; every other key is accepted.
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then blnEsCaracterPermitido = False
    End Sub
    Private Sub txtNombrePlantilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombrePlantilla.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub
    'Servicio a realizar
    Private Sub txtDescripcionDeServicio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescripcionDeServicio.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub txtDescripcionDeServicio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcionDeServicio.KeyDown
        blnEsCaracterPermitido = True
        ' Same rule as the template name: a single quote is the only rejected key.
        If CaracterEsComillaSencilla(sender, e) Then blnEsCaracterPermitido = False
    End Sub
    Private Sub txtDescripcionDeServicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcionDeServicio.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtObservaciones_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtObservaciones.KeyDown
        blnEsCaracterPermitido = True
        ' The notes box also rejects only the single quote, so stamped dates and user names are
        ' unaffected.
        If CaracterEsComillaSencilla(sender, e) Then blnEsCaracterPermitido = False
    End Sub
    Private Sub txtObservaciones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub
    'Descuento global
    Private Sub numPctjeDescto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPctjeDescto.GotFocus
        ' Selecting the whole text on focus lets typing replace the discount value instead of
        ' inserting into it.
        numPctjeDescto.Select(0, numPctjeDescto.Text.Length)
    End Sub
    'Siguiente servicio
    Private Sub cboSigServicioEn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSigServicioEn.SelectedIndexChanged
        ' Changing the next-service interval or the follow-up sequence marks the order as modified
        ' so it is saved on close.
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboSecDeSeguimiento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSecDeSeguimiento.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numKilometraje_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numKilometraje.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    'Trabajo para ir a ver la imagen real desde la OS
    Private Sub dgvImagenes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvImagenes.DoubleClick
        'Ejecuta el comando ir si está activo
        If cmdVerImagenTamanoReal.Enabled Then cmdVerImagenTamanoReal_Click(sender, e)
    End Sub

    Private Sub cmdVerInfoCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerInfoCliente.Click
        ' The client number is trimmed before being passed as the record to show; without
        ' permission the form is disposed unopened.
        If Trim(txtClienteID.Text) <> "" Then
            Dim newfrmCLientes As New frmCLientes
            If Not newfrmCLientes.blnTienePermiso Then
                newfrmCLientes.Dispose()
                Exit Sub
            End If
            newfrmCLientes.RegistroAConsultar = Trim(txtClienteID.Text)
            newfrmCLientes.ShowDialog()
            newfrmCLientes.Dispose()
        End If
    End Sub

    Private Sub cmdVerInfoVehiculo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerInfoVehiculo.Click
        ' The vehicle number is passed as typed, without trimming, once the permission check
        ' passes.
        If Trim(txtVehiculoID.Text) <> "" Then
            Dim newfrmVehiculos As New frmVehiculos
            If Not newfrmVehiculos.blnTienePermiso Then
                newfrmVehiculos.Dispose()
                Exit Sub
            End If
            newfrmVehiculos.RegistroAConsultar = txtVehiculoID.Text
            newfrmVehiculos.ShowDialog()
            newfrmVehiculos.Dispose()
        End If
    End Sub

End Class
