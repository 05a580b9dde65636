' Runs the service-order screen's header logic: it enables or hides controls according to the
' order's status text, recalculates discount and totals from the amounts already shown in labels,
' and builds Crystal reports for the reception and delivery printouts. The lookup buttons and the
' F3 key open frmListaDePV as a modal dialog, and the chosen value goes into the matching
' Validated handler, so picking and typing share one validation path. Handlers share form-level
' state: blnHayCambiosPedientesDeGrabar marks unsaved work and is checked on Closing, the strUlt*
' fields hold the last valid client, vehicle and template so a failed lookup can restore them, and
' blnEsCaracterPermitido carries a KeyDown decision into KeyPress. Each database helper opens
' objSql, runs one query and closes it again.
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmOrdenDeServicio
    Inherits System.Windows.Forms.Form

#Region "Código Agregado"


#Region "Métodos Privados"

    ''' <summary>
    ''' Each of the four exact status strings has its own If block. A status that matches none of
    ''' them, such as an empty string, leaves every control as it was, so the caller must pass one
    ''' of these literal values.
    ''' </summary>
    Private Sub HabilitarDeshabilitarOrdenEnStatus(strStatus As String)

        'Según el status de la orden, se habilitan/deshabilitan los controles del Form

        If strStatus = "En Proceso" Then
            ' "En Proceso" is the only status in which saving, discarding, cancelling and closing
            ' the order are enabled. Invoicing stays off until the status is "Cerrada".
            cmdGuardar.Enabled = True
            cmdCancelar.Enabled = True
            cmdCancelarOrden.Enabled = True
            cmdImprimirOrden.Enabled = True
            cmdCerrarOrden.Enabled = True
            cmdFacturarOrden.Enabled = False

            ' While the order is in progress, the entry date stays editable and the closing date
            ' is hidden. The three finished states show the closing date but keep it disabled.
            txtOrdenDeServicio.Enabled = True
            cmdPVOrdenesDeServicio.Enabled = True
            dtpFechaDeIngreso.Enabled = True
            lblFechaCierre.Visible = False
            dtpFechaDeCierre.Visible = False

            'El status se habilita sólo desde acciones del usuario en la pestaña Resumen del TabStripControl
            cboStatus.Enabled = False

            'Datos del cliente - Placas - Vehiculo
            txtClienteID.Enabled = True
            cmdPVClientes.Enabled = True
            cmdAgregarCliente.Enabled = True

            txtPlacas.Enabled = True
            cmdPVPLacas.Enabled = True
            cmdAgregarVehiculo.Enabled = True
            cboVerClientes.Enabled = True

            ' Brand, model, year and color are disabled in all four states, because they are
            ' filled from the vehicle found by plates and not typed by the user.
            cboMarca.Enabled = False
            cboModelo.Enabled = False
            cboAno.Enabled = False
            txtColor.Enabled = False

            'Servicio que se va a realizar o realizo
            txtPlantillaID.Enabled = True
            cmdPVPlantillas.Enabled = True

            ' The same rule is used in txtPlantillaID_Validated: a service can be named and saved
            ' as a new template only while no existing template ID is entered.
            If Trim(txtPlantillaID.Text) = "" Then
                txtNombrePlantilla.Enabled = True
                cmdGuardarServComoPlantilla.Enabled = True
            Else
                txtNombrePlantilla.Enabled = False
                cmdGuardarServComoPlantilla.Enabled = False
            End If

            txtDescripcionDeServicio.Enabled = True
            chkSeguimientoCte.Enabled = True

            cboSigServicioEn.Enabled = True
            cboSecDeSeguimiento.Enabled = True

            ' The next-service date is hidden during processing. Only the closed and invoiced
            ' branches show it, and only when follow-up is checked.
            lblFechaProxServicio.Visible = False
            dtpFechaProxServicio.Visible = False

            'Recursos
            cmdAgregarRefaccion.Enabled = True
            cmdAgregarManoDeObra.Enabled = True
            cmdAgregarOtrosGastos.Enabled = True
            cmdQuitarRecurso.Enabled = True
            cmdImprimirListaDeRecursos.Enabled = True

            'Infor adicional
            prgrsGasolina.Enabled = True
            numKilometraje.Enabled = True
            cmdAgregarImagen.Enabled = True
            cmdVerImagenTamanoReal.Enabled = True
            cmdEliminarImagen.Enabled = True
            cmdAgregarUsuario.Enabled = True
            cmdAgregarFecha.Enabled = True
            txtObservaciones.ReadOnly = False
            cmdAgregarMecanico.Enabled = True
            cmdQuitarMecanico.Enabled = True

            'Varios
            numPctjeDescto.Enabled = True
        End If

        ' A closed order becomes read-only. It can still be printed, invoiced, saved as a template
        ' and have its images viewed.
        If strStatus = "Cerrada" Then

            cmdGuardar.Enabled = False
            cmdCancelar.Enabled = False
            cmdCancelarOrden.Enabled = False
            cmdImprimirOrden.Enabled = True
            cmdCerrarOrden.Enabled = False
            cmdFacturarOrden.Enabled = True

            txtOrdenDeServicio.Enabled = False
            cmdPVOrdenesDeServicio.Enabled = False
            dtpFechaDeIngreso.Enabled = False
            lblFechaCierre.Visible = True
            dtpFechaDeCierre.Visible = True
            dtpFechaDeCierre.Enabled = False

            'El status se habilita sólo desde acciones del usuario en la pestaña Resumen del TabStripControl
            cboStatus.Enabled = False

            'Datos del cliente - Placas - Vehiculo
            txtClienteID.Enabled = False
            cmdPVClientes.Enabled = False
            cmdAgregarCliente.Enabled = False

            txtPlacas.Enabled = False
            cmdPVPLacas.Enabled = False
            cmdAgregarVehiculo.Enabled = False
            cboVerClientes.Enabled = False

            cboMarca.Enabled = False
            cboModelo.Enabled = False
            cboAno.Enabled = False
            txtColor.Enabled = False

            'Servicio que se va a realizar o realizo
            txtPlantillaID.Enabled = False
            cmdPVPlantillas.Enabled = False
            txtNombrePlantilla.Enabled = False
            ' Saving the performed service as a template stays available after closing, even
            ' though the template fields themselves are locked.
            cmdGuardarServComoPlantilla.Enabled = True

            txtDescripcionDeServicio.Enabled = False
            chkSeguimientoCte.Enabled = False
            cboSigServicioEn.Enabled = False
            cboSecDeSeguimiento.Enabled = False
            ' The next-service date is displayed only if follow-up was requested, since otherwise
            ' there is no date to show.
            If chkSeguimientoCte.Checked Then
                lblFechaProxServicio.Visible = True
                dtpFechaProxServicio.Visible = True
            Else
                lblFechaProxServicio.Visible = False
                dtpFechaProxServicio.Visible = False
            End If

            'Recursos
            cmdAgregarRefaccion.Enabled = False
            cmdAgregarManoDeObra.Enabled = False
            cmdAgregarOtrosGastos.Enabled = False
            cmdQuitarRecurso.Enabled = False
            cmdImprimirListaDeRecursos.Enabled = False

            'Infor adicional
            prgrsGasolina.Enabled = False
            numKilometraje.Enabled = False
            cmdAgregarImagen.Enabled = False
            ' Viewing an image at full size is enabled in all four states, because it changes no
            ' data.
            cmdVerImagenTamanoReal.Enabled = True
            cmdEliminarImagen.Enabled = False
            cmdAgregarUsuario.Enabled = False
            cmdAgregarFecha.Enabled = False
            ' Observations are set ReadOnly instead of disabled, so the text can still be selected
            ' and scrolled while it cannot be edited.
            txtObservaciones.ReadOnly = True
            cmdAgregarMecanico.Enabled = False
            cmdQuitarMecanico.Enabled = False

            'Varios
            numPctjeDescto.Enabled = False
        End If

        ' "Facturada" matches "Cerrada" in every setting except cmdFacturarOrden, which is turned
        ' off so an invoiced order cannot be invoiced again.
        If strStatus = "Facturada" Then

            cmdGuardar.Enabled = False
            cmdCancelar.Enabled = False
            cmdCancelarOrden.Enabled = False
            cmdImprimirOrden.Enabled = True
            cmdCerrarOrden.Enabled = False
            cmdFacturarOrden.Enabled = False

            txtOrdenDeServicio.Enabled = False
            cmdPVOrdenesDeServicio.Enabled = False
            dtpFechaDeIngreso.Enabled = False
            lblFechaCierre.Visible = True
            dtpFechaDeCierre.Visible = True
            dtpFechaDeCierre.Enabled = False

            'El status se habilita sólo desde acciones del usuario en la pestaña Resumen del TabStripControl
            cboStatus.Enabled = False

            'Datos del cliente - Placas - Vehiculo
            txtClienteID.Enabled = False
            cmdPVClientes.Enabled = False
            cmdAgregarCliente.Enabled = False

            txtPlacas.Enabled = False
            cmdPVPLacas.Enabled = False
            cmdAgregarVehiculo.Enabled = False
            cboVerClientes.Enabled = False

            cboMarca.Enabled = False
            cboModelo.Enabled = False
            cboAno.Enabled = False
            txtColor.Enabled = False

            'Servicio que se va a realizar o realizo
            txtPlantillaID.Enabled = False
            cmdPVPlantillas.Enabled = False
            txtNombrePlantilla.Enabled = False
            cmdGuardarServComoPlantilla.Enabled = True

            txtDescripcionDeServicio.Enabled = False
            chkSeguimientoCte.Enabled = False
            cboSigServicioEn.Enabled = False
            cboSecDeSeguimiento.Enabled = False
            If chkSeguimientoCte.Checked Then
                lblFechaProxServicio.Visible = True
                dtpFechaProxServicio.Visible = True
            Else
                lblFechaProxServicio.Visible = False
                dtpFechaProxServicio.Visible = False
            End If

            'Recursos
            cmdAgregarRefaccion.Enabled = False
            cmdAgregarManoDeObra.Enabled = False
            cmdAgregarOtrosGastos.Enabled = False
            cmdQuitarRecurso.Enabled = False
            cmdImprimirListaDeRecursos.Enabled = False

            'Infor adicional
            prgrsGasolina.Enabled = False
            numKilometraje.Enabled = False
            cmdAgregarImagen.Enabled = False
            cmdVerImagenTamanoReal.Enabled = True
            cmdEliminarImagen.Enabled = False
            cmdAgregarUsuario.Enabled = False
            cmdAgregarFecha.Enabled = False
            txtObservaciones.ReadOnly = True
            cmdAgregarMecanico.Enabled = False
            cmdQuitarMecanico.Enabled = False

            'Varios
            numPctjeDescto.Enabled = False
        End If

        ' "Cancelada" is the most restrictive state. Printing and save-as-template are also
        ' disabled here, and the next-service date is hidden whatever the follow-up checkbox says.
        If strStatus = "Cancelada" Then

            cmdGuardar.Enabled = False
            cmdCancelar.Enabled = False
            cmdCancelarOrden.Enabled = False
            cmdImprimirOrden.Enabled = False
            cmdCerrarOrden.Enabled = False
            cmdFacturarOrden.Enabled = False

            txtOrdenDeServicio.Enabled = False
            cmdPVOrdenesDeServicio.Enabled = False
            dtpFechaDeIngreso.Enabled = False
            lblFechaCierre.Visible = True
            dtpFechaDeCierre.Visible = True
            dtpFechaDeCierre.Enabled = False

            'El status se habilita sólo desde acciones del usuario en la pestaña Resumen del TabStripControl
            cboStatus.Enabled = False

            'Datos del cliente - Placas - Vehiculo
            txtClienteID.Enabled = False
            cmdPVClientes.Enabled = False
            cmdAgregarCliente.Enabled = False

            txtPlacas.Enabled = False
            cmdPVPLacas.Enabled = False
            cmdAgregarVehiculo.Enabled = False
            cboVerClientes.Enabled = False

            cboMarca.Enabled = False
            cboModelo.Enabled = False
            cboAno.Enabled = False
            txtColor.Enabled = False

            'Servicio que se va a realizar o realizo
            txtPlantillaID.Enabled = False
            cmdPVPlantillas.Enabled = False
            txtNombrePlantilla.Enabled = False
            cmdGuardarServComoPlantilla.Enabled = False

            txtDescripcionDeServicio.Enabled = False
            chkSeguimientoCte.Enabled = False
            cboSigServicioEn.Enabled = False
            cboSecDeSeguimiento.Enabled = False
            lblFechaProxServicio.Visible = False
            dtpFechaProxServicio.Visible = False

            'Recursos
            cmdAgregarRefaccion.Enabled = False
            cmdAgregarManoDeObra.Enabled = False
            cmdAgregarOtrosGastos.Enabled = False
            cmdQuitarRecurso.Enabled = False
            cmdImprimirListaDeRecursos.Enabled = False

            'Infor adicional
            prgrsGasolina.Enabled = False
            numKilometraje.Enabled = False
            cmdAgregarImagen.Enabled = False
            cmdVerImagenTamanoReal.Enabled = True
            cmdEliminarImagen.Enabled = False
            cmdAgregarUsuario.Enabled = False
            cmdAgregarFecha.Enabled = False
            txtObservaciones.ReadOnly = True
            cmdAgregarMecanico.Enabled = False
            cmdQuitarMecanico.Enabled = False

            'Varios
            numPctjeDescto.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Subtotal, taxes and payments are read back from label text with CDbl, so those labels must
    ''' hold numbers in the current culture's format. Taxes are added after the discount without
    ''' being recalculated. Example: subtotal 1000 with 10% gives a discount of 100, a discounted
    ''' subtotal of 900, plus 160 taxes for a total of 1060, minus 500 paid for a balance of 560.
    ''' </summary>
    Private Sub RecalcularTotalesPorCambioDeDescuento()

        'Calcular Descuento, Subtotal con descuento, Total y Saldo.
        Dim dblImpDeDscto As Double
        Dim dblSubTotalCDscto As Double
        Dim dblTotalDeOrden As Double
        Dim dblSaldoDeOrden As Double

        ' numPctjeDescto.Value is a Decimal percentage, so dividing by 100 turns 10 into 0.1
        ' before it multiplies the subtotal.
        dblImpDeDscto = CDbl((numPctjeDescto.Value / 100)) * CDbl(lblSubtotalDeOrden.Text)
        dblSubTotalCDscto = CDbl(lblSubtotalDeOrden.Text) - dblImpDeDscto
        dblTotalDeOrden = dblSubTotalCDscto + CDbl(lblTotalDeImpuestos.Text)
        dblSaldoDeOrden = dblTotalDeOrden - CDbl(lblTotalDePagos.Text)

        'Mostrar los resultados con formato
        lblImpDeDscto.Text = Format(dblImpDeDscto, "#######0.00")
        lblSubTotCDescto.Text = Format(dblSubTotalCDscto, "#######0.00")
        lblTotalDeOrden.Text = Format(dblTotalDeOrden, "#######0.00")
        lblSaldoDeOrden.Text = Format(dblSaldoDeOrden, "#######0.00")
    End Sub

    ''' <summary>
    ''' Returns the stored mail body for one CorreosPorEnviar line, or "" when the connection cannot
    ''' be opened. Str puts a leading space before non-negative numbers (15 becomes " 15"), which
    ''' the SQL comparison ignores.
    ''' </summary>
    Private Function CuerpoDeCorreoPorEnviar(intLineaID As Integer) As String
        Dim strSQL As String
        Dim strRetval As String

        strSQL = "Select CuerpoCorreo as Dato From CorreosPorEnviar " + "Where LineID = " + Str(intLineaID)

        strRetval = ""
        ' The connection is closed only on the branch where it was opened. A failed connection
        ' simply leaves the default empty result.
        If objSql.ConectarBD Then
            strRetval = objSql.ConsultarUnDato(strSQL)
            objSql.CerrarBD()
        End If

        Return strRetval

    End Function


    ''' <summary>
    ''' The parameter is untyped. Only "OSR" (reception) and "OSE" (delivery) assign a report, so
    ''' any other value opens the viewer with no report source.
    ''' </summary>
    Private Sub ImprimirOrdenServicioFormato(strTipoOrden)
        'Imprimir la OS seleccionada
        Dim frmVisor As New frmVisorDeReportes

        Select Case strTipoOrden
            Case "OSR"
                'Orden de Servicio Recepcion
                frmVisor.CrystalReportViewer1.ReportSource = MostrarOrdenDeServicioEnVisorReportes(Trim(txtOrdenDeServicio.Text))
            Case "OSE"
                'Orden de Servicio Entrega
                frmVisor.CrystalReportViewer1.ReportSource = MostrarOrdenDeServicioEntregaEnVisorReportes(Trim(txtOrdenDeServicio.Text))
        End Select


        ' ShowDialog blocks until the viewer is closed, which is why the report can be released
        ' right afterwards.
        frmVisor.ShowDialog()

        ' ReportSource is typed as Object, so TryCast recovers the ReportDocument. Closing and
        ' disposing it frees the report engine's resources, and the cast result is Nothing when no
        ' report was assigned.
        Dim rptDoc As ReportDocument = TryCast(frmVisor.CrystalReportViewer1.ReportSource, ReportDocument)
        If rptDoc IsNot Nothing Then
            rptDoc.Close()
            rptDoc.Dispose()
        End If
        frmVisor.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the reception report from the vwrptordenserviciocli view. The ID's backslashes and
    ''' single quotes are doubled to embed it as a string literal, so A'B becomes 'A''B'. If the
    ''' connection fails, the report is returned without any data source.
    ''' </summary>
    Private Function MostrarOrdenDeServicioEnVisorReportes(strOrdenServicioID As String) As rptOrdenServicioCli
        'Encapsular pasos para presentar Ordenes de servicio en el visor de reportes.

        Dim rptOrden As rptOrdenServicioCli = New rptOrdenServicioCli
        Dim dtsDet As New dsVistasBaseDatos

        Dim strSQL As String

        If objSql.ConectarBD Then

            strSQL = "select * from vwrptordenserviciocli " + "where OrdenDeServicioID = " + "'" + Replace(Replace(strOrdenServicioID, "\", "\\"), "'", "''") + "'"
            ' SetDeDatos fills the typed dataset under the given table name and returns it, and
            ' the returned dataset replaces the local reference.
            dtsDet = objSql.SetDeDatos(strSQL, "vwrptordenserviciocli", dtsDet)
            objSql.CerrarBD()

            rptOrden.SetDataSource(dtsDet)
            dtsDet.Dispose()

        End If

        Return rptOrden

    End Function

    ''' <summary>
    ''' Works like the reception report, but it puts two tables into the same dataset before binding
    ''' it: the filtered delivery view and the whole ordenesdeserviciomec table.
    ''' </summary>
    Private Function MostrarOrdenDeServicioEntregaEnVisorReportes(strOrdenServicioID As String) As rptOrdenServicioEntrega
        'Encapsular pasos para presentar Ordenes de servicio en el visor de reportes.

        Dim rptOrdenE As rptOrdenServicioEntrega = New rptOrdenServicioEntrega
        Dim dtsDet As New dsVistasBaseDatos

        Dim strSQL As String
        Dim strSQLDet As String

        If objSql.ConectarBD Then

            strSQL = "select * from vwrptordenserventrega " + "where OrdenDeServicioID = " + "'" + Replace(Replace(strOrdenServicioID, "\", "\\"), "'", "''") + "'"
            strSQLDet = "select * from ordenesdeserviciomec"

            dtsDet = objSql.SetDeDatos(strSQL, "vwrptordenserventrega", dtsDet)
            ' The second call receives the dataset already filled by the first one, so both tables
            ' end up in one dataset for SetDataSource.
            dtsDet = objSql.SetDeDatos(strSQLDet, "ordenesdeserviciomec", dtsDet)
            objSql.CerrarBD()

            rptOrdenE.SetDataSource(dtsDet)
            dtsDet.Dispose()

        End If

        Return rptOrdenE

    End Function

    ''' <summary>
    ''' Asks the database function SigNumDePlantillaOS for the next template number as text. It
    ''' returns "" if the connection cannot be opened.
    ''' </summary>
    Private Function SigNumDePlantillaDeOS() As String
        Dim strSQL As String
        Dim strRetval As String

        strSQL = "Select SigNumDePlantillaOS() as Dato"

        strRetval = ""
        If objSql.ConectarBD Then
            strRetval = objSql.ConsultarUnDato(strSQL)
            objSql.CerrarBD()
        End If

        Return strRetval

    End Function

#End Region
#Region "Métodos de eventos"

    ''' <summary>
    ''' Templates belong to a brand, model and year combination, so a change to any of the three
    ''' clears the loaded template data.
    ''' </summary>
    Private Sub cboModelo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboModelo.SelectedIndexChanged
        LimpiarDatosDePlantilla()
    End Sub

    Private Sub cmdPVClientes_Click(sender As Object, e As EventArgs) Handles cmdPVClientes.Click
        Dim frmPV As New frmListaDePV

        If cboVerClientes.Text = "Ver todos los Clientes" Then
            frmPV.ConsultaDeSeleccion = "Select  ClienteID, Nombre from Clientes " + _
                                  "Order by ClienteID"
            frmPV.NombreDeConsulta = "Todos los Clientes"
        Else
            frmPV.ConsultaDeSeleccion = "Call spClientesAsociadosAVehiculo('" & Replace(Replace(Trim(txtPlacas.Text), "\", "\\"), "'", "''") & "')"
            frmPV.NombreDeConsulta = "Cliente(s) asociados(s) con vehículo"
        End If

        frmPV.ShowDialog()
        ' The value is copied only when the dialog reports "Seleccionar". The Validated handler is
        ' then called directly, because setting Text in code does not raise Validated.
        If frmPV.AccionSeleccionada = "Seleccionar" Then
            txtClienteID.Text = frmPV.ValorDeRetorno
            Call txtClienteID_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The permission check happens before the dialog is shown, and the form is disposed if access
    ''' is denied. Whatever ValorDeRetorno holds after the dialog closes is validated, and a blank
    ''' value just clears the client name.
    ''' </summary>
    Private Sub cmdAgregarCliente_Click(sender As Object, e As EventArgs) Handles cmdAgregarCliente.Click
        Dim frmCte As New frmCLientes
        If frmCte.blnTienePermiso = False Then
            frmCte.Dispose()
            Exit Sub
        End If

        frmCte.ShowDialog()
        txtClienteID.Text = frmCte.ValorDeRetorno
        Call txtClienteID_Validated(sender, e)

    End Sub

    ''' <summary>
    ''' Follows the same pattern as adding a client: the permission gate, a modal dialog, and then
    ''' the plates returned by the dialog are sent through txtPlacas_Validated.
    ''' </summary>
    Private Sub cmdAgregarVehiculo_Click(sender As Object, e As EventArgs) Handles cmdAgregarVehiculo.Click
        Dim frmVehiculos As New frmVehiculos

        If frmVehiculos.blnTienePermiso = False Then
            frmVehiculos.Dispose()
            Exit Sub
        End If

        frmVehiculos.ShowDialog()
        txtPlacas.Text = frmVehiculos.Placas
        Call txtPlacas_Validated(sender, e)

    End Sub

    ''' <summary>
    ''' The vehicle list comes from a stored procedure with no filter, and each of its five columns
    ''' is set to a width of 100.
    ''' </summary>
    Private Sub cmdPVPLacas_Click(sender As Object, e As EventArgs) Handles cmdPVPLacas.Click
        Dim frmLDeP As New frmListaDePV

        frmLDeP.ConsultaDeSeleccion = "Call TodosLosVehiculosXPlacas"
        frmLDeP.NombreDeConsulta = "Todos los Vehículos"
        frmLDeP.AnchoColumna1 = 100
        frmLDeP.AnchoColumna2 = 100
        frmLDeP.AnchoColumna3 = 100
        frmLDeP.AnchoColumna4 = 100
        frmLDeP.AnchoColumna5 = 100
        frmLDeP.ShowDialog()

        If frmLDeP.AccionSeleccionada = "Seleccionar" Then
            txtPlacas.Text = frmLDeP.ValorDeRetorno
            Call txtPlacas_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' A blank ID clears the name without marking pending changes. A client that exists brings its
    ''' name and default discount percentage, and becomes the value to fall back to. A client that
    ''' does not exist shows a warning, and the field is refilled with the last client found.
    ''' </summary>
    Private Sub txtClienteID_Validated(sender As Object, e As EventArgs) Handles txtClienteID.Validated
        Dim objCliente As clsCliente

        If Trim(txtClienteID.Text) = "" Then
            lblNombreDeCliente.Text = ""
            Exit Sub
        End If

        If ExisteCLiente(txtClienteID.Text) Then
            objCliente = ObtenerDatosDeCliente(txtClienteID.Text)
            lblNombreDeCliente.Text = objCliente.Nombre
            ' NumericUpDown throws ArgumentOutOfRangeException if the client's percentage falls
            ' outside the control's Minimum and Maximum.
            numPctjeDescto.Value = objCliente.PctjeDescuento

            strUltClienteEncontrado = txtClienteID.Text
            blnHayCambiosPedientesDeGrabar = True
        Else
            ' The field is emptied, focused and then restored to strUltClienteEncontrado, so an
            ' invalid ID never stays in the box.
            MsgBox("Cliente no existe", vbOKOnly + vbExclamation, "Aviso") : txtClienteID.Text = "" : txtClienteID.Focus() : txtClienteID.Text = strUltClienteEncontrado
        End If

    End Sub

    ''' <summary>
    ''' The key code is known only in KeyDown, so the accept or reject decision is stored in the
    ''' flag. KeyPress then sets Handled, which stops a rejected character from entering the text
    ''' box.
    ''' </summary>
    Private Sub txtClienteID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtClienteID.KeyDown
        If e.KeyCode = Keys.F3 Then Call cmdPVClientes_Click(sender, e)

        ' The flag is reset to True on every key so that an earlier rejection does not block later
        ' valid keys.
        blnEsCaracterPermitido = True
        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then blnEsCaracterPermitido = False
    End Sub

    Private Sub txtClienteID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtClienteID.KeyPress
        If blnEsCaracterPermitido = False Then e.Handled = True
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The screen is cleared first. A non-empty RegistroAConsultar loads that order through the
    ''' same Validated handler a typed ID would use. Otherwise the client list defaults to clients
    ''' linked to the vehicle, and the pending flag is reset so an untouched new order closes
    ''' without a prompt.
    ''' </summary>
    Private Sub frmOrdenDeServicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LimpiarPantalla()
        If RegistroAConsultar <> "" Then
            'Cargar orden de servicio a editar
            txtOrdenDeServicio.Text = RegistroAConsultar
            Call txtOrdenDeServicio_Validated(sender, e)
        Else
            cboVerClientes.Text = "Cliente(s) relacionado(s) a vehículo"
            blnHayCambiosPedientesDeGrabar = False
        End If

    End Sub

    ''' <summary>
    ''' Nothing happens unless the trimmed plates differ from the last vehicle found, so leaving the
    ''' field unchanged neither reloads the data nor marks changes. Blank plates reset all vehicle
    ''' data. Unknown plates show a warning and restore the previous value.
    ''' </summary>
    Private Sub txtPlacas_Validated(sender As Object, e As EventArgs) Handles txtPlacas.Validated
        Dim objVehiculo As clsVehiculo
        Dim strPlacas As String

        If Trim(strUltimoVehiculoEncontrado) <> Trim(txtPlacas.Text) Then

            If Trim(txtPlacas.Text) = "" Then
                'Limpiar datos de vehículo
                txtVehiculoID.Text = ""
                ' Setting Text selects the item " Ninguna", including its leading space. The model
                ' and year lists are then reloaded for that selection, because programmatic
                ' changes do not raise SelectionChangeCommitted.
                cboMarca.Text = " Ninguna"
                CargarComboDeModelos(cboMarca.SelectedValue)
                CargarComboDeAnos(cboMarca.SelectedValue, cboModelo.SelectedValue) '(strMarca, strModelo)
                txtColor.Text = ""
                txtVIN.Text = ""
                txtPlantillaID.Text = ""
                ' Clearing the template ID and calling its Validated handler directly also empties
                ' the template's resource grid.
                txtPlantillaID_Validated(sender, e)
                strUltimoVehiculoEncontrado = ""
                Exit Sub
            End If

            ' VehiculoDePlacas returns the key used for the vehicle lookup, and a blank result
            ' means no vehicle is registered under those plates.
            strPlacas = VehiculoDePlacas(txtPlacas.Text)
            If Trim(strPlacas) <> "" Then

                objVehiculo = ObtenerDatosDeVehiculo(strPlacas)
                Call MostrarDatosDeVehiculo(objVehiculo)
                strUltimoVehiculoEncontrado = objVehiculo.Placas
                blnHayCambiosPedientesDeGrabar = True

            Else
                MsgBox("Vehiculo no registrado, revisar", vbOKOnly + vbExclamation, "Aviso")
                txtPlacas.Text = strUltimoVehiculoEncontrado
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires for changes made in code, so loading a vehicle clears the
    ''' template as well. The cascading reload of models and years is done only in
    ''' SelectionChangeCommitted, which fires for user picks alone.
    ''' </summary>
    Private Sub cboMarca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMarca.SelectedIndexChanged
        LimpiarDatosDePlantilla()
    End Sub

    Private Sub cboMarca_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMarca.SelectionChangeCommitted
        CargarComboDeModelos(cboMarca.SelectedValue)
        CargarComboDeAnos(cboMarca.SelectedValue, cboModelo.SelectedValue) '(strMarca, strModelo)
    End Sub

    Private Sub cboModelo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboModelo.SelectionChangeCommitted
        CargarComboDeAnos(cboMarca.SelectedValue, cboModelo.SelectedValue) '(strMarca, strModelo)
    End Sub

    ''' <summary>
    ''' Plates follow the same F3 and key-filter scheme as the client ID and share the same
    ''' blnEsCaracterPermitido flag.
    ''' </summary>
    Private Sub txtPlacas_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPlacas.KeyDown
        If e.KeyCode = Keys.F3 Then Call cmdPVPLacas_Click(sender, e)

        blnEsCaracterPermitido = True
        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then blnEsCaracterPermitido = False
    End Sub

    Private Sub txtPlantillaID_Validated(sender As Object, e As EventArgs) Handles txtPlantillaID.Validated
        Dim objPlantillaOS As ClsPlantillaOS
        'Proceso:
        '1. Si Plantilla está en blanco, entonces..
        '   Sólo se limpian las texthox y se deshabilita nombre de la plantilla
        '2. No está en blanco.
        '   Revisar si plantilla existe con la marca, modelo y ano seleccionados
        '   Si existe, entonces mostrar los datos. El txtnombrePlantilla queda deshabilitado
        '   Si no existe, entonces Plantilla no fué encontrada...
        '     Se limpian las textbox y se habilita el txtNombrePlantilla.
        If Trim(txtPlantillaID.Text) = "" Then
            'Actualizar detalle de recursos
            LimpiarDatosDePlantilla()
            ' The blank ID is passed on purpose, so the resource grid is refilled for "no
            ' template" instead of keeping the previous template's rows.
            Call LlenarDetalleDeGridDeRecursosDePlantilla(txtPlantillaID.Text)
            cmdGuardarServComoPlantilla.Enabled = True
            strUltPlantillaEncontrada = ""
            blnHayCambiosPedientesDeGrabar = True
            Exit Sub
        End If

        'Si plantilla es la misma que se encuentra, entonces no hacer nada.
        If Trim(txtPlantillaID.Text) = strUltPlantillaEncontrada Then Exit Sub

        'Plantilla cambió, verificar su nueva existencia
        If ExistePlantillaOSParaTipoDeVehiculo(txtPlantillaID.Text, cboMarca.SelectedValue, cboModelo.SelectedValue, cboAno.SelectedValue) Then

            'Plantilla de Orden de servicio SI existe.
            objPlantillaOS = ObtenerDatosDePlantillaOSHdr(txtPlantillaID.Text)
            Call MostrarDatosDePlantillaOS(objPlantillaOS)
            strUltPlantillaEncontrada = txtPlantillaID.Text
            cmdGuardarServComoPlantilla.Enabled = False
            txtNombrePlantilla.Enabled = False
            blnHayCambiosPedientesDeGrabar = True

            'Actualizar detalle de recursos
            Call LlenarDetalleDeGridDeRecursosDePlantilla(txtPlantillaID.Text)

        Else
            'Plantilla de Orden de servicio NO existe.
            MsgBox("Plantilla no existe para Tipo de Vehiculo", vbOKOnly + vbExclamation, "Aviso")
            ' The last valid template ID is put back. The name field is enabled and
            ' save-as-template is disabled until the ID is validated again.
            txtPlantillaID.Focus() : txtPlantillaID.Text = strUltPlantillaEncontrada
            txtNombrePlantilla.Enabled = True
            cmdGuardarServComoPlantilla.Enabled = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The client's email is looked up on every change, both checking and unchecking. Checking with
    ''' no email shows a warning and sets Checked to False, which raises this handler again: the
    ''' email test is skipped, pending changes are marked, and the follow-up controls are hidden.
    ''' The outer call then exits.
    ''' </summary>
    Private Sub chkSeguimientoCte_CheckedChanged(sender As Object, e As EventArgs) Handles chkSeguimientoCte.CheckedChanged
        Dim strCuentaDeCorreoDeCte As String

        strCuentaDeCorreoDeCte = CStr(ObtenerCuentaDeCorreoDeCLiente(Trim(txtClienteID.Text)))
        If chkSeguimientoCte.Checked = True And Trim(strCuentaDeCorreoDeCte) = "" Then
            MsgBox("El cliente no cuenta con una dirección de correo electrónico por lo que no es posible programar el seguimiento de esta Orden de Servicio.", vbOKOnly + vbExclamation, "Aviso")
            chkSeguimientoCte.Checked = False
            Exit Sub
        End If

        blnHayCambiosPedientesDeGrabar = True

        If chkSeguimientoCte.Checked = True Then
            lblSigServicioEn.Visible = True
            cboSigServicioEn.Visible = True
            lblSecDeSeguimiento.Visible = True
            cboSecDeSeguimiento.Visible = True
        Else
            ' Unchecking resets the next-service interval to the " Ninguno" item, so a hidden
            ' combo keeps no stale value.
            lblSigServicioEn.Visible = False : cboSigServicioEn.Text = " Ninguno" : cboSigServicioEn.Visible = False
            lblSecDeSeguimiento.Visible = False : cboSecDeSeguimiento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Every edit to the template ID counts as a pending change, even before it is validated.
    ''' </summary>
    Private Sub txtPlantillaID_TextChanged(sender As Object, e As EventArgs) Handles txtPlantillaID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboAno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAno.SelectedIndexChanged
        LimpiarDatosDePlantilla()
    End Sub

    ''' <summary>
    ''' F3 opens the template lookup, and the template ID uses the same character filter as the
    ''' other ID fields.
    ''' </summary>
    Private Sub txtPlantillaID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPlantillaID.KeyDown
        If e.KeyCode = Keys.F3 Then Call cmdPVPlantillas_Click(sender, e)

        blnEsCaracterPermitido = True
        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then blnEsCaracterPermitido = False
    End Sub

    ''' <summary>
    ''' The template list is limited to the brand, model and year currently selected, each trimmed
    ''' and escaped as in the other queries. This way the dialog offers only templates that
    ''' txtPlantillaID_Validated will accept.
    ''' </summary>
    Private Sub cmdPVPlantillas_Click(sender As Object, e As EventArgs) Handles cmdPVPlantillas.Click
        Dim frmPV As New frmListaDePV

        frmPV.ConsultaDeSeleccion = "SELECT PlantillaID, Nombre, Marca, Modelo, Ano " &
                                    "  FROM plantillasoshdr P      " &
                                    "  Inner JOIN marcas ma ON p.MarcaID = ma.MarcaID      " &
                                    "  Inner JOIN modelos mo ON p.MarcaID = mo.MarcaID " &
                                    "                            AND p.ModeloID = mo.ModeloID " &
                                    " Where P.MarcaID = '" & Replace(Replace(Trim(cboMarca.SelectedValue), "\", "\\"), "'", "''") & "'" &
                                    " And P.ModeloID = '" & Replace(Replace(Trim(cboModelo.SelectedValue), "\", "\\"), "'", "''") & "'" &
                                    " And P.Ano = '" & Replace(Replace(Trim(cboAno.SelectedValue), "\", "\\"), "'", "''") & "' "

        frmPV.NombreDeConsulta = "PLantillas de Ordenes de Servicio"

        frmPV.ShowDialog()
        If frmPV.AccionSeleccionada = "Seleccionar" Then
            txtPlantillaID.Text = frmPV.ValorDeRetorno
            Call txtPlantillaID_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The prompt appears only when changes are pending. Answering No closes the form without
    ''' saving, and this handler never cancels the close.
    ''' </summary>
    Private Sub frmOrdenDeServicio_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'Preguntar si hay cambios pendientes y antes de que se cierre el Form
        If blnHayCambiosPedientesDeGrabar = False Then Exit Sub

        If MsgBox("¿Desea guardar los cambios pendientes?", vbYesNo + vbQuestion, "Mensaje") = vbYes Then
            Call GuardarCambios()
        End If
    End Sub

    ''' <summary>
    ''' The Save button and the close prompt both use the same GuardarCambios routine.
    ''' </summary>
    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        GuardarCambios()
    End Sub

#End Region
#End Region

End Class
