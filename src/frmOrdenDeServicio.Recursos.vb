' Manages a service order on this form: it loads an order by its number, adds and removes
' resources (parts, labor, other expenses), mechanics and images, and offers to save pending edits
' before starting a new order. Its handlers share the blnHayCambiosPedientesDeGrabar dirty flag,
' the last-found order, vehicle and template IDs, and the objSql helper, which each database step
' opens with ConectarBD, uses and closes with CerrarBD. Adding or removing a resource always runs
' its stored procedures first, then CalcularTotalesDeOrdenDeServicio, then refills the resource
' grid. Parts also move stock: adding one creates and applies an inventory exit, and removing one
' creates and applies an inventory entry.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class frmOrdenDeServicio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Discards unsaved edits. An empty order number clears the form. Otherwise the stored header
    ''' is shown again, or the form is cleared if the order no longer exists.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        ' Trim treats an all-blank order number the same as an empty one, so spaces alone never
        ' trigger a database lookup.
        If Trim(txtOrdenDeServicio.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
        Else
            If ExisteOrdenDeServicioHdr(txtOrdenDeServicio.Text) Then
                Dim datosOs As clsOrdenServicio

                ' Only the header data and its template ID are read back here. The detail grids
                ' that the Validated handler fills are not refreshed on this path.
                datosOs = ObtenerDatosDeOrdenDeServicioHdr(txtOrdenDeServicio.Text)
                MostrarDatosDeOrdenDeServicio(datosOs)

                ' The template ID is remembered so that later template handling compares against
                ' the order as stored, not as edited.
                strUltPlantillaEncontrada = datosOs.PlantillaOSID

                blnHayCambiosPedientesDeGrabar = False
            Else
                LimpiarPantalla()
            End If

            ' Focus goes back to the order number after both the reload and the clear branches.
            txtOrdenDeServicio.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Starts a new order. When the dirty flag is set, the user is asked whether to save first.
    ''' </summary>
    Private Sub cmdNuevaOrden_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevaOrden.Click
        Dim rspt As MsgBoxResult
        Dim strMsg As String

        If blnHayCambiosPedientesDeGrabar Then
            rspt = MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje")
            ' Answering No falls through and clears the form, dropping the edits. Answering Yes
            ' with invalid data exits before clearing, so the user can correct the fields.
            If rspt = MsgBoxResult.Yes Then
                'Validar que la información sea correcta
                If DatosValidosDeOrdenDeServicio() = False Then
                    Exit Sub
                End If

                GuardarCambios()
            End If
        End If

        LimpiarPantalla()
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    ''' <summary>
    ''' Loads a whole order when the user leaves the order number box.
    ''' </summary>
    Private Sub txtOrdenDeServicio_Validated(sender As Object, e As System.EventArgs) Handles txtOrdenDeServicio.Validated
        Dim datosOS As clsOrdenServicio

        If Trim(txtOrdenDeServicio.Text) = "" Then
            LimpiarPantalla()
        Else
            ' Comparing with the last order found keeps the grids from reloading every time focus
            ' leaves the box while it still holds the same number.
            If Trim(txtOrdenDeServicio.Text) <> strUltOrdenDeServicioEncontrada Then
                If ExisteOrdenDeServicioHdr(txtOrdenDeServicio.Text) Then
                    ' The header supplies the keys for every grid below: the order ID for
                    ' resources, images, mechanics and follow-up emails, the template ID for
                    ' template resources, and the invoice ID for payments.
                    datosOS = ObtenerDatosDeOrdenDeServicioHdr(txtOrdenDeServicio.Text)
                    MostrarDatosDeOrdenDeServicio(datosOS)
                    LLenarDetalleDeOrdenDeServicioRecursos(datosOS.OrdendeServicioID)
                    LlenarDetalleDeGridDeRecursosDePlantilla(datosOS.PlantillaOSID)
                    LLenarDetalleDeImagenesEnOrdenDeServicio(datosOS.OrdendeServicioID)
                    LLenarDetalleDeMecanicosEnOrdenDeServicio(datosOS.OrdendeServicioID)
                    LlenarDetalleDeGridDeCorreosDeSeguimiento(datosOS.OrdendeServicioID)
                    LlenarDatosDePagosAFactura(datosOS.FacturaID)
                    ' The order's status decides which controls stay editable, so this call comes
                    ' after all data is shown.
                    HabilitarDeshabilitarOrdenEnStatus(datosOS.Status)

                    ' These fields record what is now on screen. The next Validated call compares
                    ' against them, and Cancel uses the template ID.
                    strUltOrdenDeServicioEncontrada = datosOS.OrdendeServicioID
                    strUltimoVehiculoEncontrado = datosOS.Placas
                    strUltPlantillaEncontrada = datosOS.PlantillaOSID
                    blnHayCambiosPedientesDeGrabar = False

                Else
                    MsgBox("Orden de Servicio no existe", MsgBoxStyle.Exclamation, "Aviso")
                    ' The box is blanked and focused, then the previously found order number is
                    ' put back before the form is cleared.
                    txtOrdenDeServicio.Text = ""
                    txtOrdenDeServicio.Focus()

                    txtOrdenDeServicio.Text = strUltOrdenDeServicioEncontrada

                    LimpiarPantalla()

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' blnEsCaracterPermitido is a form-level flag set outside this handler. Whenever it is False,
    ''' the keystroke is swallowed and the plate box never receives it.
    ''' </summary>
    Private Sub txtPlacas_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPlacas.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the current service as a reusable template. The checks run in order and only the first
    ''' failure is reported, so the save runs only when every check passes.
    ''' </summary>
    Private Sub cmdGuardarServComoPlantilla_Click(sender As Object, e As EventArgs) Handles cmdGuardarServComoPlantilla.Click
        ' "Ninguna" and "Ninguno" are the combo values that mean nothing is selected, so any unset
        ' make, model or year blocks the save.
        If Trim(cboMarca.Text) = "Ninguna" Or Trim(cboModelo.Text) = "Ninguno" Or Trim(cboAno.Text) = "Ninguno" Then
            MsgBox("Para guardar el servicio como plantilla se debe tener un vehículo seleccionado", vbExclamation, "Aviso")
            txtPlacas.Focus()

        ElseIf Trim(txtNombrePlantilla.Text) = "" Then
            MsgBox("Para guardar el servicio como plantilla se debe asignar un Nombre a la Plantilla", vbExclamation, "Aviso")
            txtNombrePlantilla.Focus()

        ElseIf Trim(txtDescripcionDeServicio.Text) = "" Then
            MsgBox("Para guardar el servicio como plantilla se debe asignar una Descripción de Servicio", vbExclamation, "Aviso")
            txtDescripcionDeServicio.Focus()

        ElseIf dgvRecursos.RowCount = 0 Then
            MsgBox("Para guardar el servicio como plantilla se deben asignar recursos como Refacciones, Mano de Obra, Otros Gastos", vbExclamation, "Aviso")

        ElseIf chkSeguimientoCte.Checked AndAlso Trim(cboSigServicioEn.Text) = "Ninguno" Then
            MsgBox("Para hacer el Seguimiento del Cliente, se debe seleccionar cuando se debe realizar el Sig. Servicio", vbExclamation, "Aviso")
            cboSigServicioEn.Focus()

        ElseIf chkSeguimientoCte.Checked AndAlso Trim(cboSecDeSeguimiento.Text) = "Ninguno" Then
            MsgBox("Para hacer el Seguimiento del Cliente, se debe seleccionar la Secuencia de Seguimiento a aplicar", vbExclamation, "Aviso")
            cboSecDeSeguimiento.Focus()

        ElseIf OrdenTieneRecursosAsignados() = False Then
            MsgBox("Para guardar el servicio como plantilla se deben tener recursos utilizados como Refacciones, Mano de Obra y Otros Gastos", vbExclamation, "Aviso")
            cboSigServicioEn.Focus()

        Else
            ' The order is saved first, so the template is built from the stored order and not
            ' just the unsaved screen.
            GuardarCambios()
            GuardarDatosComoPlantilla()
        End If

    End Sub

    ''' <summary>
    ''' Adds a part. After the dialog is accepted it creates an inventory exit, applies it, records
    ''' the part on the order, then recalculates totals and refreshes the grid.
    ''' </summary>
    Private Sub cmdAgregarRefaccion_Click(sender As System.Object, e As System.EventArgs) Handles cmdAgregarRefaccion.Click
        Dim strSql As String
        Dim frmDatos As frmAgregarEditarRefaccionOS
        Dim strNombreVehiculo As String

        ' A blank order number means the order has not been saved yet. Without a saved order there
        ' is nothing to reference for the stock movement or the resource row.
        If Trim(txtOrdenDeServicio.Text) = "" Then
            MsgBox("Para asignar refacciones a la Orden de Servicio primero debe ser guardada", vbExclamation, "Aviso")
        Else
            frmDatos = New frmAgregarEditarRefaccionOS
            frmDatos.Text = "Agregar Refacción"
            frmDatos.Origen = "Orden de Servicio"
            frmDatos.Referencia = txtOrdenDeServicio.Text
            frmDatos.DescripDeSalida = "Refacción asignada a Orden de Servicio No. " & Trim(txtOrdenDeServicio.Text)
            frmDatos.ShowDialog()

            ' Nothing is written unless the dialog reports "Aceptar". Closing or cancelling it
            ' leaves stock and the order unchanged.
            If frmDatos.strResultado = "Aceptar" Then
                Dim strRef As String = frmDatos.txtReferencia.Text
                Dim strArticuloID As String = frmDatos.txtArticuloID.Text
                Dim strUnidadDeMedida As String = frmDatos.txtUnidadDeMedida.Text
                Dim strDescRef As String = frmDatos.txtDescripcion.Text
                Dim strAlmacen As String = frmDatos.txtAlmacen.Text
                Dim strLocalizacion As String = frmDatos.txtLocalizacion.Text

                ' The dialog's numeric values are read as Double. Str formats them with a period
                ' as the decimal separator regardless of regional settings, which keeps the
                ' numbers valid inside the SQL text.
                Dim curCantSalida As Double = frmDatos.numCantidad.Value
                Dim curCostoUnitario As Double = frmDatos.numCostoUnitario.Value
                Dim curPrecioUniario As Double = frmDatos.numPrecioUntario.Value
                Dim curImporte As Double = frmDatos.numImporte.Value

                'Generar la salida de inventarios
                Dim strSigTransSalida As String
                Dim strSql2 As String
                ' Each exit gets a new lot number. The same number identifies the exit, is used to
                ' apply it, and is shown to the user.
                strSigTransSalida = SigNumDeLoteDeTransacciónDeInv()

                ' Text arguments go through MySqlHelper.EscapeString before they are quoted.
                ' Numbers are written unquoted through Str.
                strSql2 = "Call spCrearSalidaDeInventario('" & MySqlHelper.EscapeString(Trim(strSigTransSalida)) & "', '" & MySqlHelper.EscapeString(Trim(txtOrdenDeServicio.Text)) & "', '" _
                             & MySqlHelper.EscapeString(Trim(strRef)) & "', '" & MySqlHelper.EscapeString(Trim(strArticuloID)) & "', '" & MySqlHelper.EscapeString(Trim(strUnidadDeMedida)) & "', '" & MySqlHelper.EscapeString(Trim(strDescRef)) & "', '" _
                             & MySqlHelper.EscapeString(Trim(strAlmacen)) & "', '" & MySqlHelper.EscapeString(Trim(strLocalizacion)) & "', " & Str(curCantSalida) & ", " _
                             & Str(curCostoUnitario) & ", " & Str(curPrecioUniario) & ", " & Str(curImporte) & ")"

                ' Each database step opens and closes its own connection. The confirmation message
                ' appears only when the connection to create the exit succeeds.
                If objSql.ConectarBD Then
                    objSql.AgregarModifElimDatos(strSql2)
                    objSql.CerrarBD()
                    MsgBox("La refacción generó la Salida de Inventarios número " & Trim(strSigTransSalida), vbInformation)
                End If

                'Aplicar la salida de inventarios
                AplicarSalidaDeInventario(strSigTransSalida)

                'Agregar la refacción a la Órden de Servicio
                strSql2 = "Call spAgregarRecursoAOrdenDeServicio('" & MySqlHelper.EscapeString(Trim(txtOrdenDeServicio.Text)) & "', 'Refacción', '" _
                    & MySqlHelper.EscapeString(Trim(strArticuloID)) & "', '" & MySqlHelper.EscapeString(Trim(strUnidadDeMedida)) & "', '" & MySqlHelper.EscapeString(Trim(strDescRef)) & "', '" & MySqlHelper.EscapeString(Trim(strAlmacen)) & "', '" _
                    & MySqlHelper.EscapeString(Trim(strLocalizacion)) & "', 0, " & Str(curCantSalida) & ", " _
                    & Str(curCostoUnitario) & ", " & Str(curPrecioUniario) & ", " & Str(curImporte) & ")"

                If objSql.ConectarBD Then
                    objSql.AgregarModifElimDatos(strSql2)
                    objSql.CerrarBD()
                End If

                ' Totals are recalculated before the grid is refilled, so the refreshed grid
                ' reflects the new line.
                CalcularTotalesDeOrdenDeServicio(txtOrdenDeServicio.Text)
                LLenarDetalleDeOrdenDeServicioRecursos(txtOrdenDeServicio.Text)
                ' Marks the form dirty so that Nueva Orden offers to save.
                blnHayCambiosPedientesDeGrabar = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a labor line. Labor has no stock, so no inventory transaction is made.
    ''' </summary>
    Private Sub cmdAgregarManoDeObra_Click(sender As System.Object, e As System.EventArgs) Handles cmdAgregarManoDeObra.Click
        Dim frmDatosAuxiliar As frmAgregarEditarManoDeObraPOS
        Dim strManoDeObraID As String
        Dim strDescripcion As String
        Dim strTipoDeRecurso As String
        Dim strAlmacen As String
        Dim strLocalizacion As String
        Dim curCantSalida As Double
        Dim curCostoUnitario As Double
        Dim curPrecioUniario As Double
        Dim curImporte As Double
        Dim strSql2 As String

        If Trim(txtOrdenDeServicio.Text) = "" Then
            MsgBox("Para agregar Mano de Obra a la Orden de Servicio primero debe ser guardada", vbExclamation, "Aviso")
        Else
            frmDatosAuxiliar = New frmAgregarEditarManoDeObraPOS
            frmDatosAuxiliar.PantallaOrigen = Me.Name
            frmDatosAuxiliar.ShowDialog()

            ' Only an accepted dialog adds the line.
            If frmDatosAuxiliar.strResultado = "Aceptar" Then

                'Obtener los datos para agregar el titulo
                strManoDeObraID = frmDatosAuxiliar.txtManoDeObraID.Text
                ' "MO" is passed as the resource type. Labor has no stock location, so warehouse
                ' and location are both set to "N/A".
                strTipoDeRecurso = "MO"
                strDescripcion = frmDatosAuxiliar.txtDescripcion.Text

                strAlmacen = "N/A"
                strLocalizacion = "N/A"

                curCantSalida = frmDatosAuxiliar.numCantidad.Value
                curCostoUnitario = frmDatosAuxiliar.numCostoUnitario.Value
                curPrecioUniario = frmDatosAuxiliar.numCostoUnitario.Value
                curImporte = frmDatosAuxiliar.numImporte.Value

                'Grabar el titulo del recurso
                AgregarManoDeObraAOrdenDeServicio(Trim(txtOrdenDeServicio.Text), Trim(strManoDeObraID), Trim(strTipoDeRecurso), Trim(strDescripcion), Trim(strAlmacen), Trim(strLocalizacion), _
                                                  curCantSalida, curCostoUnitario, curPrecioUniario, curImporte)

                'Actualizar el total de la orden
                CalcularTotalesDeOrdenDeServicio(txtOrdenDeServicio.Text)
                LLenarDetalleDeOrdenDeServicioRecursos(txtOrdenDeServicio.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds an other-expense line with the same flow as labor, but it calls the stored procedure
    ''' directly instead of a helper.
    ''' </summary>
    Private Sub cmdAgregarOtrosGastos_Click(sender As System.Object, e As System.EventArgs) Handles cmdAgregarOtrosGastos.Click
        Dim frmDatosAuxiliar As frmAgregarEditarOtrosGtosPOS
        Dim strOtrosGastosID As String
        Dim strDescripcion As String
        Dim strTipoDeRecurso As String
        Dim strAlmacen As String
        Dim strLocalizacion As String

        Dim curCantSalida As Double
        Dim curCostoUnitario As Double
        Dim curPrecioUniario As Double
        Dim curImporte As Double

        Dim strSql2 As String

        If Trim(txtOrdenDeServicio.Text) = "" Then
            MsgBox("Para agregar Mano de Obra a la Orden de Servicio primero debe ser guardada", vbExclamation, "Aviso")
        Else
            frmDatosAuxiliar = New frmAgregarEditarOtrosGtosPOS
            frmDatosAuxiliar.PantallaOrigen = Me.Name
            frmDatosAuxiliar.ShowDialog()

            If frmDatosAuxiliar.strResultado = "Aceptar" Then

                'Obtener los datos para agregar el titulo
                strOtrosGastosID = "OG000001"
                strTipoDeRecurso = "OG"
                strDescripcion = frmDatosAuxiliar.txtDescripcion.Text

                strAlmacen = "N/A"
                strLocalizacion = "N/A"

                curCantSalida = frmDatosAuxiliar.numCantidad.Value
                curCostoUnitario = frmDatosAuxiliar.numCostoUnitario.Value
                curPrecioUniario = frmDatosAuxiliar.numCostoUnitario.Value
                curImporte = frmDatosAuxiliar.numImporte.Value

                'Grabar el titulo del recurso
                strSql2 = "Call spAgregarRecursoAOrdenDeServicio('" & MySqlHelper.EscapeString(Trim(txtOrdenDeServicio.Text)) & "', 'Otros Gastos', '" _
                             & MySqlHelper.EscapeString(Trim(strOtrosGastosID)) & "', '" & MySqlHelper.EscapeString(Trim(strTipoDeRecurso)) & "', '" & MySqlHelper.EscapeString(Trim(strDescripcion)) & "', '" & MySqlHelper.EscapeString(Trim(strAlmacen)) & "', '" _
                             & MySqlHelper.EscapeString(Trim(strLocalizacion)) & "', 0, " & Str(curCantSalida) & ", " _
                             & Str(curCostoUnitario) & ", " & Str(curPrecioUniario) & ", " & Str(curImporte) & ")"

                If objSql.ConectarBD Then
                    objSql.AgregarModifElimDatos(strSql2)
                    objSql.CerrarBD()
                End If

                'Actualizar el total de la orden
                CalcularTotalesDeOrdenDeServicio(txtOrdenDeServicio.Text)
                LLenarDetalleDeOrdenDeServicioRecursos(txtOrdenDeServicio.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any change to the client ID marks the order as having unsaved edits.
    ''' </summary>
    Private Sub txtClienteID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtClienteID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Removes the selected resource row. Labor and other expenses need only a confirmation. Parts
    ''' open a dialog and return some or all of the quantity to stock.
    ''' </summary>
    Private Sub cmdQuitarRecurso_Click(sender As System.Object, e As System.EventArgs) Handles cmdQuitarRecurso.Click
        Dim strTipoDeRecurso As String
        Dim strRef As String = ""
        Dim strDescRef As String = ""
        Dim strArticuloID As String = ""
        Dim datUnidades As Double
        Dim datUnidadesARegresar As Double
        Dim strUnidadDeMedida As String = ""
        Dim strDescripcionDeSalida As String = ""
        Dim strAlmacen As String = ""
        Dim strLocalizacion As String = ""
        Dim sngResultado As MsgBoxResult
        Dim lonRenglon As Integer
        Dim strSql2 As String
        Dim strNumDeLoteDeEntrada As String
        Dim datCosto As Double
        Dim curMontoDeRenglon As Double
        Dim frmQuitaRefacOS As frmQuitarRefaccionOS
        Dim strResultado As String = ""

        ' "Cancelar" is the default, so a part line is only returned when its dialog explicitly
        ' sets "Aceptar". For labor and expense rows this value stays unused.
        strResultado = "Cancelar"

        If dgvRecursos.RowCount > 0 Then
            ' Grid columns used here: 0 resource type, 1 article ID, 2 description, 3 quantity, 4
            ' unit, 6 warehouse, 7 location, 10 row number. Changing the grid layout means
            ' updating these indexes.
            strTipoDeRecurso = dgvRecursos.CurrentRow.Cells(0).Value.ToString
            lonRenglon = CInt(dgvRecursos.CurrentRow.Cells(10).Value)

            'Obtener los parametros del cuadro de diálogo
            If strTipoDeRecurso = "Mano de Obra" Then
                sngResultado = MsgBox("Se eliminará la Mano de Obra seleccionada, ¿desea continuar?", vbOKCancel + vbQuestion)
            ElseIf strTipoDeRecurso = "Otros Gastos" Then
                sngResultado = MsgBox("Se eliminará el Gasto seleccionado, ¿desea continuar?", vbOKCancel + vbQuestion)
            ElseIf strTipoDeRecurso = "Refacción" Then
                'Obtener los parametros a través de la pantallita
                frmQuitaRefacOS = New frmQuitarRefaccionOS
                ' Both quantity fields start at the assigned quantity, so accepting the dialog
                ' unchanged returns the whole line.
                frmQuitaRefacOS.txtReferencia.Text = txtOrdenDeServicio.Text
                frmQuitaRefacOS.txtDescripDeSalida.Text = "Regreso de Refacción a Almacén"
                frmQuitaRefacOS.txtArticuloID.Text = CStr(dgvRecursos.CurrentRow.Cells(1).Value)
                frmQuitaRefacOS.txtDescripcion.Text = CStr(dgvRecursos.CurrentRow.Cells(2).Value)
                frmQuitaRefacOS.txtUnidadDeMedida.Text = CStr(dgvRecursos.CurrentRow.Cells(4).Value)
                frmQuitaRefacOS.lblNombreDeUnidadDeMedida.Text = fnDescripcionDeUnidadDeMedida(frmQuitaRefacOS.txtUnidadDeMedida.Text)
                frmQuitaRefacOS.txtAlmacen.Text = CStr(dgvRecursos.CurrentRow.Cells(6).Value)
                frmQuitaRefacOS.lblNombreAlmacen.Text = fnDescripcionDeAlmacen(CStr(dgvRecursos.CurrentRow.Cells(6).Value))
                frmQuitaRefacOS.txtLocalizacion.Text = CStr(dgvRecursos.CurrentRow.Cells(7).Value)
                frmQuitaRefacOS.lblNombreLocalizacion.Text = fnDescripcionDeLocalizacion(frmQuitaRefacOS.txtAlmacen.Text, frmQuitaRefacOS.txtLocalizacion.Text)
                frmQuitaRefacOS.numCantAsignada.Value = CDec(dgvRecursos.CurrentRow.Cells(3).Value)
                frmQuitaRefacOS.numCantidadARegresar.Value = CDec(dgvRecursos.CurrentRow.Cells(3).Value)

                frmQuitaRefacOS.ShowDialog()

                strRef = frmQuitaRefacOS.txtReferencia.Text
                strArticuloID = frmQuitaRefacOS.txtArticuloID.Text
                strUnidadDeMedida = frmQuitaRefacOS.txtUnidadDeMedida.Text
                strDescripcionDeSalida = frmQuitaRefacOS.txtDescripDeSalida.Text
                strAlmacen = frmQuitaRefacOS.txtAlmacen.Text
                strLocalizacion = frmQuitaRefacOS.txtLocalizacion.Text
                datUnidades = frmQuitaRefacOS.numCantAsignada.Value
                datUnidadesARegresar = frmQuitaRefacOS.numCantidadARegresar.Value

                strResultado = frmQuitaRefacOS.strResultado

            End If

            ' Work only starts when the user accepts the dialog. A full return deletes the row,
            ' and a partial return reduces it. For example, with 5 assigned and 2 returned, the
            ' row is reduced by 2.
            If strTipoDeRecurso = "Refacción" AndAlso strResultado = "Aceptar" Then

                'Restar la cantidad a regresar de la que se tenía originalmente asignada a la refacción
                If (datUnidadesARegresar = datUnidades) Then
                    EliminarRecursoDeOS(lonRenglon)
                Else
                    RestarCantidadAregresarDeRecursoAsignadoAOS(lonRenglon, datUnidadesARegresar)
                End If

                'generar la entrada de inventario
                Dim strSigTransEntrada As String
                ' A new lot number is used for the entry, separate from the one used by the
                ' original exit.
                strSigTransEntrada = SigNumDeLoteDeTransacciónDeInv()

                If objSql.ConectarBD() Then
                    'obtener el costo del artículo
                    datCosto = objSql.ConsultarUnDatoNumerico("Select Costo as Dato From ARticulos Where ARticuloID = '" & MySqlHelper.EscapeString(Trim(strArticuloID)) & "'")
                    curMontoDeRenglon = datCosto * datUnidadesARegresar


                    strSql2 = "Call spCrearEntradaDeInventario('" & MySqlHelper.EscapeString(Trim(strSigTransEntrada)) & "', '" & MySqlHelper.EscapeString(Trim(txtOrdenDeServicio.Text)) & "', '" _
                              & MySqlHelper.EscapeString(Trim(strRef)) & "', '" & MySqlHelper.EscapeString(Trim(strArticuloID)) & "', '" & MySqlHelper.EscapeString(Trim(strUnidadDeMedida)) & "', '" & MySqlHelper.EscapeString(Trim(strDescripcionDeSalida)) & "', '" _
                              & MySqlHelper.EscapeString(Trim(strAlmacen)) & "', '" & MySqlHelper.EscapeString(Trim(strLocalizacion)) & "', " & Str(datUnidadesARegresar) & ", " _
                            & Str(datCosto) & ", " & Str(curMontoDeRenglon) & ")"
                    ' The entry is created and then applied on the same open connection. It is
                    ' applied only after it exists.
                    objSql.AgregarModifElimDatos(strSql2)

                    strSql2 = "Call spAplicarEntradaDeInventario('" & MySqlHelper.EscapeString(Trim(strSigTransEntrada)) & "')"
                    objSql.AgregarModifElimDatos(strSql2)

                    objSql.CerrarBD()
                    MsgBox("La refacción se regreso al Almacen con la Entrada de Inventarios número " & Trim(strSigTransEntrada), vbInformation)
                End If
            End If

            ' For parts, sngResultado is never set and stays at its default, so these checks can
            ' only match labor and expense rows that were confirmed with OK.
            If strTipoDeRecurso = "Mano de Obra" And sngResultado = vbOK Then
                EliminarRecursoDeOS(lonRenglon)
            End If

            If strTipoDeRecurso = "Otros Gastos" And sngResultado = vbOK Then
                EliminarRecursoDeOS(lonRenglon)
            End If

            ' Totals and the grid are refreshed even when the user cancelled, which is harmless
            ' because nothing changed.
            CalcularTotalesDeOrdenDeServicio(txtOrdenDeServicio.Text)
            LLenarDetalleDeOrdenDeServicioRecursos(txtOrdenDeServicio.Text)
        End If
    End Sub

    Private Sub txtObservaciones_TextChanged(sender As Object, e As System.EventArgs) Handles txtObservaciones.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Both scrolling and value changes on the fuel bar mark the order as dirty.
    ''' </summary>
    Private Sub prgrsGasolina_Scroll(sender As Object, e As System.EventArgs) Handles prgrsGasolina.Scroll
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub prgrsGasolina_ValueChanged(sender As Object, e As System.EventArgs) Handles prgrsGasolina.ValueChanged
        ' Shows the fuel level as a percentage of the bar's maximum. For example, a value of 3
        ' with a maximum of 4 gives 0.75 × 100, shown as "75.00%".
        lblPctjeGasolina.Text = Format((prgrsGasolina.Value / prgrsGasolina.Maximum) * 100, "##0.00") & "%"
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Lets the user pick a mechanic from a list and attaches them to the current order.
    ''' </summary>
    Private Sub cmdAgregarMecanico_Click(sender As System.Object, e As System.EventArgs) Handles cmdAgregarMecanico.Click
        Dim strSql As String
        Dim strMecanicoID As String
        Dim strNombreDeMecanico As String
        Dim frmLista As frmListaDePV

        frmLista = New frmListaDePV
        frmLista.ConsultaDeSeleccion = "Select  MecanicosID, Nombre from Mecanicos"
        frmLista.NombreDeConsulta = "Mecánicos"
        frmLista.ShowDialog()

        ' ValorDeRetorno holds the first column, the mechanic ID, and SegundoValorDeRetorno holds
        ' the second, the name.
        strMecanicoID = frmLista.ValorDeRetorno
        strNombreDeMecanico = frmLista.SegundoValorDeRetorno

        ' The duplicate check runs before the empty-selection check. An insert happens only when
        ' the mechanic is new, a mechanic was chosen, and the order has a number.
        If MecanicoYaEstaAsignadoAOrdenDeServicio(strMecanicoID) = True Then
            MsgBox("El mecánico " & Trim(strNombreDeMecanico) & " ya esta asignado a la Orden de Servicio", vbExclamation, "Aviso")
        Else
            If Trim(frmLista.ValorDeRetorno) <> "" AndAlso Trim(txtOrdenDeServicio.Text) <> "" Then
                strSql = "Call spAgregarMecanicoAOrdenDeServicio('" & MySqlHelper.EscapeString(Trim(txtOrdenDeServicio.Text)) & "', '" & MySqlHelper.EscapeString(Trim(strMecanicoID)) & "', '" & MySqlHelper.EscapeString(Trim(strNombreDeMecanico)) & "')"
                If objSql.ConectarBD Then
                    objSql.AgregarModifElimDatos(strSql)
                    objSql.CerrarBD()
                End If

                LLenarDetalleDeMecanicosEnOrdenDeServicio(txtOrdenDeServicio.Text)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Removes the selected mechanic after confirmation. Column 0 is the mechanic ID and column 1
    ''' is the name.
    ''' </summary>
    Private Sub cmdQuitarMecanico_Click(sender As System.Object, e As System.EventArgs) Handles cmdQuitarMecanico.Click
        Dim strMecanicoID As String
        Dim strNombreDeMecanico As String
        Dim sngResultado As MsgBoxResult

        If dgvMecanicos.RowCount > 0 Then
            strMecanicoID = dgvMecanicos.CurrentRow.Cells(0).Value.ToString
            strNombreDeMecanico = dgvMecanicos.CurrentRow.Cells(1).Value.ToString
            sngResultado = MsgBox("Se eliminará el mecánico " & Trim(strNombreDeMecanico) & ", ¿desea continuar?", vbQuestion + vbOKCancel, "Pregunta")
            If sngResultado = vbOK Then
                EliminarMecanicoDeOS(strMecanicoID)
                LLenarDetalleDeMecanicosEnOrdenDeServicio(txtOrdenDeServicio.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies a chosen image into the shared image folder under a name built from the order number,
    ''' then records it on the order.
    ''' </summary>
    Private Sub cmdAgregarImagen_Click(sender As System.Object, e As System.EventArgs) Handles cmdAgregarImagen.Click
        Dim SigNumero As Integer
        Dim strSql As String
        Dim strNombreImagenEnElServer As String
        Dim extension As String
        Dim strRuta As String
        Dim strDirección As String
        Dim frmImagen As frmAgregarImagen
        Dim strTitulo As String

        If Trim(txtOrdenDeServicio.Text) = "" Then
            MsgBox("Para agregar imagenes primero se debe guardar la Orden de Servicio", vbExclamation, "Aviso")
        Else
            frmImagen = New frmAgregarImagen
            frmImagen.ShowDialog()

            If frmImagen.strResultado <> "Cancelar" Then
                'Obtener el siguiente número de imagen
                If objSql.ConectarBD Then
                    ' SigNumDeImagenParaOS is a database function whose result is incremented to
                    ' form the new suffix. For example, a result of 2 for order 123 gives a file
                    ' named 123_3 plus the original extension.
                    SigNumero = CInt(objSql.ConsultarUnDatoNumerico("Select SigNumDeImagenParaOS('" & MySqlHelper.EscapeString(Trim(txtOrdenDeServicio.Text)) & "') as Dato"))
                    SigNumero = SigNumero + 1
                    objSql.CerrarBD()
                End If

                'Obtener ruta y archivo de imagen a copiar
                strRuta = frmImagen.txtRutaArchivoDeImagen.Text
                'Obtener el tipo de imagen a copiar
                extension = System.IO.Path.GetExtension(frmImagen.txtRutaArchivoDeImagen.Text)
                'Verificar que exista el directorio de copiado
                If (Not System.IO.Directory.Exists("C:\Users\Public\ImagenesCSM")) Then
                    System.IO.Directory.CreateDirectory("C:\Users\Public\ImagenesCSM\")
                    System.IO.Directory.CreateDirectory("C:\Users\Public\ImagenesCSM\Ordenes")
                End If
                If (Not System.IO.Directory.Exists("")) Then
                    System.IO.Directory.CreateDirectory("C:\Users\Public\ImagenesCSM\Ordenes")
                End If

                strDirección = "C:\Users\Public\ImagenesCSM\Ordenes"
                'Obtener dirección y archivo a copiar
                strNombreImagenEnElServer = strDirección & "\" & txtOrdenDeServicio.Text & "_" & Trim(Str(SigNumero)) & Trim(extension)
                'Copiar archivo de imagen
                System.IO.File.Copy(strRuta, strNombreImagenEnElServer, True)
                'Isertar el registro de la imagen a la base de datos
                strTitulo = frmImagen.txtTituloDeImagen.Text

                ' The file is copied for any dialog result except "Cancelar", but the database row
                ' is added only for "Aceptar".
                If frmImagen.strResultado = "Aceptar" Then


                    ' The folder path does not go through EscapeString. Its backslashes are
                    ' doubled by hand because a MySQL string literal treats a backslash as an
                    ' escape character.
                    strSql = "Call spAgregarImagenAOrdenDeServicio('" & MySqlHelper.EscapeString(Trim(txtOrdenDeServicio.Text)) & "', '" & MySqlHelper.EscapeString(Trim(txtOrdenDeServicio.Text & "_" & Trim(Str(SigNumero)) & Trim(extension))) & "', '" & Trim(strDirección.Replace("\", "\\")) & "', '" & MySqlHelper.EscapeString(Trim(strTitulo)) & "')"
                    If objSql.ConectarBD Then
                        objSql.AgregarModifElimDatos(strSql)
                        objSql.CerrarBD()
                    End If

                    LLenarDetalleDeImagenesEnOrdenDeServicio(txtOrdenDeServicio.Text)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected image at full size from the fixed orders folder, using the file name
    ''' stored in the grid's NombreDeArchivo column.
    ''' </summary>
    Private Sub cmdVerImagenTamanoReal_Click(sender As System.Object, e As System.EventArgs) Handles cmdVerImagenTamanoReal.Click
        Dim frmVisor As frmVisorDeImagenes

        frmVisor = New frmVisorDeImagenes

        Try
            If dgvImagenes.RowCount > 0 Then
                frmVisor.picImagen.Image = CopiaDeImagen("C:\Users\Public\ImagenesCSM\Ordenes\" & Trim(CStr(dgvImagenes.CurrentRow.Cells("NombreDeArchivo").Value)))
                frmVisor.ShowDialog()
            End If
        Catch ex As Exception
            ' Load errors, such as a missing file, are shown to the user instead of propagating.
            MsgBox(ex.Message)
        Finally
            ' The viewer is disposed in all cases: after it is shown, when it is never shown, and
            ' after an error.
            frmVisor.Dispose()
        End Try
    End Sub

End Class
