' Maintains inventory-exit lots of type SA in a Windows form: a header with date, status and
' totals, plus a grid of item lines stored row by row in TransInventarioDet. Lots are loaded
' through txtNoDeLote_Validated, which reads the header, fills the grid, and leaves the screen
' editable or locked according to the status. Saving goes through GuardarCambios, which writes the
' header first and then replaces all detail rows. blnHayCambiosPedientesDeGrabar is the shared
' dirty flag: control change events raise it, and each path that loads or clears the screen lowers
' it afterwards, because filling controls fires those same events. Applying a lot saves pending
' changes, checks stock line by line, and then passes only the lot number to
' AplicarSalidaDeInventario.
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Public Class frmSalidasDeInventario

    Dim objConnection As MySqlConnection
    Dim strStringDeconeccion, strConsultaDeSeleccion As String
    Dim objDataView As New DataView
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Holds the last lot number loaded or saved. txtNoDeLote_Validated puts it back into the text
    ''' box when a typed lot number does not exist, and the paths that clear the screen reset it to
    ''' empty.
    ''' </summary>
    Dim strUltTranInventarioHdrEncontrada As String
    Dim blnEsNumero As Boolean
    Dim blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Starts True and is lowered only in the constructor. Nothing in this form reads it except
    ''' blnTienePermiso, so whether the form is shown is left to the caller.
    ''' </summary>
    Dim blnpermiso As Boolean = True
    ''' <summary>
    ''' Set by the caller before the form loads. A non-empty value makes the Load handler open that
    ''' lot instead of starting with a blank screen.
    ''' </summary>
    Public Property RegistroAConsultar() As String
        Get
            RegistroAConsultar = strRegistroAConsultar
        End Get
        Set(ByVal value As String)
            strRegistroAConsultar = value
        End Set
    End Property
    Dim strRegistroAConsultar As String

    Public Sub New()
        InitializeComponent()
        ' The access check runs once, at construction, with the session user, so later permission
        ' changes do not affect blnTienePermiso while this instance exists.
        If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "406") Then
            blnpermiso = False
        End If
    End Sub

    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    Private Function DatosValidosDeTransInventarioHdr() As Boolean

        ' Either total at zero rejects the header. Both totals come from ActualizarTotales, so a
        ' lot with no lines cannot be saved or applied. The same holds for a lot whose lines add
        ' up to zero quantity or zero amount.
        If numCantidadTotal.Value = 0 Or numImporteTotal.Value = 0 Then

            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False

        End If

        Return True

    End Function

    ''' <summary>
    ''' Writes the header and then the detail lines. For a new lot the order matters: its number is
    ''' generated and written into txtNoDeLote before GrabarDatosDeGrid runs, because every detail
    ''' row takes its LoteID from that text box.
    ''' </summary>
    Private Sub GuardarCambios()

        Dim transaccion As clsTranssaccionesInventario

        'Integrar Header            
        transaccion = LlenarBufferConValoresDeCampos()

        'Checar si ya existe plantilla
        If ExisteTransInventarioHdr(txtNoDeLote.Text) Then

            'Actualizar plantilla de factura
            ActualizarTransInventarioHdr(transaccion)

        Else

            'Agregar nueva plantilla
            transaccion.ID = SigNumDeLoteDeTransacciónDeInv()

            AgregarTransInventarioHdr(transaccion)
            txtNoDeLote.Text = transaccion.ID
            strUltTranInventarioHdrEncontrada = transaccion.ID

        End If

        'Grabar grid
        GrabarDatosDeGrid()

        MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
        blnHayCambiosPedientesDeGrabar = False
        ' HabilitarPantalla re-evaluates cmdAplicar, which becomes available once the saved grid
        ' has rows.
        HabilitarPantalla()

    End Sub

    ''' <summary>
    ''' Replaces the stored lines of the current lot with the grid contents: every row for the
    ''' LoteID is deleted, then each grid row is inserted. If ConectarBD fails, nothing is written
    ''' and no message is shown.
    ''' </summary>
    Private Sub GrabarDatosDeGrid()

        Dim intRow As Integer
        Dim strSQL As String

        If objSql.ConectarBD Then

            ' The delete and the inserts go in one transaction: if a line fails, the stored lines stay.
            Dim intGrabadas As Integer = 0
            objSql.AgregarModifElimDatos("Start Transaction")
            'Eliminar todos los datos relacionados con la venta
            objSql.AgregarModifElimDatos("Delete From TransInventarioDet where LoteID = '" & MySqlHelper.EscapeString(Trim(txtNoDeLote.Text)) & "'")

            For intRow = 0 To dgvDetalleDeTrans.RowCount - 1

                If intRow <= dgvDetalleDeTrans.RowCount - 1 Then

                    With dgvDetalleDeTrans.Rows(intRow)

                        'Insertar datos
                        strSQL = "Insert Into TransInventarioDet " & _
                                 "(LoteID, Referencia, ArticuloID, Descripcion, AlmacenID, LocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe, StatusPartida, " & _
                                 "FechaCreacion, TipoDeTransaccion, SetupID) Values (" & _
                                 "'" & MySqlHelper.EscapeString(Trim(txtNoDeLote.Text)) & "'," & _
                                 "'" & MySqlHelper.EscapeString(Trim(.Cells("Referencia").Value)) & "'," & _
                                 "'" & MySqlHelper.EscapeString(Trim(.Cells("ArticuloID").Value)) & "'," & _
                                 "'" & MySqlHelper.EscapeString(Trim(.Cells("Descripcion").Value)) & "'," & _
                                 "'" & MySqlHelper.EscapeString(Trim(.Cells("AlmacenID").Value)) & "'," & _
                                 "'" & MySqlHelper.EscapeString(Trim(.Cells("LocalizacionID").Value)) & "'," & _
                                 Str(.Cells("Cantidad").Value) & "," & _
                                 "'" & MySqlHelper.EscapeString(Trim(.Cells("UnidadDeMedidaID").Value)) & "'," & _
                                 "'" & FechaConFormatoMySQL(.Cells("FechaTrans").Value) & "'," & _
                                 Str(.Cells("CostoUnitario").Value) & "," & _
                                 Str(.Cells("Importe").Value) & "," & _
                                 "'" & MySqlHelper.EscapeString(Trim(.Cells("StatusPartida").Value)) & "'," & _
                                 "'" & FechaConFormatoMySQL(.Cells("FechaCreacion").Value) & "'," & _
                                 "'" & MySqlHelper.EscapeString(Trim(.Cells("TipoDeTransaccion").Value)) & "'," & _
                                 "'" & Trim("CSM") & "'" & _
                                 ")"

                    End With

                    ' Counts only the inserts for which AgregarModifElimDatos returned True. With
                    ' three grid rows and one failed insert, intGrabadas ends at 2 and the closing
                    ' step issues Rollback. The rollback also undoes the delete, so the previously
                    ' stored lines remain.
                    If objSql.AgregarModifElimDatos(strSQL) Then intGrabadas += 1

                End If

            Next

            ' An empty grid gives 0 = 0, so the delete is committed and the lot is left with no
            ' stored lines.
            objSql.AgregarModifElimDatos(If(intGrabadas = dgvDetalleDeTrans.RowCount, "Commit", "Rollback"))
            objSql.CerrarBD()

        End If

    End Sub

    ''' <summary>
    ''' Rearranges by position only: the last four characters become the year, the first two the
    ''' month, and characters four and five the day, joined with hyphens. Nothing is parsed, so the
    ''' input must be exactly MM/dd/yyyy after trimming; any other layout yields pieces taken from
    ''' the wrong positions.
    ''' </summary>
    Private Function FechaConFormatoMySQL(ByVal strFecha As String) As String

        'Convierte la fecha "08/02/2012" en "2012-08-02"

        Dim strFechaEnFormatoMySQL As String

        strFechaEnFormatoMySQL = Microsoft.VisualBasic.Right(Trim(strFecha), 4) & "-" & Microsoft.VisualBasic.Left(Trim(strFecha), 2) & "-" & Mid(Trim(strFecha), 4, 2)

        Return strFechaEnFormatoMySQL

    End Function

    ''' <summary>
    ''' Builds the header object from the screen. The type is fixed to SA, the same code the lot
    ''' picker filters on, and the warehouse and remark fields are always empty. The ID is the text
    ''' box value, which GuardarCambios replaces for a new lot.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsTranssaccionesInventario

        Dim transaccion As New clsTranssaccionesInventario
        With transaccion

            .ID = txtNoDeLote.Text
            .TipoTransaccion = "SA"
            .Fecha = dtpFecha.Value
            .Status = cboStatus.Text
            .AlmacenOrigen = ""
            .AlmacenDestino = ""
            .TotalCantidad = numCantidadTotal.Value
            .TotalImporte = numImporteTotal.Value
            .Observaciones = ""

        End With

        Return transaccion


    End Function

    ''' <summary>
    ''' Resets the screen to a new, unsaved lot with status Retenido. Setting the date and the
    ''' totals fires their ValueChanged handlers, which raise the dirty flag, so callers lower it
    ''' again when nothing is really pending.
    ''' </summary>
    Private Sub LimpiarPantalla()

        txtNoDeLote.Text = ""

        dtpFecha.Value = Now

        numCantidadTotal.Value = 0

        numImporteTotal.Value = 0

        cboStatus.Text = "Retenido"

        dgvDetalleDeTrans.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Unlocks editing for a new lot or one still Retenido. cmdAplicar depends on whether the grid
    ''' has rows at the moment of the call. cmdModificarArticulo and cmdEliminarArticulo are left as
    ''' they are, since the handlers that change the grid manage them.
    ''' </summary>
    Private Sub HabilitarPantalla()

        cmdNuevo.Enabled = True
        cmdCancelar.Enabled = True
        cmdGuardar.Enabled = True
        cmdBorrar.Enabled = True

        If dgvDetalleDeTrans.RowCount > 0 Then

            cmdAplicar.Enabled = True

        Else

            cmdAplicar.Enabled = False

        End If

        dtpFecha.Enabled = True
        cmdAgregarArticulo.Enabled = True

    End Sub

    ''' <summary>
    ''' Locks a lot whose status is not Retenido so its lines cannot change. cmdNuevo stays enabled
    ''' so the user can still start another lot.
    ''' </summary>
    Private Sub DesHabilitarPantalla()

        cmdNuevo.Enabled = True
        cmdCancelar.Enabled = False
        cmdGuardar.Enabled = False
        cmdBorrar.Enabled = False
        cmdAplicar.Enabled = False
        dtpFecha.Enabled = False
        cmdAgregarArticulo.Enabled = False
        cmdModificarArticulo.Enabled = False
        cmdEliminarArticulo.Enabled = False

    End Sub

    ''' <summary>
    ''' Copies the header into the controls, reloads the grid from the database for that lot, and
    ''' enables line editing only if rows came back. The assignments fire the change handlers, so
    ''' callers reset the dirty flag after this call.
    ''' </summary>
    Private Sub MostrarDatosDeTransInventarioHdr(ByVal transaccion As clsTranssaccionesInventario)

        With transaccion

            txtNoDeLote.Text = .ID
            dtpFecha.Value = .Fecha
            numCantidadTotal.Value = .TotalCantidad
            numImporteTotal.Value = .TotalImporte
            cboStatus.Text = .Status

            LlenarDetalleDeGrid(txtNoDeLote.Text)

            If dgvDetalleDeTrans.RowCount > 0 Then

                cmdModificarArticulo.Enabled = True
                cmdEliminarArticulo.Enabled = True

            Else

                cmdModificarArticulo.Enabled = False
                cmdEliminarArticulo.Enabled = False

            End If

        End With

    End Sub

    ''' <summary>
    ''' Reloads the grid from TransInventarioDet. The connection is closed before the loop because
    ''' the rows are already held in the DataTable. Dates are formatted back to MM/dd/yyyy so the
    ''' same rows can be saved again through FechaConFormatoMySQL, and the fourth column receives an
    ''' empty string here. If ConectarBD fails, the grid stays empty.
    ''' </summary>
    Private Sub LlenarDetalleDeGrid(ByVal strLoteID As String)

        Dim objDataTable As New DataTable
        Dim objDataRow As DataRow

        dgvDetalleDeTrans.Rows.Clear()

        If objSql.ConectarBD Then

            objDataTable = objSql.ObtenerDatos("Select * From TransInventarioDet Where LoteID = '" & MySqlHelper.EscapeString(Trim(strLoteID)) & "'")
            objSql.CerrarBD()

            For Each objDataRow In objDataTable.Rows
                dgvDetalleDeTrans.Rows.Add(objDataRow("Referencia"), objDataRow("ArticuloID"), objDataRow("Descripcion"), "", objDataRow("AlmacenID"), objDataRow("LocalizacionID"), objDataRow("Cantidad"), objDataRow("UnidadDeMedidaID"), Format(objDataRow("FechaTrans"), "MM/dd/yyyy"), objDataRow("CostoUnitario"), objDataRow("Importe"), objDataRow("StatusPartida"), Format(objDataRow("FechaCreacion"), "MM/dd/yyyy"), objDataRow("TipoDeTransaccion"), objDataRow("SetupID"))
            Next

        End If

    End Sub

    ''' <summary>
    ''' Recomputes both header totals from the Cantidad and Importe cells. The accumulators start at
    ''' zero, so an empty grid sets both totals to 0. Example: quantities 2 and 3.5 with amounts 40
    ''' and 70 give totals of 5.5 and 110. A NumericUpDown raises ArgumentOutOfRangeException if a
    ''' sum falls outside its Minimum and Maximum.
    ''' </summary>
    Private Sub ActualizarTotales()

        Dim dblDatoTemp1 As Double
        Dim dblDatoTemp2 As Double
        Dim intRow As Integer

        For intRow = 0 To dgvDetalleDeTrans.RowCount - 1

            If intRow <= dgvDetalleDeTrans.RowCount - 1 Then

                With dgvDetalleDeTrans.Rows(intRow)

                    dblDatoTemp1 += .Cells("Cantidad").Value
                    dblDatoTemp2 += .Cells("Importe").Value

                End With

            End If

        Next

        numCantidadTotal.Value = dblDatoTemp1
        numImporteTotal.Value = dblDatoTemp2

    End Sub

    ''' <summary>
    ''' Deletes the lot's header row on its own connection. If ConectarBD fails, nothing is deleted
    ''' and no message is shown.
    ''' </summary>
    Private Sub BorrarPlantillaEntradaDeInventario(ByVal strLoteID As String)

        Dim strSQL As String

        strSQL = "Delete From TransInventarioHdr where LoteID = '" & MySqlHelper.EscapeString(Trim(strLoteID)) & "'"

        If objSql.ConectarBD Then

            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()

        End If

    End Sub

    ''' <summary>
    ''' Deletes all detail rows of the lot on a separate connection, outside any transaction shared
    ''' with the header delete.
    ''' </summary>
    Private Sub BorrarDetalleDeEntradaDeInv(ByVal strLoteID As String)

        Dim strSQL As String

        strSQL = "Delete From TransInventarioDet where LoteID = '" & MySqlHelper.EscapeString(Trim(strLoteID)) & "'"

        If objSql.ConectarBD Then

            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()

        End If

    End Sub

    ''' <summary>
    ''' Compares each grid line with ExistenciaActualEnInventario for its article, warehouse and
    ''' location. It stops at the first line whose quantity exceeds the stock and names that line in
    ''' a message. The result starts as True, so an empty grid passes.
    ''' </summary>
    Private Function ExistenciasDeArticulosCorrectas() As Boolean

        Dim intNumDeRenglon As Integer
        Dim strArticuloID As String
        Dim strAlmacenID As String
        Dim strLocalizacionID As String
        Dim dblCantidadARetirar As Double
        Dim dblExistenciaActual As Double

        Dim dblCantidadRedondeada As Double
        Dim dblExistenciaRedondeada As Double

        Dim dblCantidadTruncada As Double
        Dim dblExistenciaTruncada As Double

        ExistenciasDeArticulosCorrectas = True

        For intNumDeRenglon = 0 To dgvDetalleDeTrans.RowCount - 1

            strArticuloID = dgvDetalleDeTrans.Rows(intNumDeRenglon).Cells("ArticuloID").Value
            strAlmacenID = dgvDetalleDeTrans.Rows(intNumDeRenglon).Cells("AlmacenID").Value
            strLocalizacionID = dgvDetalleDeTrans.Rows(intNumDeRenglon).Cells("LocalizacionID").Value
            dblCantidadARetirar = dgvDetalleDeTrans.Rows(intNumDeRenglon).Cells("Cantidad").Value
            dblExistenciaActual = ExistenciaActualEnInventario(strArticuloID, strAlmacenID, strLocalizacionID)

            'Redondear

            dblCantidadRedondeada = Math.Round(dblCantidadARetirar, 2)
            dblExistenciaRedondeada = Math.Round(dblExistenciaActual, 2)

            'Truncar

            dblCantidadTruncada = TruncateDecimal(dblCantidadARetirar, 2)
            dblExistenciaTruncada = TruncateDecimal(dblExistenciaActual, 2)

            ' Runs two tolerance passes. When the pair rounded to two decimals passes, those
            ' values replace the raw ones; the TruncateDecimal pair then does the same and wins
            ' when both pass. The final test uses the last pair that passed, or the raw values if
            ' neither did. Example: quantity 5.004 against stock 5.0 rounds to 5.00 and 5.00 and
            ' passes, and 5.00 > 5.00 is false, so the line is accepted. Quantity 5.01 against 5.0
            ' fails the rounded pair and, if the truncated pair also fails, is rejected on the raw
            ' values.
            If dblCantidadRedondeada <= dblExistenciaRedondeada Then

                dblCantidadARetirar = dblCantidadRedondeada
                dblExistenciaActual = dblExistenciaRedondeada

            End If

            If dblCantidadTruncada <= dblExistenciaTruncada Then

                dblCantidadARetirar = dblCantidadTruncada
                dblExistenciaActual = dblExistenciaTruncada

            End If

            If dblCantidadARetirar > dblExistenciaActual Then

                MessageBox.Show("La cantidad existente en inventarios para el artículo " & Trim(strArticuloID) & " en el almacen " & Trim(strAlmacenID) & " y la localización " & Trim(strLocalizacionID) & " ya es menor a la cantidad a retirar indicada en el lote, revisar ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ExistenciasDeArticulosCorrectas = False
                Exit Function

            End If

        Next

    End Function


#Region "Eventos"

    Private Sub cmdCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Shows two prompts in order. First comes a warning for a lot still Retenido, where any answer
    ''' other than Yes keeps the form open. Then, if changes are pending, the form offers to save
    ''' them. Answering No closes without saving; answering Yes with invalid totals cancels the
    ''' close so they can be corrected.
    ''' </summary>
    Private Sub frmSalidasDeInventario_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Trim(txtNoDeLote.Text) <> "" And Trim(cboStatus.Text) = "Retenido" Then

            If MsgBox("La Salida de Inventario aún no ha sido aplicada, ¿desea cerrar la pantalla?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") <> MsgBoxResult.Yes Then

                e.Cancel = True
                Exit Sub

            End If

        End If

        If blnHayCambiosPedientesDeGrabar Then

            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then

                If DatosValidosDeTransInventarioHdr() Then
                    Call GuardarCambios()
                Else
                    e.Cancel = True
                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' When RegistroAConsultar is set, the lot is loaded exactly as if the user had typed it and
    ''' left the text box. Otherwise the form starts blank with status Retenido.
    ''' </summary>
    Private Sub frmSalidasDeInventario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If RegistroAConsultar <> "" Then

            txtNoDeLote.Text = RegistroAConsultar
            Call txtNoDeLote_Validated(sender, e)

        Else

            cboStatus.Text = "Retenido"
            strUltTranInventarioHdrEncontrada = ""
            txtNoDeLote.Focus()
            blnHayCambiosPedientesDeGrabar = False


        End If

    End Sub


    ''' <summary>
    ''' These change handlers only raise the dirty flag. They also fire when code fills the
    ''' controls, which is why the load and clear paths lower the flag afterwards.
    ''' </summary>
    Private Sub dtpFecha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numCantidadTotal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCantidadTotal.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numImporteTotal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numImporteTotal.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboManejo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Saves only when both totals are non-zero; otherwise DatosValidosDeTransInventarioHdr shows
    ''' its own message.
    ''' </summary>
    Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click
        If DatosValidosDeTransInventarioHdr() Then
            GuardarCambios()
        End If
    End Sub

    ''' <summary>
    ''' Offers to save pending changes before clearing the screen. If the user wants to save but the
    ''' totals are invalid, the new lot is not started, so the edits stay on screen. The flag is
    ''' lowered after clearing because LimpiarPantalla itself raised it.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                If DatosValidosDeTransInventarioHdr() Then
                    GuardarCambios()
                Else
                    Exit Sub
                End If
            End If
        End If

        LimpiarPantalla()

        strUltTranInventarioHdrEncontrada = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
        cmdModificarArticulo.Enabled = False
        cmdEliminarArticulo.Enabled = False

        HabilitarPantalla()
        txtNoDeLote.Focus()
    End Sub

    ''' <summary>
    ''' Opens the lot picker, limited to SA lots, newest first. The save prompt comes after the
    ''' picker closes but before the text box is overwritten, so pending changes are saved under the
    ''' lot still on screen. The returned value is then loaded through txtNoDeLote_Validated, where
    ''' an empty value takes the blank path and clears the screen.
    ''' </summary>
    Private Sub cmdPVNoDeLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVNoDeLote.Click

        Dim frmListaDePV As New frmListaDePV

        frmListaDePV.ConsultaDeSeleccion = "Select  LoteID, Fecha, Status, TotalCantidad, TotalImporte from TransInventarioHdr Where TipoDeLote = 'SA' Order by LoteID Desc"
        frmListaDePV.NombreDeConsulta = "Entradas de Inventario"
        frmListaDePV.ShowDialog()

        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                If DatosValidosDeTransInventarioHdr() Then
                    GuardarCambios()
                Else
                    Exit Sub
                End If
            End If
        End If

        txtNoDeLote.Text = frmListaDePV.ValorDeRetorno
        Call txtNoDeLote_Validated(sender, e)

    End Sub

    ''' <summary>
    ''' Loads the lot typed in the text box. A blank value clears the screen. An existing lot is
    ''' shown and left editable if Retenido, or locked otherwise. An unknown number shows a message
    ''' and restores the last lot number found, without changing the rest of the screen.
    ''' </summary>
    Private Sub txtNoDeLote_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoDeLote.Validated

        Dim transaccion As clsTranssaccionesInventario

        If Trim(txtNoDeLote.Text) = "" Then

            LimpiarPantalla()
            HabilitarPantalla()
            strUltTranInventarioHdrEncontrada = ""
            Exit Sub

        End If

        If ExisteTransInventarioHdr(txtNoDeLote.Text) Then

            transaccion = ObtenerDatosDeTransInventarioHdr(txtNoDeLote.Text)
            MostrarDatosDeTransInventarioHdr(transaccion)
            strUltTranInventarioHdrEncontrada = transaccion.ID
            cmdBorrar.Enabled = True
            ' Lowered after MostrarDatosDeTransInventarioHdr because its control assignments raise
            ' it.
            blnHayCambiosPedientesDeGrabar = False


            If transaccion.Status = "Retenido" Then

                HabilitarPantalla()

            Else

                DesHabilitarPantalla()

            End If

        Else

            MsgBox("Lote de Entrada no existe", MsgBoxStyle.Exclamation, "Aviso")
            txtNoDeLote.Text = ""
            txtNoDeLote.Focus()

            txtNoDeLote.Text = strUltTranInventarioHdrEncontrada

        End If

    End Sub


    ''' <summary>
    ''' Discards unsaved edits by reloading the lot from the database, the same way
    ''' txtNoDeLote_Validated does. If the number is not stored, the screen is cleared instead of
    ''' showing a message.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        Dim transaccion As clsTranssaccionesInventario

        If Trim(txtNoDeLote.Text) = "" Then

            LimpiarPantalla()
            HabilitarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub

        End If

        If ExisteTransInventarioHdr(txtNoDeLote.Text) Then

            transaccion = ObtenerDatosDeTransInventarioHdr(txtNoDeLote.Text)
            MostrarDatosDeTransInventarioHdr(transaccion)
            strUltTranInventarioHdrEncontrada = transaccion.ID
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False


            If transaccion.Status = "Retenido" Then

                HabilitarPantalla()

            Else

                DesHabilitarPantalla()

            End If

        Else

            LimpiarPantalla()
            HabilitarPantalla()

        End If

        txtNoDeLote.Focus()

    End Sub

    ''' <summary>
    ''' strReferencia and strObservaciones live at form level, so the reference and description from
    ''' the last added or edited line prefill the next add.
    ''' </summary>
    Dim strReferencia As String
    Dim strObservaciones As String
    Dim blnEsCaracterPermitido As Boolean

    ''' <summary>
    ''' KeyDown decides whether the key is allowed, using CaracterEsNumero, CaracterEsLetra and
    ''' CaracterEsBackSpace. KeyPress, which follows for character keys, then discards rejected
    ''' keys, and blnEsCaracterPermitido carries the decision between the two events. F3 opens the
    ''' lot picker.
    ''' </summary>
    Private Sub txtNoDeLote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoDeLote.KeyDown

        If e.KeyCode = Keys.F3 Then
            Call cmdPVNoDeLote_Click(sender, e)
        End If

        blnEsCaracterPermitido = True

        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtNoDeLote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoDeLote.KeyPress

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Adds one line from the edit dialog when it returns Aceptar. The line status (Retenida),
    ''' creation date (today), type (Salida) and setup (CSM) are fixed. Both dates are stored as
    ''' MM/dd/yyyy text, the format GrabarDatosDeGrid expects. The description fills both the
    ''' Descripcion column and the fourth column, and the totals are recomputed so the header
    ''' matches the grid.
    ''' </summary>
    Private Sub cmdAgregarArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregarArticulo.Click

        Dim objfrmAgregarEditarSalidaDeInv As New frmAgregarEditarSalidaDeInv
        Dim strArticuloID As String
        Dim strDescripcion As String
        Dim strAlmacen As String
        Dim strLocalizacion As String
        Dim dblCantidad As Double
        Dim strUnidadDeMedida As String
        Dim strFecha As String
        Dim dblCostoUnitario As Double
        Dim dblImporte As Double
        Dim strStatusPartida As String
        Dim strFechaCreacion As String
        Dim strTipoDeTransaccion As String
        Dim strSetupId As String

        objfrmAgregarEditarSalidaDeInv.Text = "Salida de Inventario"

        objfrmAgregarEditarSalidaDeInv.txtReferencia.Text = ""
        objfrmAgregarEditarSalidaDeInv.txtDescripcion.Text = ""

        objfrmAgregarEditarSalidaDeInv.txtReferencia.Enabled = True
        objfrmAgregarEditarSalidaDeInv.txtDescripcion.Enabled = True

        objfrmAgregarEditarSalidaDeInv.txtReferencia.Text = strReferencia
        objfrmAgregarEditarSalidaDeInv.txtDescripcion.Text = strObservaciones

        objfrmAgregarEditarSalidaDeInv.ShowDialog()

        If objfrmAgregarEditarSalidaDeInv.strResultado = "Aceptar" Then

            strReferencia = objfrmAgregarEditarSalidaDeInv.txtReferencia.Text
            strArticuloID = objfrmAgregarEditarSalidaDeInv.txtArticuloID.Text
            strDescripcion = objfrmAgregarEditarSalidaDeInv.txtDescripcion.Text
            strObservaciones = objfrmAgregarEditarSalidaDeInv.txtDescripcion.Text
            strAlmacen = objfrmAgregarEditarSalidaDeInv.txtAlmacen.Text
            strLocalizacion = objfrmAgregarEditarSalidaDeInv.txtLocalizacion.Text
            dblCantidad = objfrmAgregarEditarSalidaDeInv.numCantidad.Value
            strUnidadDeMedida = objfrmAgregarEditarSalidaDeInv.txtUnidadDeMedida.Text
            strFecha = Format(objfrmAgregarEditarSalidaDeInv.dtpFecha.Value, "MM/dd/yyyy")
            dblCostoUnitario = objfrmAgregarEditarSalidaDeInv.numCostoUnitario.Value
            dblImporte = objfrmAgregarEditarSalidaDeInv.numImporte.Value
            strStatusPartida = "Retenida"
            strFechaCreacion = Format(Now, "MM/dd/yyyy")
            strTipoDeTransaccion = "Salida"
            strSetupId = "CSM"

            dgvDetalleDeTrans.Rows.Add(strReferencia, strArticuloID, strDescripcion, strObservaciones, strAlmacen, strLocalizacion, dblCantidad, strUnidadDeMedida, strFecha, dblCostoUnitario, dblImporte, strStatusPartida, strFechaCreacion, strTipoDeTransaccion, strSetupId)

            blnHayCambiosPedientesDeGrabar = True
            cmdModificarArticulo.Enabled = True
            cmdEliminarArticulo.Enabled = True

            ActualizarTotales()

        End If

    End Sub

    ''' <summary>
    ''' Edits the current row through the same dialog. Numeric cells are read as text and converted
    ''' back to Double by Visual Basic's implicit conversion. The FechaTrans text is rearranged to
    ''' yyyy-MM-dd, and that string is converted to the date picker's Date the same way. Reading the
    ''' row overwrites the shared strReferencia, so the next add starts with this row's reference.
    ''' Totals are recomputed even when the dialog is cancelled, which leaves them unchanged.
    ''' </summary>
    Private Sub cmdModificarArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificarArticulo.Click

        Dim strArticuloID As String
        Dim strDescripcion As String
        Dim strAlmacen As String
        Dim strLocalizacion As String
        Dim dblCantidad As Double
        Dim strUnidadDeMedida As String
        Dim strFecha As String
        Dim dblCostoUnitario As Double
        Dim dblImporte As Double

        If dgvDetalleDeTrans.RowCount = 0 Then
            Exit Sub
        End If

        With dgvDetalleDeTrans.CurrentRow

            strReferencia = .Cells("Referencia").Value.ToString
            strArticuloID = .Cells("ArticuloID").Value.ToString
            strDescripcion = .Cells("Descripcion").Value.ToString
            strAlmacen = .Cells("AlmacenID").Value.ToString
            strLocalizacion = .Cells("LocalizacionID").Value.ToString
            dblCantidad = .Cells("Cantidad").Value.ToString
            strUnidadDeMedida = .Cells("UnidadDeMedidaID").Value.ToString
            strFecha = .Cells("FechaTrans").Value.ToString
            dblCostoUnitario = .Cells("CostoUnitario").Value.ToString
            dblImporte = .Cells("Importe").Value.ToString

        End With

        Dim objfrmAgregarEditarSalidaDeInv As New frmAgregarEditarSalidaDeInv
        objfrmAgregarEditarSalidaDeInv.Text = "Editar Artículo"

        objfrmAgregarEditarSalidaDeInv.txtReferencia.Text = strReferencia

        objfrmAgregarEditarSalidaDeInv.txtArticuloID.Text = strArticuloID
        objfrmAgregarEditarSalidaDeInv.lblDescripcionDeArticulo.Text = fnDescripcionDeArticulo(strArticuloID)
        objfrmAgregarEditarSalidaDeInv.txtDescripcion.Text = strDescripcion

        objfrmAgregarEditarSalidaDeInv.txtAlmacen.Text = strAlmacen
        objfrmAgregarEditarSalidaDeInv.lblNombreAlmacen.Text = fnDescripcionDeAlmacen(strAlmacen)
        objfrmAgregarEditarSalidaDeInv.txtLocalizacion.Text = strLocalizacion
        objfrmAgregarEditarSalidaDeInv.lblNombreLocalizacion.Text = fnDescripcionDeLocalizacion(strAlmacen, strLocalizacion)

        objfrmAgregarEditarSalidaDeInv.numCantidad.Value = dblCantidad
        objfrmAgregarEditarSalidaDeInv.txtUnidadDeMedida.Text = strUnidadDeMedida
        objfrmAgregarEditarSalidaDeInv.lblNombreDeUnidadDeMedida.Text = fnDescripcionDeUnidadDeMedida(strUnidadDeMedida)

        objfrmAgregarEditarSalidaDeInv.dtpFecha.Value = FechaConFormatoMySQL(strFecha)
        objfrmAgregarEditarSalidaDeInv.numCostoUnitario.Value = dblCostoUnitario
        objfrmAgregarEditarSalidaDeInv.numImporte.Value = dblImporte

        objfrmAgregarEditarSalidaDeInv.ShowDialog()

        If objfrmAgregarEditarSalidaDeInv.strResultado = "Aceptar" Then

            With dgvDetalleDeTrans.CurrentRow

                .Cells("Referencia").Value = objfrmAgregarEditarSalidaDeInv.txtReferencia.Text
                .Cells("ArticuloID").Value = objfrmAgregarEditarSalidaDeInv.txtArticuloID.Text
                .Cells("Descripcion").Value = objfrmAgregarEditarSalidaDeInv.txtDescripcion.Text
                .Cells("AlmacenID").Value = objfrmAgregarEditarSalidaDeInv.txtAlmacen.Text
                .Cells("LocalizacionID").Value = objfrmAgregarEditarSalidaDeInv.txtLocalizacion.Text
                .Cells("Cantidad").Value = objfrmAgregarEditarSalidaDeInv.numCantidad.Value
                .Cells("UnidadDeMedidaID").Value = objfrmAgregarEditarSalidaDeInv.txtUnidadDeMedida.Text
                .Cells("FechaTrans").Value = Format(objfrmAgregarEditarSalidaDeInv.dtpFecha.Value, "MM/dd/yyyy")
                .Cells("CostoUnitario").Value = objfrmAgregarEditarSalidaDeInv.numCostoUnitario.Value
                .Cells("Importe").Value = objfrmAgregarEditarSalidaDeInv.numImporte.Value

                blnHayCambiosPedientesDeGrabar = True

            End With

        End If

        ActualizarTotales()

    End Sub

    ''' <summary>
    ''' Removes the current row and turns off the line buttons when the grid empties. cmdAplicar is
    ''' only re-evaluated the next time HabilitarPantalla runs.
    ''' </summary>
    Private Sub cmdEliminarArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminarArticulo.Click

        If dgvDetalleDeTrans.RowCount > 0 Then

            dgvDetalleDeTrans.Rows.Remove(dgvDetalleDeTrans.CurrentRow)

            If dgvDetalleDeTrans.RowCount = 0 Then

                cmdModificarArticulo.Enabled = False
                cmdEliminarArticulo.Enabled = False

            End If

            blnHayCambiosPedientesDeGrabar = True
            ActualizarTotales()

        End If

    End Sub

    ''' <summary>
    ''' After confirmation, deletes the lot's header and then its details, each on its own
    ''' connection, and clears the screen. The lot number is not checked against the database
    ''' beforehand.
    ''' </summary>
    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click

        If Trim(txtNoDeLote.Text) <> "" Then

            If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then

                BorrarPlantillaEntradaDeInventario(txtNoDeLote.Text)
                BorrarDetalleDeEntradaDeInv(txtNoDeLote.Text)
                LimpiarPantalla()
                txtNoDeLote.Focus()
                blnHayCambiosPedientesDeGrabar = False
                cmdBorrar.Enabled = False
                strUltTranInventarioHdrEncontrada = ""

            End If

        End If

    End Sub

    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click
        ' The stock check reads the lines on screen, while AplicarSalidaDeInventario receives only
        ' the lot number, so pending changes are saved first.
        If blnHayCambiosPedientesDeGrabar Then
            If DatosValidosDeTransInventarioHdr() Then
                GuardarCambios()
            Else
                Exit Sub
            End If
        End If
        ' The lot is applied only when every line still has enough stock. Afterwards it is
        ' reloaded so the screen shows the stored status, and if that status is no longer
        ' Retenido, DesHabilitarPantalla locks it.
        If ExistenciasDeArticulosCorrectas() Then
            Call AplicarSalidaDeInventario(txtNoDeLote.Text)
            Call txtNoDeLote_Validated(sender, e)
            MsgBox("La Salida de Inventario ha sido aplciada", MsgBoxStyle.Information, "Mensaje")
        End If
    End Sub

    ''' <summary>
    ''' A double-click edits the current line only when cmdModificarArticulo is enabled, so a locked
    ''' lot stays read-only through this path as well.
    ''' </summary>
    Private Sub dgvDetalleDeTrans_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetalleDeTrans.DoubleClick
        If cmdModificarArticulo.Enabled Then
            Call cmdModificarArticulo_Click(sender, e)
        End If
    End Sub

#End Region

End Class
