''' <summary>
''' A user control for managing follow-up sequences. dgvSecuencias lists them as ID, description and
''' type label, and dgvCorreos lists the emails of the current sequence as ID, title, days after
''' close and days before reference. Loading or changing the sequence selection refills the email
''' grid. Changing the email selection loads that email's field list, body and subject into the
''' editors, and every edit of those texts is passed on with the current email and sequence IDs.
''' Toolbar buttons open modal dialogs only when the dialog's blnTienePermiso is true, then refill
''' the affected grid. strCampoQueTieneElFoco, set by the editors' GotFocus handlers, tells the
''' insert-field button which editor to write into.
''' </summary>
Public Class uctlSeguimientoDeClientes
    ''' <summary>
    ''' Holds "Asunto" or "Cuerpo" once an editor has had focus; until then it is Nothing, and the
    ''' insert-field button changes neither editor.
    ''' </summary>
    Dim strCampoQueTieneElFoco As String
    ''' <summary>
    ''' Shared by both fill methods. Each one opens with ConectarBD, reads everything into a
    ''' DataTable, and closes with CerrarBD before looping over the rows.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

    Private Sub uctlSeguimientoDeClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LlenarDetalleDeSecuenciasDeSeguimiento()
        ' CurrentRow is Nothing when the grid is empty, so its cells are read only when at least
        ' one row exists.
        If dgvSecuencias.RowCount > 0 Then
            lblTituloDeSecDeCorreos.Text = "Correos de Secuencia - " & dgvSecuencias.CurrentRow.Cells(1).Value
            LlenarDetalleDeCorreosDeSecuenciaDeSeguimiento(dgvSecuencias.CurrentRow.Cells(0).Value)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the sequence grid from header rows whose type is not 'NI', sorted by description.
    ''' If ConectarBD returns False, the grid is left empty.
    ''' </summary>
    Sub LlenarDetalleDeSecuenciasDeSeguimiento()
        Dim dtSecuenciasDeSeguimiento As New DataTable
        Dim strSecuenciaID As String
        Dim strDescripcion As String
        Dim strTipoSecuencia As String
        dgvSecuencias.Rows.Clear()
        If objSql.ConectarBD Then
            dtSecuenciasDeSeguimiento = objSql.ObtenerDatos("Select SecuenciaID, Descripcion, TipoSecuencia From SecuenciaSegClientesHdr Where TipoSecuencia <> 'NI' ORder by Descripcion")
            ' The connection is closed before the loop, because the rows are already held in the
            ' DataTable.
            objSql.CerrarBD()
            For Each drSecuenciasDeSeguimiento As DataRow In dtSecuenciasDeSeguimiento.Rows
                strSecuenciaID = drSecuenciasDeSeguimiento("SecuenciaID")
                strDescripcion = drSecuenciasDeSeguimiento("Descripcion")
                ' The type code becomes a display label, and that label is later compared word for
                ' word in dgvSecuencias_SelectionChanged and tsbModCorr_Click_1, so changing
                ' either string means changing those comparisons too. Trim lets "OR " match "OR".
                ' Every other code gets the direct-send label.
                strTipoSecuencia = IIf(Trim(drSecuenciasDeSeguimiento("TipoSecuencia").ToString) = "OR", "Para Seguimiento de Ordenes de Servicio", "Para Envio directo a Clientes")
                dgvSecuencias.Rows.Add(strSecuenciaID, strDescripcion, strTipoSecuencia)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the email grid for one sequence, sorted by days before the reference date. Quotes
    ''' in the ID are doubled before it goes into the SQL text, so O'X becomes O''X.
    ''' </summary>
    Sub LlenarDetalleDeCorreosDeSecuenciaDeSeguimiento(strSecuenciaID As String)
        Dim dtSecuenciasDeSeguimiento As New DataTable
        Dim strCorreoID As String
        Dim strTituloCorreo As String
        Dim intEnvDiasDespFecCie As Integer
        Dim intEnvDiasAntesFecRef As Integer
        dgvCorreos.Rows.Clear()
        If objSql.ConectarBD Then
            dtSecuenciasDeSeguimiento = objSql.ObtenerDatos("Select CorreoID, TituloCorreo, EnvDiasDespFecCie, EnvDiasAntesFecRef From SecuenciaSegClientesDet Where SecuenciaID = '" & Replace(Trim(strSecuenciaID), "'", "''") & "' ORder by EnvDiasAntesFecRef")
            objSql.CerrarBD()
            For Each drSecuenciasDeSeguimiento As DataRow In dtSecuenciasDeSeguimiento.Rows
                strCorreoID = drSecuenciasDeSeguimiento("CorreoID")
                strTituloCorreo = drSecuenciasDeSeguimiento("TituloCorreo")
                intEnvDiasDespFecCie = drSecuenciasDeSeguimiento("EnvDiasDespFecCie")
                intEnvDiasAntesFecRef = drSecuenciasDeSeguimiento("EnvDiasAntesFecRef")
                dgvCorreos.Rows.Add(strCorreoID, strTituloCorreo, intEnvDiasDespFecCie, intEnvDiasAntesFecRef)
            Next
        End If
        ' With no emails the editors are cleared. Because RowCount is 0, the TextChanged handlers
        ' skip their update calls, so clearing stores nothing against any email.
        If dgvCorreos.RowCount = 0 Then
            txtAsuntoDeCorreo.Text = ""
            rtxtCuerpoCorreo.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The same pattern recurs: create the dialog, dispose it and stop if blnTienePermiso is False,
    ''' otherwise show it modally and dispose it afterwards.
    ''' </summary>
    Private Sub cmdPeriodosDeSeguimiento_Click(sender As Object, e As EventArgs) Handles cmdPeriodosDeSeguimiento.Click
        Dim frmPeriodos As New frmPeriodosDeSeguimiento
        If frmPeriodos.blnTienePermiso = False Then frmPeriodos.Dispose() : Exit Sub
        frmPeriodos.ShowDialog()
        frmPeriodos.Dispose()
    End Sub

    ''' <summary>
    ''' Opens a preview of the current editor text. Both grids need a current row. The sequence type
    ''' comes from ObtenerTipoSecuencia using the sequence ID, not from the label in cell 2, and the
    ''' same value is given to both SetTablaDatos and setTipoDato.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles tsbVistaPrevia.Click
        Dim strTituloCorreo As String
        Dim strTituloSecuencia As String
        Dim strTipoSecuencia As String
        If dgvCorreos.CurrentRow Is Nothing OrElse dgvSecuencias.CurrentRow Is Nothing Then Exit Sub
        strTituloCorreo = dgvCorreos.CurrentRow.Cells(1).Value
        strTituloSecuencia = dgvSecuencias.CurrentRow.Cells(1).Value
        strTipoSecuencia = ObtenerTipoSecuencia(dgvSecuencias.CurrentRow.Cells(0).Value)
        Dim frmVistaPrevia As New frmVistaPreviaDeCorreo
        frmVistaPrevia.SetTablaDatos(strTipoSecuencia)
        frmVistaPrevia.SetTituloySecuencia(strTituloSecuencia, strTituloCorreo)
        frmVistaPrevia.setTipoDato(strTipoSecuencia)
        frmVistaPrevia.txtAsuntoDeCorreo.Text = txtAsuntoDeCorreo.Text
        frmVistaPrevia.SetVistaPrevtxt(rtxtCuerpoCorreo.Text, txtAsuntoDeCorreo.Text)
        frmVistaPrevia.ShowDialog()
        frmVistaPrevia.Dispose()
    End Sub

    Private Sub trvPlantillasSeg_AfterSelect(sender As Object, e As TreeViewEventArgs)
        ' Only nodes below the root level carry a body key in Tag. Loading one replaces the body
        ' text, which fires rtxtCuerpoCorreo_TextChanged_1.
        If e.Node.Level > 0 Then
            rtxtCuerpoCorreo.Text = ObtenerCuerpoCorreo(e.Node.Tag.ToString.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Inserts " [field]" at the caret of the editor that last had focus. For example, "Hola" with
    ''' the caret at 4 and the field Nombre becomes "Hola [Nombre]". Assigning Text raises that
    ''' editor's TextChanged handler.
    ''' </summary>
    Private Sub tsbtnInsertarCampo_Click(sender As Object, e As EventArgs) Handles tsbtnInsertarCampo.Click
        If strCampoQueTieneElFoco = "Asunto" Then
            txtAsuntoDeCorreo.Text = txtAsuntoDeCorreo.Text.Insert(txtAsuntoDeCorreo.SelectionStart, " [" + tscboCampo.SelectedItem + "]")
        End If
        If strCampoQueTieneElFoco = "Cuerpo" Then
            rtxtCuerpoCorreo.Text = rtxtCuerpoCorreo.Text.Insert(rtxtCuerpoCorreo.SelectionStart, " [" + tscboCampo.SelectedItem + "]")
        End If
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Dim frmProgEnvio As New frmProgEnvDeCorreoACtes
        If frmProgEnvio.blnTienePermiso = False Then frmProgEnvio.Dispose() : Exit Sub
        frmProgEnvio.ShowDialog()
        frmProgEnvio.Dispose()
    End Sub

    ''' <summary>
    ''' The sequence grid is refilled after the dialog closes, whatever was done in it.
    ''' </summary>
    Private Sub cmdAgregarSecuencia_Click(sender As Object, e As EventArgs) Handles cmdAgregarSecuencia.Click
        Dim frmSecuencias As New frmSecuenciasDeSeguimiento
        If frmSecuencias.blnTienePermiso = False Then frmSecuencias.Dispose() : Exit Sub
        frmSecuencias.ShowDialog()
        frmSecuencias.Dispose()
        LlenarDetalleDeSecuenciasDeSeguimiento()
    End Sub

    Private Sub cmdModificarSecuencia_Click(sender As Object, e As EventArgs) Handles cmdModificarSecuencia.Click
        Dim frmSecuencias As New frmSecuenciasDeSeguimiento
        ' RowCount is used as a Boolean here, so any nonzero count counts as True. The permission
        ' check happens only when a row exists to edit.
        If dgvSecuencias.RowCount Then
            If frmSecuencias.blnTienePermiso = False Then frmSecuencias.Dispose() : Exit Sub
            If dgvSecuencias.RowCount > 0 Then
                ' Passes the current sequence ID so the dialog opens that record.
                frmSecuencias.RegistroAConsultar = dgvSecuencias.CurrentRow.Cells(0).Value
                frmSecuencias.ShowDialog()
                frmSecuencias.Dispose()
                LlenarDetalleDeSecuenciasDeSeguimiento()
            End If
        End If
    End Sub

    Private Sub cmdEliminarSecuencia_Click(sender As Object, e As EventArgs) Handles cmdEliminarSecuencia.Click
        If dgvSecuencias.RowCount Then
            ' A sequence that is referenced elsewhere is refused before the user is asked to
            ' confirm.
            If SecuenciaReferenciadaEnOtrasTablas(dgvSecuencias.CurrentRow.Cells(0).Value) Then
                MsgBox("El registro no puede ser eliminado porque se utlizó para crear otros registros", MsgBoxStyle.Exclamation, "Avíso")
                Exit Sub
            End If
            If dgvSecuencias.RowCount > 0 Then
                If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                    ' The sequence's emails are deleted before the sequence itself, so no detail
                    ' rows are left pointing at a removed header.
                    BorrarCorreos(dgvSecuencias.CurrentRow.Cells(0).Value)
                    BorrarSecuencia(dgvSecuencias.CurrentRow.Cells(0).Value)
                End If
                ' Runs even when the user answers No, which simply reloads the same list.
                LlenarDetalleDeSecuenciasDeSeguimiento()
            End If
        End If
    End Sub

    Private Sub tsbAgregarCorr_Click(sender As Object, e As EventArgs) Handles tsbAgregarCorr.Click
        Dim frmAgregarEditarCorreoElectronico As New frmAgregarEditarCorreoElectronico
        ' Adding an email needs a current sequence. The dialog receives its ID, its description
        ' and its type label from cell 2.
        If dgvSecuencias.RowCount Then
            If frmAgregarEditarCorreoElectronico.blnTienePermiso = False Then frmAgregarEditarCorreoElectronico.Dispose() : Exit Sub
            frmAgregarEditarCorreoElectronico.setSecuencia(dgvSecuencias.CurrentRow.Cells(0).Value)
            frmAgregarEditarCorreoElectronico.SetTituloDeSecuencia(dgvSecuencias.CurrentRow.Cells(1).Value)
            frmAgregarEditarCorreoElectronico.setTipoSecuencia(dgvSecuencias.CurrentRow.Cells(2).Value)
            frmAgregarEditarCorreoElectronico.txtTituloCorr.Focus()
            frmAgregarEditarCorreoElectronico.ShowDialog()
            frmAgregarEditarCorreoElectronico.Dispose()
            ' Reloads the emails of the sequence that is still current, so a newly added email
            ' appears.
            LlenarDetalleDeCorreosDeSecuenciaDeSeguimiento(dgvSecuencias.CurrentRow.Cells(0).Value)
        End If
    End Sub

    Private Sub dgvSecuencias_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSecuencias.CellContentClick

    End Sub

    Private Sub dgvSecuencias_SelectionChanged(sender As Object, e As EventArgs) Handles dgvSecuencias.SelectionChanged
        If dgvSecuencias.RowCount > 0 Then
            lblTituloDeSecDeCorreos.Text = "Correos de Secuencia - " & dgvSecuencias.CurrentRow.Cells(1).Value
            LlenarDetalleDeCorreosDeSecuenciaDeSeguimiento(dgvSecuencias.CurrentRow.Cells(0).Value)
            ' The type label decides the layout. Order-follow-up sequences show the
            ' days-after-close column and describe column 3 against the next service date. Other
            ' sequences hide column 2.
            If dgvSecuencias.CurrentRow.Cells(2).Value = "Para Seguimiento de Ordenes de Servicio" Then
                dgvCorreos.Columns(2).Visible = True
                dgvCorreos.Columns(3).HeaderText = "Enviar (n) días antes de Fecha de Siguiente Servicio"
            Else
                dgvCorreos.Columns(2).Visible = False
                dgvCorreos.Columns(3).HeaderText = "Enviar (n) días antes de Fecha de Referencia"
            End If
        End If
    End Sub

    Private Sub tsbEliminarCorr_Click_1(sender As Object, e As EventArgs) Handles tsbEliminarCorr.Click
        If dgvCorreos.RowCount Then
            If dgvCorreos.RowCount > 0 Then
                If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                    BorrarCorreo(dgvCorreos.CurrentRow.Cells(0).Value)
                End If
                ' Reloads even if deletion was declined. If the last email was removed, the
                ' editors are cleared.
                LlenarDetalleDeCorreosDeSecuenciaDeSeguimiento(dgvSecuencias.CurrentRow.Cells(0).Value)
            End If
        End If
    End Sub

    Private Sub dgvCorreos_SelectionChanged(sender As Object, e As EventArgs) Handles dgvCorreos.SelectionChanged
        Dim strTipoSecuencia As String
        ' CurrentRow becomes Nothing while the grid is being cleared and refilled, so the handler
        ' leaves early in that state.
        If dgvCorreos.CurrentRow Is Nothing Then Exit Sub
        strTipoSecuencia = ObtenerTipoSecuencia(dgvSecuencias.CurrentRow.Cells(0).Value)
        LlenarComboCampos(tscboCampo, strTipoSecuencia)
        ' LlenarComboCampos has to leave at least one item in the combo, or setting index 0
        ' throws.
        tscboCampo.SelectedIndex = 0
        ' Setting the body and then the subject fires both TextChanged handlers, which pass the
        ' loaded text back for the newly current email.
        rtxtCuerpoCorreo.Text = ObtenerCuerpoCorreo(dgvCorreos.CurrentRow.Cells(0).Value)
        txtAsuntoDeCorreo.Text = ObtenerAsuntoCorreo(dgvCorreos.CurrentRow.Cells(0).Value)
    End Sub

    Private Sub dgvCorreos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCorreos.CellContentClick

    End Sub

    Private Sub txtAsuntoDeCorreo_TextChanged(sender As Object, e As EventArgs) Handles txtAsuntoDeCorreo.TextChanged
        ' This runs on every keystroke. It sends the email ID, the sequence ID and the whole
        ' subject text each time.
        If dgvCorreos.RowCount > 0 Then
            ActualizaAsuntoDeCorreo(dgvCorreos.CurrentRow.Cells(0).Value, dgvSecuencias.CurrentRow.Cells(0).Value, txtAsuntoDeCorreo.Text)
        End If
    End Sub

    Private Sub txtAsuntoDeCorreo_GotFocus(sender As Object, e As EventArgs) Handles txtAsuntoDeCorreo.GotFocus
        strCampoQueTieneElFoco = "Asunto"
    End Sub

    ''' <summary>
    ''' Opens the edit dialog prefilled from the current email row and from the editors' current
    ''' text.
    ''' </summary>
    Private Sub tsbModCorr_Click_1(sender As Object, e As EventArgs) Handles tsbModCorr.Click
        Dim frmAgregarEditarCorreoElectronico As New frmAgregarEditarCorreoElectronico
        If dgvCorreos.RowCount Then
            If frmAgregarEditarCorreoElectronico.blnTienePermiso = False Then frmAgregarEditarCorreoElectronico.Dispose() : Exit Sub
            If dgvCorreos.RowCount > 0 Then
                frmAgregarEditarCorreoElectronico.setSecuencia(dgvSecuencias.CurrentRow.Cells(0).Value)
                frmAgregarEditarCorreoElectronico.setCorreoID(dgvCorreos.CurrentRow.Cells(0).Value)
                frmAgregarEditarCorreoElectronico.SetTituloDeSecuencia(dgvSecuencias.CurrentRow.Cells(1).Value)
                frmAgregarEditarCorreoElectronico.setTipoSecuencia(dgvSecuencias.CurrentRow.Cells(2).Value)
                frmAgregarEditarCorreoElectronico.setTituloCorreo(dgvCorreos.CurrentRow.Cells(1).Value)
                frmAgregarEditarCorreoElectronico.setAsuntoCorreo(txtAsuntoDeCorreo.Text)
                frmAgregarEditarCorreoElectronico.setCuerpoCorreo(rtxtCuerpoCorreo.Text)
                ' NumericUpDown.Value throws if the cell value falls outside the control's Minimum
                ' and Maximum.
                frmAgregarEditarCorreoElectronico.numDiasDespuesDeFecDeCierre.Value = dgvCorreos.CurrentRow.Cells(2).Value
                frmAgregarEditarCorreoElectronico.numDiasAntesDeFecRef.Value = dgvCorreos.CurrentRow.Cells(3).Value
                ' Direct-send sequences have no close date, so the days-after-close radio button,
                ' box and label are hidden.
                If dgvSecuencias.CurrentRow.Cells(2).Value = "Para Envio directo a Clientes" Then
                    frmAgregarEditarCorreoElectronico.radParaEnviar1.Visible = False
                    frmAgregarEditarCorreoElectronico.numDiasDespuesDeFecDeCierre.Visible = False
                    frmAgregarEditarCorreoElectronico.lblDiasDespuesDeFecDeCierre.Visible = False
                    frmAgregarEditarCorreoElectronico.radParaEnviar2.Visible = True
                    frmAgregarEditarCorreoElectronico.numDiasAntesDeFecRef.Visible = True
                    frmAgregarEditarCorreoElectronico.lblDiasAntesDeFecRef.Visible = True
                Else
                    ' The radio choice follows the stored days after close: 5 selects
                    ' radParaEnviar1, and 0 selects radParaEnviar2.
                    If dgvCorreos.CurrentRow.Cells(2).Value > 0 Then
                        frmAgregarEditarCorreoElectronico.radParaEnviar1.Checked = True
                    Else
                        frmAgregarEditarCorreoElectronico.radParaEnviar2.Checked = True
                    End If
                    frmAgregarEditarCorreoElectronico.radParaEnviar1.Visible = True
                    frmAgregarEditarCorreoElectronico.numDiasDespuesDeFecDeCierre.Visible = True
                    frmAgregarEditarCorreoElectronico.lblDiasDespuesDeFecDeCierre.Visible = True
                    frmAgregarEditarCorreoElectronico.radParaEnviar2.Visible = True
                    frmAgregarEditarCorreoElectronico.numDiasAntesDeFecRef.Visible = True
                    frmAgregarEditarCorreoElectronico.lblDiasAntesDeFecRef.Visible = True
                End If
                frmAgregarEditarCorreoElectronico.ShowDialog()
                frmAgregarEditarCorreoElectronico.Dispose()
            End If
            ' Sits outside the inner check, so the email list is reloaded whenever there are
            ' emails, after the dialog closes.
            LlenarDetalleDeCorreosDeSecuenciaDeSeguimiento(dgvSecuencias.CurrentRow.Cells(0).Value)
        End If
    End Sub

    Private Sub rtxtCuerpoCorreo_GotFocus(sender As Object, e As EventArgs) Handles rtxtCuerpoCorreo.GotFocus
        strCampoQueTieneElFoco = "Cuerpo"
    End Sub

    Private Sub rtxtCuerpoCorreo_TextChanged_1(sender As Object, e As EventArgs) Handles rtxtCuerpoCorreo.TextChanged
        ' Mirrors the subject handler: every change of the body passes the full text along with
        ' the current email and sequence IDs.
        If dgvCorreos.RowCount > 0 Then
            ActualizaCuerpoCorreo(dgvCorreos.CurrentRow.Cells(0).Value, dgvSecuencias.CurrentRow.Cells(0).Value, rtxtCuerpoCorreo.Text)
        End If
    End Sub

    Private Sub cmdVerCorreosProg_Click(sender As Object, e As EventArgs) Handles cmdVerCorreosProg.Click
        Dim frmCorreosProg = New frmVerCorreosProgramados
        If frmCorreosProg.blnTienePermiso = False Then frmCorreosProg.Dispose() : Exit Sub
        frmCorreosProg.ShowDialog()
        frmCorreosProg.Dispose()
    End Sub

    Private Sub tlsOrdenesDeServicio_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tlsOrdenesDeServicio.ItemClicked

    End Sub

    Private Sub dgvSecuencias_DoubleClick(sender As Object, e As EventArgs) Handles dgvSecuencias.DoubleClick
        ' Double-click reuses the button's handler only while the button is enabled, so disabling
        ' the button also disables this shortcut.
        If cmdModificarSecuencia.Enabled Then
            Call cmdModificarSecuencia_Click(sender, e)
        End If
    End Sub

    Private Sub dgvCorreos_DoubleClick(sender As Object, e As EventArgs) Handles dgvCorreos.DoubleClick
        ' Same rule for emails: the edit dialog opens by double-click only while tsbModCorr is
        ' enabled.
        If tsbModCorr.Enabled Then
            Call tsbModCorr_Click_1(sender, e)
        End If
    End Sub
End Class
