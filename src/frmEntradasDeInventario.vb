' Windows form for creating, editing, deleting and applying inventory entry lots, each a header
' plus a detail grid of article lines. Typing or picking a lot number runs txtNoDeLote_Validated,
' which loads the header and grid through modTransInventarioHdr and enables editing only while the
' status is "Retenido". The grid is the working copy of the detail. ActualizarTotales recomputes
' the header totals from it, and GuardarCambios writes the header first and then the whole grid
' under the lot number. blnHayCambiosPedientesDeGrabar is the shared dirty flag: edits set it, a
' save or load clears it, and it drives the save prompts in Nuevo, the lot list, Aplicar and
' closing.
Imports MySql.Data.MySqlClient
Public Class frmEntradasDeInventario

    ''' <summary>
    ''' When set to a non-empty lot number before the form loads, the Load handler opens that lot
    ''' directly instead of starting blank.
    ''' </summary>
    Public Property RegistroAConsultar() As String
        Get
            Return strRegistroAConsultar
        End Get
        Set(ByVal value As String)
            strRegistroAConsultar = value
        End Set
    End Property

    Private objConnection As MySqlConnection
    Private strStringDeconeccion As String
    Private strConsultaDeSeleccion As String
    Private objDataView As DataView = New DataView
    ''' <summary>
    ''' Dirty flag set by every editing handler and cleared after a save, load, cancel, new or
    ''' delete; it decides whether the user is asked to save.
    ''' </summary>
    Private blnHayCambiosPedientesDeGrabar As Boolean

    Private objSql As clsConexionABaseDeDatos = New clsConexionABaseDeDatos
    ''' <summary>
    ''' Last lot number that loaded successfully or was created; txtNoDeLote_Validated restores it
    ''' into the text box when the user types a lot that does not exist.
    ''' </summary>
    Private strUltTranInventarioHdrEncontrada As String
    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    Private strRegistroAConsultar As String
    ''' <summary>
    ''' Starts True and is cleared in the constructor when the session user lacks the "405" access
    ''' key; read through blnTienePermiso.
    ''' </summary>
    Private blnpermiso As Boolean = True
    ''' <summary>
    ''' Reference and observations typed in the last accepted add dialog, kept so the next added
    ''' line is prefilled with them.
    ''' </summary>
    Private strReferencia As String
    Private strObservaciones As String
    Private blnEsCaracterPermitido As Boolean


    ''' <summary>
    ''' The access check runs once at construction, so a permission change only takes effect on a
    ''' new instance of the form.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "405") = False Then
            blnpermiso = False
        End If
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Exposes the access result computed in the constructor; the form itself never reads it.
    ''' </summary>
    Public Function blnTienePermiso() As Boolean
        blnTienePermiso = blnpermiso
    End Function

    ''' <summary>
    ''' Rejects the header when either total is zero. The totals come from ActualizarTotales, so a
    ''' lot with no lines, or whose lines all have zero quantity or amount, fails here.
    ''' </summary>
    Private Function DatosValidosDeTransInventarioHdr() As Boolean

        If numCantidadTotal.Value = 0 Or numImporteTotal.Value = 0 Then
            MsgBox("Datos incompletos, revisar", vbOKOnly + vbExclamation, "Aviso")
            DatosValidosDeTransInventarioHdr = False
        Else
            DatosValidosDeTransInventarioHdr = True
        End If

    End Function

    ''' <summary>
    ''' The lot number in the text box decides update or insert. A new lot takes its ID from
    ''' SigNumDeLoteDeTransacciónDeInv and writes it back to the text box before GrabarDatosDeGrid
    ''' runs, because the detail is saved under txtNoDeLote.Text; reversing that order would save
    ''' the lines under an empty lot number.
    ''' </summary>
    Private Sub GuardarCambios()

        Dim objTransInventarioHdr As clsTranssaccionesInventario = LlenarBufferConValoresDeCampos()

        ' The check uses the untrimmed text, while the detail save and load trim it.
        If modTransInventarioHdr.ExisteTransInventarioHdr(Me.txtNoDeLote.Text) Then
            'Actualizar  
            modTransInventarioHdr.ActualizarTransInventarioHdr(objTransInventarioHdr)
        Else
            'Agregar 
            objTransInventarioHdr.ID = modTransInventarioHdr.SigNumDeLoteDeTransacciónDeInv()

            modTransInventarioHdr.AgregarTransInventarioHdr(objTransInventarioHdr)
            txtNoDeLote.Text = objTransInventarioHdr.ID
            strUltTranInventarioHdrEncontrada = objTransInventarioHdr.ID
        End If

        ' The grid is saved as a whole after the header, so deleted lines disappear from the
        ' stored detail and edited lines are replaced.
        GrabarDatosDeGrid()
        MsgBox("Los datos han sido guardados", vbOKOnly + vbInformation, "Mensaje")
        blnHayCambiosPedientesDeGrabar = False

        HabilitarPantalla()

    End Sub

    ''' <summary>
    ''' Copies the grid into a DataTable whose columns take the grid column names, then hands it to
    ''' GrabarDatosDetalleTransaccion with the trimmed lot number.
    ''' </summary>
    Private Sub GrabarDatosDeGrid()

        Dim objTable As DataTable

        ' With no rows nothing is sent, and detail already stored for this lot is deleted.
        If dgvDetalleDeTrans.Rows.Count > 0 Then
            objTable = New DataTable
            For Each column As DataGridViewColumn In dgvDetalleDeTrans.Columns
                objTable.Columns.Add(column.Name)
            Next
            For Each row As DataGridViewRow In dgvDetalleDeTrans.Rows
                ' Values are added by position, so this cell order must match the grid column
                ' order, the same order MostrarDetalleTransaccion fills.
                objTable.Rows.Add(row.Cells("Referencia").Value, _
                                 row.Cells("ArticuloID").Value, _
                                 row.Cells("Descripcion").Value, _
                                 row.Cells("AlmacenID").Value, _
                                 row.Cells("LocalizacionID").Value, _
                                 row.Cells("Cantidad").Value, _
                                 row.Cells("UnidadDeMedidaID").Value, _
                                 row.Cells("FechaTrans").Value, _
                                 row.Cells("CostoUnitario").Value, _
                                 row.Cells("Importe").Value, _
                                 row.Cells("Observaciones").Value, _
                                 row.Cells("StatusPartida").Value, _
                                 row.Cells("FechaCreacion").Value, _
                                 row.Cells("TipoDeTransaccion").Value)
            Next
            modTransInventarioHdr.GrabarDatosDetalleTransaccion(objTable, Trim(txtNoDeLote.Text))
        Else
            BorrarDetalleDeEntradaDeInv(txtNoDeLote.Text)
        End If

    End Sub

    ''' <summary>
    ''' Moves the last four characters first, then the first two, then characters four and five; for
    ''' example, "aa/bb/cccc" becomes "cccc-aa-bb".
    ''' </summary>
    Private Function FechaConFormatoMySQL(ByVal strFecha As String) As String

        FechaConFormatoMySQL = Microsoft.VisualBasic.Right(Trim(strFecha), 4) + "-" + Microsoft.VisualBasic.Left(Trim(strFecha), 2) + "-" + Microsoft.VisualBasic.Mid(Trim(strFecha), 4, 2)


    End Function

    ''' <summary>
    ''' Builds the header object from the screen. TipoTransaccion "EN" is the same value the lot
    ''' list in cmdPVNoDeLote_Click filters on as TipoDeLote.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsTranssaccionesInventario


        LlenarBufferConValoresDeCampos = New clsTranssaccionesInventario

        With LlenarBufferConValoresDeCampos

            ' Empty for a lot not yet saved; GuardarCambios then overwrites ID with the next lot
            ' number.
            .ID = txtNoDeLote.Text
            .TipoTransaccion = "EN"
            .Fecha = dtpFecha.Value
            .Status = cboStatus.Text
            .AlmacenOrigen = ""
            .AlmacenDestino = ""
            .TotalCantidad = numCantidadTotal.Value
            .TotalImporte = numImporteTotal.Value
            .Observaciones = ""
        End With

    End Function

    ''' <summary>
    ''' Resets the form to a new-lot state with status "Retenido"; it does not touch the dirty flag
    ''' or the button states, so callers set those afterwards.
    ''' </summary>
    Private Sub LimpiarPantalla()

        Me.txtNoDeLote.Text = ""
        Me.dtpFecha.Value = Now
        ' Setting the totals raises their ValueChanged handlers, which set the dirty flag; callers
        ' that want a clean state clear it after this call.
        Me.numCantidadTotal.Value = 0
        Me.numImporteTotal.Value = 0
        cboStatus.Text = "Retenido"
        dgvDetalleDeTrans.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Edit state for a "Retenido" or new lot. Aplicar needs at least one detail line. The modify
    ''' and delete line buttons are left as they are, because callers set them from the grid
    ''' contents.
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
    ''' Read-only state for a lot whose status is no longer "Retenido". Nuevo stays enabled so the
    ''' user can still start another lot.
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
    ''' Fills the header fields and reloads the grid from the stored detail. The line buttons are
    ''' then enabled only if the lot has lines.
    ''' </summary>
    Private Sub MostrarDatosDeTransInventarioHdr(ByVal transaccionInventario As clsTranssaccionesInventario)

        With transaccionInventario


            Me.txtNoDeLote.Text = .ID
            Me.dtpFecha.Value = .Fecha
            Me.numCantidadTotal.Value = .TotalCantidad
            Me.numImporteTotal.Value = .TotalImporte
            cboStatus.Text = .Status
            MostrarDetalleTransaccion()

        End With
        If dgvDetalleDeTrans.RowCount > 0 Then
            cmdModificarArticulo.Enabled = True
            cmdEliminarArticulo.Enabled = True
        Else
            cmdModificarArticulo.Enabled = False
            cmdEliminarArticulo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the grid and refills it from ObtenerDetalleDeTransaccion for the trimmed lot number.
    ''' SetupID is loaded into the 15th column, which GrabarDatosDeGrid does not copy back.
    ''' </summary>
    Private Sub MostrarDetalleTransaccion()
        Dim objTable As DataTable
        Dim objRow As DataRow
        dgvDetalleDeTrans.Rows.Clear()
        objTable = modTransInventarioHdr.ObtenerDetalleDeTransaccion(Trim(txtNoDeLote.Text))

        If objTable.Rows.Count > 0 Then
            For Each objRow In objTable.Rows
                dgvDetalleDeTrans.Rows.Add(objRow("Referencia"),
                                           objRow("ArticuloID"),
                                           objRow("Descripcion"),
                                           objRow("AlmacenID"),
                                           objRow("LocalizacionID"),
                                           objRow("Cantidad"),
                                           objRow("UnidadDeMedidaID"),
                                           objRow("FechaTrans"),
                                           objRow("CostoUnitario"),
                                           objRow("Importe"),
                                           objRow("Observaciones"),
                                           objRow("StatusPartida"),
                                           objRow("FechaCreacion"),
                                           objRow("TipoDeTransaccion"),
                                           objRow("SetupID"))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Sums Cantidad and Importe over every grid row and writes the sums to the header totals. For
    ''' example, lines of 2 and 3 units worth 10 and 15 give a quantity total of 5 and an amount
    ''' total of 25.
    ''' </summary>
    Private Sub ActualizarTotales()
        Dim objDGR As DataGridViewRow


        Dim dblCantidad As Double
        Dim dblImporte As Double
        For i = 0 To dgvDetalleDeTrans.RowCount - 1
            If i <= dgvDetalleDeTrans.RowCount - 1 Then
                objDGR = dgvDetalleDeTrans.Rows(i)
                ' Relies on late-bound addition of the cell values; an empty cell makes the sum
                ' fail.
                dblCantidad = dblCantidad + objDGR.Cells("Cantidad").Value
                dblImporte = dblImporte + objDGR.Cells("Importe").Value
                objDGR = Nothing
            End If
        Next

        Me.numCantidadTotal.Value = dblCantidad
        Me.numImporteTotal.Value = dblImporte

    End Sub

    ''' <summary>
    ''' Deletes the header row for the trimmed, escaped lot number. Nothing is deleted when
    ''' ConectarBD returns False.
    ''' </summary>
    Private Sub BorrarPlantillaEntradaDeInventario(ByVal strLoteID As String)
        Dim strSQL As String = "Delete From TransInventarioHdr where LoteID = '" + MySqlHelper.EscapeString(Trim(strLoteID)) + "'"

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Deletes every detail row of the lot, using the same connect, execute and close pattern as
    ''' the header delete.
    ''' </summary>
    Private Sub BorrarDetalleDeEntradaDeInv(ByVal strLoteID As String)
        Dim strSQL As String = "Delete From TransInventarioDet where LoteID = '" + MySqlHelper.EscapeString(Trim(strLoteID)) + "'"

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Sends each grid line's unit cost as the article's new cost, in grid order, so when an
    ''' article appears twice the later line's cost is sent last.
    ''' </summary>
    Private Sub AjustarNuevosCostosDeArticulos()
        Dim objDGR As DataGridViewRow
        For i = 0 To dgvDetalleDeTrans.RowCount - 1
            If i <= dgvDetalleDeTrans.RowCount - 1 Then
                objDGR = dgvDetalleDeTrans.Rows(i)
                ActualizarCostoDeArticulo(objDGR.Cells("ArticuloID").Value, objDGR.Cells("CostoUnitario").Value)
                objDGR = Nothing
            End If
        Next

    End Sub

    ''' <summary>
    ''' Str formats the cost with a period as the decimal separator whatever the regional setting,
    ''' so the SQL literal stays valid; positive numbers get a leading space, which is harmless
    ''' inside the call.
    ''' </summary>
    Private Sub ActualizarCostoDeArticulo(ByVal strArticuloID As String, ByVal dblCosto As Double)

        Dim strSQL As String = "Call spActualizarCostoDeArticuloPorEntrada('" + MySqlHelper.EscapeString(Trim(strArticuloID)) + "'," + Str(dblCosto) + ")"

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL)
            objSql.CerrarBD()
        End If

    End Sub

    Private Sub cmdCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Two checks run in order. First, a loaded lot still "Retenido" needs confirmation, or the
    ''' close is cancelled. Then, pending changes can be saved. This save path skips the total
    ''' validation that Nuevo and the lot list apply.
    ''' </summary>
    Private Sub frmEntradasDeInventario_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Trim(txtNoDeLote.Text) <> "" And Trim(cboStatus.Text) = "Retenido" Then
            If MsgBox("El lote de Entrada aún no ha sido aplicado, ¿desea cerrar la pantalla?", vbYesNo + vbQuestion, "Mensaje") <> MsgBoxResult.Yes Then
                e.Cancel = True
                Return
            End If
        End If

        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbYesNo + vbQuestion, "Mensaje") = MsgBoxResult.Yes Then
                GuardarCambios()

            End If
        End If


    End Sub

    ''' <summary>
    ''' RegistroAConsultar set by the caller loads that lot through the same path as typing it.
    ''' Otherwise the form starts blank with no last-found lot.
    ''' </summary>
    Private Sub frmEntradasDeInventario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If RegistroAConsultar <> "" Then
            txtNoDeLote.Text = RegistroAConsultar
            txtNoDeLote_Validated(sender, e)
        Else
            cboStatus.Text = "Retenido"
            strUltTranInventarioHdrEncontrada = ""
            txtNoDeLote.Focus()
            strReferencia = ""
            strObservaciones = ""
            blnHayCambiosPedientesDeGrabar = False
        End If

    End Sub

    ''' <summary>
    ''' Each of these handlers only marks unsaved changes; they also fire when code sets the values,
    ''' for example while loading a lot.
    ''' </summary>
    Private Sub dtpFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.ValueChanged

        blnHayCambiosPedientesDeGrabar = True

    End Sub

    Private Sub numCantidadTotal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCantidadTotal.ValueChanged

        blnHayCambiosPedientesDeGrabar = True

    End Sub

    Private Sub numImporteTotal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImporteTotal.ValueChanged

        blnHayCambiosPedientesDeGrabar = True

    End Sub

    Private Sub cboManejo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        blnHayCambiosPedientesDeGrabar = True

    End Sub

    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged

        blnHayCambiosPedientesDeGrabar = True

    End Sub

    ''' <summary>
    ''' Saves without DatosValidosDeTransInventarioHdr, so zero totals can be stored from this
    ''' button.
    ''' </summary>
    Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click

        GuardarCambios()

    End Sub

    ''' <summary>
    ''' Offers to save first. If the user agrees but the totals are invalid, the whole action stops
    ''' and the current lot stays on screen.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbYesNo + vbQuestion, "Mensaje") = MsgBoxResult.Yes Then
                If Not DatosValidosDeTransInventarioHdr() Then
                    Return
                End If
                GuardarCambios()
            End If
        End If

        LimpiarPantalla()
        strUltTranInventarioHdrEncontrada = ""
        cmdBorrar.Enabled = False
        ' Cleared after LimpiarPantalla because resetting the totals and date sets the flag again.
        blnHayCambiosPedientesDeGrabar = False
        cmdModificarArticulo.Enabled = False
        cmdEliminarArticulo.Enabled = False
        HabilitarPantalla()
        txtNoDeLote.Focus()

    End Sub

    ''' <summary>
    ''' Shows the lot list first and only then asks about pending changes, so the lot being left is
    ''' what gets saved. The returned value is loaded through txtNoDeLote_Validated, and an empty
    ''' return clears the screen.
    ''' </summary>
    Private Sub cmdPVNoDeLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVNoDeLote.Click
        Dim fmr As frmListaDePV = New frmListaDePV

        fmr.ConsultaDeSeleccion = "Select  LoteID, Fecha, Status, TotalCantidad, TotalImporte " +
                                  "from TransInventarioHdr Where TipoDeLote = 'EN' Order by LoteID Desc"
        fmr.NombreDeConsulta = "Entradas de Inventario"
        fmr.ShowDialog()
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbYesNo + vbQuestion, "Mensaje") = MsgBoxResult.Yes Then
                If Not DatosValidosDeTransInventarioHdr() Then
                    Return
                End If
                GuardarCambios()
            End If
        End If
        txtNoDeLote.Text = fmr.ValorDeRetorno
        txtNoDeLote_Validated(sender, e)

    End Sub

    ''' <summary>
    ''' Central load path. Blank text gives a new-lot screen. An existing lot is shown and enabled
    ''' only while "Retenido". An unknown number shows a message and puts the last good lot number
    ''' back into the box without reloading its data.
    ''' </summary>
    Private Sub txtNoDeLote_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoDeLote.Validated

        Dim transaccionInventario As clsTranssaccionesInventario

        If Trim(txtNoDeLote.Text) = "" Then
            LimpiarPantalla()
            HabilitarPantalla()
            strUltTranInventarioHdrEncontrada = ""
            Exit Sub
        End If

        If modTransInventarioHdr.ExisteTransInventarioHdr(txtNoDeLote.Text) Then

            transaccionInventario = modTransInventarioHdr.ObtenerDatosDeTransInventarioHdr(txtNoDeLote.Text)
            MostrarDatosDeTransInventarioHdr(transaccionInventario)
            strUltTranInventarioHdrEncontrada = transaccionInventario.ID
            cmdBorrar.Enabled = True
            ' Cleared after MostrarDatosDeTransInventarioHdr because filling the fields raised the
            ' ValueChanged handlers that set it.
            blnHayCambiosPedientesDeGrabar = False
            If transaccionInventario.Status = "Retenido" Then
                HabilitarPantalla()
            Else
                DesHabilitarPantalla()
            End If

        Else
            MsgBox("Lote de Entrada no existe", vbOKOnly + vbExclamation, "Aviso")
            ' Setting Text in code does not raise Validated again, so restoring the previous
            ' number leaves the screen as it was.
            txtNoDeLote.Text = ""
            txtNoDeLote.Focus()
            txtNoDeLote.Text = strUltTranInventarioHdrEncontrada
        End If


    End Sub

    ''' <summary>
    ''' Discards unsaved edits by reloading the stored lot, or resets to a blank lot when the number
    ''' is empty or not stored.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        If Trim(txtNoDeLote.Text) = "" Then
            LimpiarPantalla()
            HabilitarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If

        If modTransInventarioHdr.ExisteTransInventarioHdr(txtNoDeLote.Text) Then

            Dim transaccionInventario As clsTranssaccionesInventario = modTransInventarioHdr.ObtenerDatosDeTransInventarioHdr(txtNoDeLote.Text)

            MostrarDatosDeTransInventarioHdr(transaccionInventario)
            strUltTranInventarioHdrEncontrada = transaccionInventario.ID
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
            If transaccionInventario.Status = "Retenido" Then
                HabilitarPantalla()
            Else
                DesHabilitarPantalla()
            End If

        Else
            ' Unlike the empty-text branch above, this path leaves the dirty flag as
            ' LimpiarPantalla left it.
            LimpiarPantalla()
            HabilitarPantalla()
        End If

        txtNoDeLote.Focus()

    End Sub

    ''' <summary>
    ''' Works with txtNoDeLote_KeyPress: KeyDown fires first and records whether the key is a digit,
    ''' letter or backspace, and KeyPress then suppresses any other character.
    ''' </summary>
    Private Sub txtNoDeLote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoDeLote.KeyDown
        'Mandar llamar la lista de PV si la tecla presionada fue la tecla F3
        'Que esta configurada como el "hotkey" para dicha operacion
        If e.KeyCode = Keys.F3 Then
            cmdPVNoDeLote_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And _
            Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And _
        Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
        
    End Sub

    ''' <summary>
    ''' Marking the event handled keeps the character out of the text box, using the flag computed
    ''' in KeyDown.
    ''' </summary>
    Private Sub txtNoDeLote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoDeLote.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
        
    End Sub

    ''' <summary>
    ''' Opens the line dialog prefilled with the last reference and observations. Only an "Aceptar"
    ''' result adds a line, marks changes and recomputes the totals.
    ''' </summary>
    Private Sub cmdAgregarArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregarArticulo.Click
        Dim strArticuloID As String
        Dim strDescripcionDeArticulo As String
        Dim strAlmacenID As String
        Dim strLocalizacionID As String
        Dim dblCantidad As Double
        Dim strUnidadDeMedidaID As String
        Dim strFechaTrans As String
        Dim dblCostoUnitario As Double
        Dim dblImporte As Double
        Dim strStatusPartida As String
        Dim strFechaCreacion As String
        Dim strTipoDeTransaccion As String
        Dim strSetupID As String

        Dim fmr As frmAgregarEditarEntradaDeInv

        fmr = New frmAgregarEditarEntradaDeInv

        fmr.txtReferencia.Text = strReferencia
        fmr.txtDescripcion.Text = strObservaciones
        fmr.ShowDialog()

        If fmr.strResultado = "Aceptar" Then
            strReferencia = fmr.txtReferencia.Text
            strArticuloID = fmr.txtArticuloID.Text
            strDescripcionDeArticulo = fmr.lblDescripcionDeArticulo.Text
            strObservaciones = fmr.txtDescripcion.Text
            strAlmacenID = fmr.txtAlmacen.Text
            strLocalizacionID = fmr.txtLocalizacion.Text
            dblCantidad = fmr.numCantidad.Value
            strUnidadDeMedidaID = fmr.txtUnidadDeMedida.Text
            ' The dialog date becomes "dd/MM/yyyy" text in the grid; the Format call with an empty
            ' style returns that string unchanged.
            strFechaTrans = Format(fmr.dtpFecha.Value.ToString("dd/MM/yyyy"), "")
            dblCostoUnitario = fmr.numCostoUnitario.Value
            dblImporte = fmr.numImporte.Value
            ' Fixed values for a new line: status "Retenida", type "Entrada" and SetupID "CSM".
            strStatusPartida = "Retenida"
            strFechaCreacion = Now.ToString("dd/MM/yyyy")
            strTipoDeTransaccion = "Entrada"
            strSetupID = "CSM"

            dgvDetalleDeTrans.Rows.Add(strReferencia, _
                                       strArticuloID, _
                                       strDescripcionDeArticulo, _
                                       strAlmacenID, _
                                       strLocalizacionID, _
                                       dblCantidad, _
                                       strUnidadDeMedidaID, _
                                       strFechaTrans, _
                                       dblCostoUnitario, _
                                       dblImporte, _
                                       strObservaciones, _
                                       strStatusPartida, _
                                       strFechaCreacion, _
                                       strTipoDeTransaccion, _
                                       strSetupID)

            blnHayCambiosPedientesDeGrabar = True
            cmdModificarArticulo.Enabled = True
            cmdEliminarArticulo.Enabled = True
            ActualizarTotales()
        End If
        
    End Sub

    ''' <summary>
    ''' Edits the current grid line. The local strReferencia hides the field of the same name, so
    ''' editing a line does not change the reference offered for the next added line.
    ''' </summary>
    Private Sub cmdModificarArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificarArticulo.Click
        Dim strReferencia As String
        Dim strArticuloID As String
        Dim strDescripcionDeArticulo As String
        Dim strAlmacenID As String
        Dim strLocalizacionID As String
        Dim dblCantidad As Double
        Dim strUnidadDeMedidaID As String
        Dim strFechaTrans As String
        Dim dblCostoUnitario As Double
        Dim dblImporte As Double
        Dim fmr As frmAgregarEditarEntradaDeInv
        Dim objDGR As DataGridViewRow

        ' Guards against an empty grid; CurrentRow would be Nothing and the reads below would
        ' fail.
        If dgvDetalleDeTrans.RowCount = 0 Then Return

        objDGR = dgvDetalleDeTrans.CurrentRow
        strReferencia = objDGR.Cells("Referencia").Value.ToString
        strArticuloID = objDGR.Cells("ArticuloID").Value.ToString
        strDescripcionDeArticulo = objDGR.Cells("Descripcion").Value.ToString
        strAlmacenID = objDGR.Cells("AlmacenID").Value.ToString
        strLocalizacionID = objDGR.Cells("LocalizacionID").Value.ToString
        dblCantidad = CDbl(objDGR.Cells("Cantidad").Value.ToString)
        strUnidadDeMedidaID = objDGR.Cells("UnidadDeMedidaID").Value.ToString

        strFechaTrans = objDGR.Cells("FechaTrans").Value.ToString

        dblCostoUnitario = CDbl(objDGR.Cells("CostoUnitario").Value.ToString)
        dblImporte = CDbl(objDGR.Cells("Importe").Value.ToString)

        fmr = New frmAgregarEditarEntradaDeInv
        fmr.Text = "Editar Artículo"

        fmr.txtReferencia.Text = strReferencia
        fmr.txtArticuloID.Text = strArticuloID
        ' Description labels are looked up again from the stored IDs, while the editable
        ' description comes from the grid cell.
        fmr.lblDescripcionDeArticulo.Text = modArticulos.fnDescripcionDeArticulo(strArticuloID)
        fmr.txtDescripcion.Text = strDescripcionDeArticulo
        fmr.txtAlmacen.Text = strAlmacenID
        fmr.lblNombreAlmacen.Text = modAlmacen.fnDescripcionDeAlmacen(strAlmacenID)
        fmr.txtLocalizacion.Text = strLocalizacionID
        fmr.lblNombreLocalizacion.Text = modLocalizaciones.fnDescripcionDeLocalizacion(strAlmacenID, strLocalizacionID)
        fmr.numCantidad.Value = dblCantidad
        fmr.txtUnidadDeMedida.Text = strUnidadDeMedidaID
        fmr.lblNombreDeUnidadDeMedida.Text = modInventarios.fnDescripcionDeUnidadDeMedida(strUnidadDeMedidaID)
        ' FechaTrans is "dd/MM/yyyy" text for lines added here, or the Date of a loaded line;
        ' CDate reads both with the regional setting, as GrabarDatosDetalleTransaccion does.
        fmr.dtpFecha.Value = CDate(strFechaTrans)
        fmr.numCostoUnitario.Value = dblCostoUnitario
        fmr.numImporte.Value = dblImporte
        fmr.ShowDialog()

        If fmr.strResultado = "Aceptar" Then
            objDGR = dgvDetalleDeTrans.CurrentRow

            objDGR.Cells("Referencia").Value = fmr.txtReferencia.Text
            objDGR.Cells("ArticuloID").Value = fmr.txtArticuloID.Text
            objDGR.Cells("Descripcion").Value = fmr.txtDescripcion.Text
            objDGR.Cells("AlmacenID").Value = fmr.txtAlmacen.Text
            objDGR.Cells("LocalizacionID").Value = fmr.txtLocalizacion.Text
            objDGR.Cells("Cantidad").Value = fmr.numCantidad.Value
            objDGR.Cells("UnidadDeMedidaID").Value = fmr.txtUnidadDeMedida.Text
            ' Stored as "dd/MM/yyyy" text, as cmdAgregarArticulo_Click stores it.
            objDGR.Cells("FechaTrans").Value = Format(fmr.dtpFecha.Value, "dd/MM/yyyy")
            objDGR.Cells("CostoUnitario").Value = fmr.numCostoUnitario.Value
            objDGR.Cells("Importe").Value = fmr.numImporte.Value
            blnHayCambiosPedientesDeGrabar = True
        End If
        
        ' Runs even when the dialog is cancelled; the totals are then recomputed from unchanged
        ' lines.
        ActualizarTotales()

    End Sub

    ''' <summary>
    ''' Removes the current line. The line buttons are disabled once the grid is empty, and the
    ''' totals are recomputed, which can bring them to zero.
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
    ''' After confirmation, deletes the stored header, then the detail, then clears the screen.
    ''' Button states other than Borrar are not reset here.
    ''' </summary>
    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click
        If Trim(txtNoDeLote.Text) <> "" Then
            If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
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

    ''' <summary>
    ''' The cost question is asked before anything runs. Pending changes are saved first so the
    ''' application uses the stored lot, then the lot is applied, then costs are optionally copied
    ''' from the grid lines, and finally the lot is reloaded so the status and buttons reflect the
    ''' stored result.
    ''' </summary>
    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click
        Dim intResultado As Integer

        intResultado = MsgBox("¿Actualizar Costo de Entrada como Costo Actual de Articulos?", vbQuestion + vbYesNo, "Mensaje")

        'Primero aplicar los datos a inventarios
        If blnHayCambiosPedientesDeGrabar Then
            GuardarCambios()
        End If

        modInventarios.AplicarEntradaDeInventario(txtNoDeLote.Text)

        'Luego actualizar los costos de articulos
        If intResultado = vbYes Then
            AjustarNuevosCostosDeArticulos()
        End If

        txtNoDeLote_Validated(sender, e)

    End Sub

    ''' <summary>
    ''' Double-clicking a line edits it only when the modify button is enabled, which excludes
    ''' read-only lots and empty grids.
    ''' </summary>
    Private Sub dgvDetalleDeTrans_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetalleDeTrans.DoubleClick
        If cmdModificarArticulo.Enabled Then
            cmdModificarArticulo_Click(sender, e)
        End If
    End Sub
End Class
