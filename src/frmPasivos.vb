''' <summary>
''' Maintains supplier liabilities: a header with supplier, dates, reference and amounts, a grid of
''' item lines, and the payments already applied to it. A number typed or picked in txtNoDePasivo is
''' loaded through txtNoDePasivo_Validated. That handler fills the screen from the stored header and
''' lines, then enables controls by status, either "En Captura" (editable) or "Registrada" (locked).
''' Lines are added and edited in a separate dialog, and each change recomputes the amounts in
''' ActualizarTotales. Saving runs DatosValidosDePasivo and then GuardarCambios, which writes the
''' header before the grid lines under that number. Most change handlers raise
''' blnHayCambiosPedientesDeGrabar, which drives the save prompts on New, Register and closing.
''' </summary>
Public Class frmPasivos
    ''' <summary>
    ''' Raised by nearly every change handler and cleared after a load, save, clear or delete. It
    ''' decides whether cmdNuevo_Click, cmdRegistrar_Click and the Closing handler save first or ask
    ''' to save.
    ''' </summary>
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    Dim blnEsNumero As Boolean
    Dim blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Last liability number loaded successfully. txtNoDePasivo_Validated puts it back when the
    ''' user types a number that does not exist.
    ''' </summary>
    Dim strUltimoPasivoEncontrado As String
    ''' <summary>
    ''' Last supplier key accepted. txtProveedorID_Validated restores it when an unknown key is
    ''' typed.
    ''' </summary>
    Dim strUltimoProveedorEncontrado As String
    Dim strValorRetorno As String
    ''' <summary>
    ''' Starts True and is cleared only by the constructor's access check.
    ''' </summary>
    Dim blnpermiso As Boolean = True
    Dim strRegistroAConsultar As String
    Dim objOpciones As clsOpciones
    ''' <summary>
    ''' Shared by every KeyDown/KeyPress pair on this form. KeyDown decides whether the key is
    ''' allowed, and the KeyPress that follows for the same key reads this field to suppress the
    ''' character.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean
    Dim objSql As New clsConexionABaseDeDatos

    ''' <summary>
    ''' Set by the caller before the form is shown. frmPasivos_Load then opens that liability
    ''' instead of an empty screen.
    ''' </summary>
    Property RegistroAConsultar() As String
        Get
            RegistroAConsultar = strRegistroAConsultar
        End Get
        Set(ByVal Value As String)
            strRegistroAConsultar = Value
        End Set
    End Property

    ''' <summary>
    ''' Reports the result of the access check made in the constructor. The form does not refuse to
    ''' open by itself, so callers check this first, the same way this form checks
    ''' frmPagosAProveedores and frmEntradasDeInventario.
    ''' </summary>
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

    Property ValordeRetorno() As String
        Get
            ValordeRetorno = strValorRetorno
        End Get
        Set(ByVal Value As String)
            strValorRetorno = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Checks the session user's access right. The result is only recorded, for blnTienePermiso
        ' to report.
        If UsuarioTieneAccesoA(strUsuarioDeSesion, "702") = False Then
            blnpermiso = False
        End If
    End Sub

    Private Function DatosValidosDePasivo() As Boolean

        ' Or evaluates every condition, so all five text conversions run even when the supplier is
        ' already blank. A zero tax amount also rejects the record: with a subtotal of 100.00 and
        ' a tax rate of 0, numImpuesto is 0.00 and the save is refused.
        If Trim(txtProveedorID.Text) = "" Or Trim(txtReferencia.Text) = "" Or CDec(numSubTotal.Text) = 0 _
            Or CDec(numTotal.Text) = 0 Or CDec(numImpuesto.Text) = 0 Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Aviso")
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Inserts the header under the next liability number when the number on screen does not exist
    ''' yet, and updates it otherwise. It does not call DatosValidosDePasivo; its callers
    ''' (cmdNuevo_Click, cmdGuardar_Click, cmdRegistrar_Click and the Closing prompt) call it first.
    ''' </summary>
    Public Sub GuardarCambios()
        Dim objPasivo As clsPasivo

        objPasivo = LlenarBufferConValoresDeCampos()
        ' The number on screen decides between update and insert. An empty or unknown number takes
        ' the insert branch.
        If ExistePasivoHdr(objPasivo.NoPAsivo) = True Then
            ActualizarPasivoHdr(objPasivo)
            GuardarCambiosDetalle()
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
        Else
            ' A new record always takes the next number from modCxP, ignoring whatever was typed
            ' in txtNoDePasivo.
            objPasivo.NoPAsivo = modCxP.SigNumDeLoteDePasivo()
            AgregarPasivoHdr(objPasivo)
            ' Written back before GuardarCambiosDetalle, because that method reads txtNoDePasivo
            ' to know which header the lines belong to.
            txtNoDePasivo.Text = objPasivo.NoPAsivo
            GuardarCambiosDetalle()
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
        End If
        ' Reloaded so the grid's lines carry the numbers they were stored under, and a later save
        ' rewrites them instead of adding them again.
        MostrarDetalleDeGridPasivo()
        HabilitarPantalla("En Captura")
    End Sub

    Private Sub GuardarCambiosDetalle()
        Dim dtCambios As DataTable
        Dim objColumn As DataGridViewColumn
        Dim objRowAgregar As DataGridViewRow


        ' With an empty grid, GrabarDatosDeGridPasivo is not called at all.
        If dgvDetalleDeTrans.RowCount > 0 Then
            dtCambios = New DataTable

            ' The DataTable columns are named and ordered after the grid columns. The positional
            ' Rows.Add below relies on the grid keeping that same column order.
            For Each objColumn In dgvDetalleDeTrans.Columns
                dtCambios.Columns.Add(objColumn.Name)
            Next
            For Each objRowAgregar In dgvDetalleDeTrans.Rows()
                ' Each cell is converted by type. Rows added in cmdAgregarPartida carry an empty
                ' NoFactura and an IDTransaccion of 0, while reloaded rows carry their stored
                ' values.
                dtCambios.Rows.Add(objRowAgregar.Cells("NoFactura").Value.ToString,
                                   CInt(objRowAgregar.Cells("IDTransaccion").Value),
                                   objRowAgregar.Cells("ArticuloID").Value.ToString,
                                   objRowAgregar.Cells("Descripcion").Value.ToString,
                                   objRowAgregar.Cells("AlmacenID").Value.ToString,
                                   objRowAgregar.Cells("LocalizacionID").Value.ToString,
                                   CDec(objRowAgregar.Cells("Cantidad").Value),
                                   objRowAgregar.Cells("UnidaddeMedida").Value.ToString,
                                   CDec(objRowAgregar.Cells("PrecioUnitario").Value),
                                   CDec(objRowAgregar.Cells("Importe").Value))
            Next
            GrabarDatosDeGridPasivo(dtCambios, Trim(txtNoDePasivo.Text))
        End If
    End Sub

    ''' <summary>
    ''' Copies the screen into a clsPasivo for ExistePasivoHdr, AgregarPasivoHdr and
    ''' ActualizarPasivoHdr. Amounts go through Val, so text that does not start with a number
    ''' becomes 0 instead of raising an error; for example "12.50" gives 12.5 and "" gives 0.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsPasivo
        Dim objPasivo As New clsPasivo

        objPasivo.NoPAsivo = txtNoDePasivo.Text
        objPasivo.Status = cboStatus.Text
        objPasivo.ProveedorID = txtProveedorID.Text
        objPasivo.FechaPasivo = dtpFecha.Value
        objPasivo.FechaVencimiento = dtpVencimiento.Value
        objPasivo.Referencia = txtReferencia.Text
        objPasivo.Comentarios = txtComentarios.Text
        objPasivo.DiasCredito = CInt(numDiasDeCredito.Value)
        ' Val returns a Double, and CDec turns it into the Decimal the buffer holds.
        objPasivo.PctjeDescuento = CDec(Val(numDescuento.Text))
        objPasivo.ImporteDescuento = CDec(Val(lblImporteDeDesc.Text))
        objPasivo.SubTotalConDesc = CDec(Val(numSubtotalConDescto.Text))
        objPasivo.SubTotal = CDec(Val(numSubTotal.Text))
        objPasivo.Impuesto = CDec(Val(numImpuesto.Text))
        objPasivo.PctjeImpuesto = CDec(Val(numPctjeImpuesto.Text))
        objPasivo.Total = CDec(Val(numTotal.Text))
        objPasivo.TotalPagos = CDec(Val(numTotalDePagos.Text))
        objPasivo.Saldo = CDec(Val(numSaldo.Text))

        Return objPasivo
    End Function

    ''' <summary>
    ''' Fills every header control from a stored record, then reloads the lines. Setting these
    ''' controls fires their change handlers, which is why txtNoDePasivo_Validated and
    ''' cmdCancelar_Click clear the pending-changes flag only after this call.
    ''' </summary>
    Private Sub MostrarDatosDePasivo(pasivo As clsPasivo)

        With pasivo
            txtNoDePasivo.Text = .NoPAsivo
            dtpFecha.Value = .FechaPasivo
            dtpVencimiento.Value = .FechaVencimiento
            ' If the value changes, numDiasDeCredito_ValueChanged fires and sets dtpVencimiento to
            ' dtpFecha plus this many days.
            numDiasDeCredito.Value = CDec(.DiasCredito)
            txtProveedorID.Text = .ProveedorID
            lblNombreDeCliente.Text = ObtenerNombreProveedor(Trim(.ProveedorID))
            ' This fires numDesc_ValueChanged, which may recompute amounts from the grid as it
            ' stands before the reload. The stored amounts written below then replace those
            ' results on screen.
            numDesc.Value = .PctjeDescuento
            txtComentarios.Text = .Comentarios
            cboStatus.Text = .Status
            txtLoteSalida.Text = .LoteRecepcion
            txtReferencia.Text = .Referencia
            ' "#######0.00" always shows two decimals and at least one integer digit, so 5 shows
            ' as "5.00" and 0.5 as "0.50".
            numSubTotal.Text = Format(.SubTotal, "#######0.00")
            numDescuento.Text = Format(.PctjeDescuento, "#######0.00")
            lblImporteDeDesc.Text = Format(.ImporteDescuento, "#######0.00")
            numSubtotalConDescto.Text = Format(.SubTotalConDesc, "#######0.00")
            numPctjeImpuesto.Text = Format(.PctjeImpuesto, "#######0.00")
            numImpuesto.Text = Format(.Impuesto, "#######0.00")
            numTotal.Text = Format(.Total, "#######0.00")
            numTotalDePagos.Text = Format(.TotalPagos, "#######0.00")
            numSaldo.Text = Format(.Saldo, "#######0.00")
            MostrarDetalleDeGridPasivo()
            If dgvDetalleDeTrans.RowCount > 0 Then
                cmdModificarPartida.Enabled = True
                cmdEliminarPartida.Enabled = True
            Else
                cmdModificarPartida.Enabled = False
                cmdEliminarPartida.Enabled = False
            End If

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the line grid from the database for the number in txtNoDePasivo. Rows are added by
    ''' position, so the stored NoPasivo lands in the grid's first column, the one
    ''' GuardarCambiosDetalle and cmdEliminarPartida_Click read as NoFactura.
    ''' </summary>
    Public Sub MostrarDetalleDeGridPasivo()
        Dim dtPasivo As DataTable
        Dim objFaturaDetalleRow As DataRow

        dtPasivo = ObtenerDetalleDeGridPasivo(Trim(txtNoDePasivo.Text))
        ' Cleared first, so a number with no lines leaves the grid empty rather than showing the
        ' previous record's lines.
        dgvDetalleDeTrans.Rows.Clear()
        If dtPasivo.Rows.Count > 0 Then
            For Each objFaturaDetalleRow In dtPasivo.Rows
                dgvDetalleDeTrans.Rows.Add(objFaturaDetalleRow("NoPasivo"),
                                            objFaturaDetalleRow("IDTransaccion"),
                                            objFaturaDetalleRow("ArticuloID"),
                                            objFaturaDetalleRow("Descripcion"),
                                            objFaturaDetalleRow("AlmacenID"),
                                            objFaturaDetalleRow("LocalizacionID"),
                                            objFaturaDetalleRow("Cantidad"),
                                            objFaturaDetalleRow("UnidadMedidaID"),
                                            objFaturaDetalleRow("PrecioUnitario"),
                                            objFaturaDetalleRow("Importe"))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns True when a shortage is found, so True means the stock check failed. A message is
    ''' shown for each article found short.
    ''' </summary>
    Private Function ValidarExistencia() As Boolean
        Dim objRow As DataGridViewRow
        Dim strAlmacenID As String
        Dim strLocalizacionID As String
        Dim strArticuloID As String
        Dim dblExistencia As Double
        Dim blnHayDeficit As Boolean = False

        For Each objRow In dgvDetalleDeTrans.Rows
            If Trim(CType(dgvDetalleDeTrans.CurrentRow.Cells("ArticuloID").Value, String)) <> "" Then
                strAlmacenID = CType(dgvDetalleDeTrans.CurrentRow.Cells("AlmacenID").Value, String)
                strLocalizacionID = CType(dgvDetalleDeTrans.CurrentRow.Cells("LocalizacionID").Value, String)
                strArticuloID = CType(dgvDetalleDeTrans.CurrentRow.Cells("ArticuloID").Value, String)
                ' Current stock for that warehouse, location and article comes from modInventarios
                ' and is compared against the line's Cantidad.
                dblExistencia = CDbl(modInventarios.ConsultarExistencia(strAlmacenID, strLocalizacionID, strArticuloID))
                If dgvDetalleDeTrans.CurrentRow.Cells("Cantidad").Value > dblExistencia Then
                    blnHayDeficit = True
                    MessageBox.Show("Hay existencia insuficiente del articulo.. " & strArticuloID, "Mensaje - sistema", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Next

        Return blnHayDeficit

    End Function

    ''' <summary>
    ''' Sums Importe over the grid lines and derives the other amounts from that sum, the discount
    ''' percent and the tax rate. For lines of 100 and 50 with a 10% discount and a 16% rate:
    ''' subtotal 150.00, discount 15.00, discounted subtotal 135.00, tax 21.60, total 150 + 21.60 -
    ''' 15 = 156.60, and balance 156.60 minus payments.
    ''' </summary>
    Private Sub ActualizarTotales()
        Dim dblCantidad As Double
        Dim dblImporte As Double
        Dim dblImporteDeDesc As Double = 0.0
        Dim objRow As DataGridViewRow
        Dim i As Integer
        For i = 0 To dgvDetalleDeTrans.RowCount - 1
            If i <= dgvDetalleDeTrans.RowCount - 1 Then
                objRow = dgvDetalleDeTrans.Rows(i)
                ' Cell values are Object, so they are added with late-bound conversion. Cantidad
                ' is summed but the result is not written anywhere.
                dblCantidad += objRow.Cells("Cantidad").Value
                dblImporte += objRow.Cells("Importe").Value
                objRow = Nothing
            End If
        Next
        ' With a zero discount, dblImporteDeDesc stays 0 and the label keeps its current text.
        ' numDesc_ValueChanged sets that label itself afterwards.
        If numDesc.Value > 0 Then
            dblImporteDeDesc = dblImporte * (numDesc.Value / 100)
            lblImporteDeDesc.Text = Format(dblImporteDeDesc, "#######0.00")
        End If
        numSubTotal.Text = Format(dblImporte, "#######0.00")
        numSubtotalConDescto.Text = Format(dblImporte - dblImporteDeDesc, "#######0.00")
        ' Tax applies to the discounted subtotal, using the rate text last loaded into
        ' numPctjeImpuesto.
        numImpuesto.Text = Format(((((dblImporte - dblImporteDeDesc)) * Val(numPctjeImpuesto.Text)) / 100), "#######0.00")
        ' Adds back the gross subtotal and subtracts the discount, which equals the discounted
        ' subtotal plus tax.
        numTotal.Text = Format(Val(numSubTotal.Text) + Val(numImpuesto.Text) - dblImporteDeDesc, "#######0.00")
        numSaldo.Text = Format(Val(numTotal.Text) - Val(numTotalDePagos.Text), "#######0.00")
    End Sub

    ''' <summary>
    ''' Enables controls for the given status. Only "En Captura" and "Registrada" are handled, and
    ''' any other string changes nothing.
    ''' </summary>
    Private Sub HabilitarPantalla(strStatus As String)

        If strStatus = "En Captura" Then
            cmdNuevo.Enabled = True
            cmdCancelar.Enabled = True
            cmdGuardar.Enabled = True
            ' Deleting needs a loaded number, so an unsaved new record cannot be deleted.
            If Trim(txtNoDePasivo.Text) <> "" Then
                cmdBorrar.Enabled = True
            Else
                cmdBorrar.Enabled = False
            End If
            ' Registering is offered only when the liability has at least one line.
            If dgvDetalleDeTrans.RowCount > 0 Then
                cmdAplicar.Enabled = True
            Else
                cmdAplicar.Enabled = False
            End If

            dtpFecha.Enabled = True
            txtProveedorID.Enabled = True
            cmdPVProveedores.Enabled = True
            numDiasDeCredito.Enabled = True
            numDiasDeCredito.Enabled = True
            numDesc.Enabled = True
            txtReferencia.Enabled = True
            txtComentarios.Enabled = True

            cmdAgregarPartida.Enabled = True
            If dgvDetalleDeTrans.RowCount > 0 Then
                cmdModificarPartida.Enabled = True
                cmdEliminarPartida.Enabled = True
            Else
                cmdModificarPartida.Enabled = False
                cmdEliminarPartida.Enabled = False
            End If
        End If

        ' A registered liability is read only. Of the action buttons, only New stays available.
        If strStatus = "Registrada" Then
            cmdNuevo.Enabled = True
            cmdCancelar.Enabled = False
            cmdGuardar.Enabled = False
            cmdBorrar.Enabled = False
            cmdAplicar.Enabled = False
            dtpFecha.Enabled = False
            txtProveedorID.Enabled = False
            cmdPVProveedores.Enabled = False
            numDiasDeCredito.Enabled = False
            numDiasDeCredito.Enabled = False
            numDesc.Enabled = False
            txtReferencia.Enabled = False
            dtpVencimiento.Enabled = False
            txtComentarios.Enabled = False
            cmdAgregarPartida.Enabled = False
            cmdModificarPartida.Enabled = False
            cmdEliminarPartida.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Resets every field to an empty new record. Setting these values fires the change handlers
    ''' and raises the pending-changes flag, so callers that need a clean state reset the flag
    ''' afterwards.
    ''' </summary>
    Private Sub LimpiarPantalla()

        txtNoDePasivo.Text = ""
        dtpFecha.Value = Now
        numSubTotal.Text = "0.00"
        numDescuento.Text = "0.00"
        lblImporteDeDesc.Text = "0.00"
        numSubtotalConDescto.Text = "0.00"
        numImpuesto.Text = "0.00"
        numTotal.Text = "0.00"
        numTotalDePagos.Text = "0.00"
        numSaldo.Text = "0.00"
        numDesc.Value = CDec(0.0)
        cboStatus.Text = "En Captura"
        txtComentarios.Text = ""
        txtProveedorID.Text = ""
        lblNombreDeCliente.Text = ""
        txtComentarios.Text = ""
        numDiasDeCredito.Value = CDec(0.0)
        ' Set after the credit days are zeroed, so the due date equals the date.
        dtpVencimiento.Value = dtpFecha.Value
        txtReferencia.Text = ""
        txtLoteSalida.Text = ""
        dgvDetalleDeTrans.Rows.Clear()
        dgvPagos.Rows.Clear()

    End Sub

    Private Sub DesHabilitarPantalla()
        cmdNuevo.Enabled = True
        cmdCancelar.Enabled = False
        cmdGuardar.Enabled = False
        cmdBorrar.Enabled = False
        cmdAplicar.Enabled = False
        dtpFecha.Enabled = False
        cmdAgregarPartida.Enabled = False
        cmdModificarPartida.Enabled = False
        cmdEliminarPartida.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the payments applied to this liability into dgvPagos. The first column holds
    ''' AplDePagoID, which cmdVerLoteAplicDePago_Click passes to the payments form.
    ''' </summary>
    Private Sub MostrarPagosRealizadosAPasivo()
        Dim dtPagos As DataTable
        Dim objDataRow As DataRow

        dtPagos = modCxP.ObtenerPagosRealizadosAPasivo(Trim(txtNoDePasivo.Text))
        dgvPagos.Rows.Clear()
        If dtPagos.Rows.Count > 0 Then
            For Each objDataRow In dtPagos.Rows
                dgvPagos.Rows.Add(objDataRow("AplDePagoID"), objDataRow("FechaDeAplic"), objDataRow("ImporteAPagar"))
            Next
        End If
    End Sub

    Private Sub frmPasivos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' When a caller supplied a number, the record is loaded immediately through the same path
        ' as typing it.
        If RegistroAConsultar <> "" Then
            txtNoDePasivo.Text = RegistroAConsultar
            txtNoDePasivo_Validated(sender, e)
        Else
            cboStatus.SelectedText = "En Captura"
            txtNoDePasivo.Focus()
            strUltimoPasivoEncontrado = ""
            blnHayCambiosPedientesDeGrabar = False
        End If
        ' Runs after any record is shown, so the tax rate on screen is always the configured one,
        ' and later recalculations use that rate.
        objOpciones = ObtenerDatosDeOpciones()
        numPctjeImpuesto.Text = Format(objOpciones.IMP_Porcentaje, "#######0.00")

    End Sub

    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If DatosValidosDePasivo() Then GuardarCambios()
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        Dim intRetorno As MsgBoxResult

        ' Choosing Yes with invalid data aborts the New action and keeps the screen as it is.
        ' Choosing No discards the edits.
        If blnHayCambiosPedientesDeGrabar = True Then
            intRetorno = MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje")
            If intRetorno = MsgBoxResult.Yes Then
                If DatosValidosDePasivo() = False Then
                    Exit Sub
                Else
                    GuardarCambios()
                End If
            End If
        End If
        LimpiarPantalla()
        strUltimoPasivoEncontrado = ""
        blnHayCambiosPedientesDeGrabar = False
        HabilitarPantalla("En Captura")
        txtNoDePasivo.Focus()
    End Sub


    ''' <summary>
    ''' Runs when focus leaves the number box, and is also called directly after a pick, a load
    ''' request or a registration. An empty number clears the screen for a new record.
    ''' </summary>
    Private Sub txtNoDePasivo_Validated(sender As Object, e As EventArgs) Handles txtNoDePasivo.Validated
        Dim objPasivo As clsPasivo

        If Trim(txtNoDePasivo.Text) = "" Then
            LimpiarPantalla()
            HabilitarPantalla("En Captura")
            Exit Sub
        End If

        If ExistePasivoHdr(Trim(txtNoDePasivo.Text)) = True Then
            objPasivo = ObtenerDatosDePasivoHdr(Trim(txtNoDePasivo.Text))
            MostrarDatosDePasivo(objPasivo)
            strUltimoPasivoEncontrado = objPasivo.NoPAsivo
            strUltimoProveedorEncontrado = objPasivo.ProveedorID
            ' Cleared after MostrarDatosDePasivo, because the control updates inside it raise the
            ' flag.
            blnHayCambiosPedientesDeGrabar = False
            ' Any status other than "En Captura" locks the screen.
            If objPasivo.Status = "En Captura" Then
                HabilitarPantalla("En Captura")
            Else
                HabilitarPantalla("Registrada")
            End If
            MostrarPagosRealizadosAPasivo()
        Else
            MsgBox("Lote de Factura no existe", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Aviso")
            ' An unknown number is rejected and the last number loaded is put back in the box.
            txtNoDePasivo.Text = ""
            txtNoDePasivo.Text = strUltimoPasivoEncontrado
        End If
    End Sub

    ''' <summary>
    ''' Discards edits by reloading the stored record. If the number has no stored header, the
    ''' screen is cleared for a new one.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Dim objPasivo As clsPasivo

        If Trim(txtNoDePasivo.Text) = "" Then
            LimpiarPantalla()
            HabilitarPantalla("En Captura")
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If

        If modCxP.ExistePasivoHdr(Trim(txtNoDePasivo.Text)) = True Then
            objPasivo = ObtenerDatosDePasivoHdr(Trim(txtNoDePasivo.Text))
            MostrarDatosDePasivo(objPasivo)
            strUltimoPasivoEncontrado = objPasivo.NoPAsivo
            ' Deleting is possible again once a stored record is shown.
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
            If objPasivo.Status = "En Captura" Then
                HabilitarPantalla("En Captura")
            Else
                HabilitarPantalla("Registrada")
            End If
        Else
            LimpiarPantalla()
            HabilitarPantalla("En Captura")
        End If
        txtNoDePasivo.Focus()
    End Sub

    ''' <summary>
    ''' F3 opens the liability picker. Only digits, letters and backspace pass into the number box,
    ''' through blnEsCaracterPermitido and the KeyPress handler that follows.
    ''' </summary>
    Private Sub txtNoDePasivo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNoDePasivo.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVNoDeLote_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And _
            CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub cmdPVNoDeLote_Click(sender As Object, e As EventArgs) Handles cmdPVNoDeLote.Click
        Dim objP As New frmListaDePV

        ' Lists all stored liabilities, newest number first, and returns the chosen NoPasivo in
        ' ValorDeRetorno.
        objP.ConsultaDeSeleccion = "Select NoPasivo, ProveedorID, FechaPasivo, Total, Saldo, Status from pasivoshdr order by NoPasivo Desc"
        objP.NombreDeConsulta = "Pasivos Registrados"
        objP.ShowDialog()
        ' Only a selection made in the picker is loaded. Cancelling leaves the screen as it was.
        If objP.AccionSeleccionada = "Seleccionar" Then
            txtNoDePasivo.Text = objP.ValorDeRetorno
            txtNoDePasivo_Validated(sender, e)
            txtNoDePasivo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled drops the character that KeyDown rejected.
    ''' </summary>
    Private Sub txtNoDePasivo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNoDePasivo.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub


    Private Sub cmdAgregarPartida_Click(sender As Object, e As EventArgs) Handles cmdAgregarPartida.Click
        Dim objPartidaPasivo As New frmAgregarEditarPartidaPasivo

        objPartidaPasivo.Text = "Agregar Partida de Pasivo"
        objPartidaPasivo.ShowDialog()
        If objPartidaPasivo.strResultado = "Aceptar" Then
            ' New lines get an empty NoFactura and an IDTransaccion of "0". After a save,
            ' GuardarCambios reloads the grid so these lines carry their stored values.
            dgvDetalleDeTrans.Rows.Add("", "0",
                                       objPartidaPasivo.getArticuloID,
                                        objPartidaPasivo.getDescripcion,
                                        objPartidaPasivo.getAlmacenID,
                                        objPartidaPasivo.getLocalizacionID,
                                        objPartidaPasivo.getCantidad,
                                        objPartidaPasivo.getUnidadMedida,
                                        objPartidaPasivo.getPrecioU,
                                        objPartidaPasivo.getImporte)


            blnHayCambiosPedientesDeGrabar = True
            cmdModificarPartida.Enabled = True
            cmdEliminarPartida.Enabled = True
            ActualizarTotales()
        End If
    End Sub


    ''' <summary>
    ''' Edits the selected line in the same dialog used for adding. The button is enabled only while
    ''' the grid has rows, so CurrentRow is expected to exist.
    ''' </summary>
    Private Sub cmdModificarPartida_Click(sender As Object, e As EventArgs) Handles cmdModificarPartida.Click
        Dim objAgregarEditarPartidaPasivo As New frmAgregarEditarPartidaPasivo
        Dim objCurrentRow As DataGridViewRow

        objAgregarEditarPartidaPasivo.Text = "Modificar Registro"
        objCurrentRow = dgvDetalleDeTrans.CurrentRow

        ' The current values are passed in this argument order to prefill the dialog. Cancelling
        ' leaves the row unchanged.
        objAgregarEditarPartidaPasivo.setVariablesAcceso(objCurrentRow.Cells("ArticuloID").Value,
                                           objCurrentRow.Cells("Descripcion").Value,
                                           objCurrentRow.Cells("AlmacenID").Value,
                                           objCurrentRow.Cells("LocalizacionID").Value,
                                           objCurrentRow.Cells("UnidadDeMedida").Value,
                                           objCurrentRow.Cells("Importe").Value,
                                           objCurrentRow.Cells("Cantidad").Value,
                                           objCurrentRow.Cells("PrecioUnitario").Value)

        objCurrentRow = Nothing

        objAgregarEditarPartidaPasivo.ShowDialog()
        If objAgregarEditarPartidaPasivo.strResultado = "Aceptar" Then
            With dgvDetalleDeTrans.CurrentRow
                .Cells("ArticuloID").Value = objAgregarEditarPartidaPasivo.getArticuloID
                .Cells("Descripcion").Value = objAgregarEditarPartidaPasivo.getDescripcion
                .Cells("AlmacenID").Value = objAgregarEditarPartidaPasivo.getAlmacenID
                .Cells("LocalizacionID").Value = objAgregarEditarPartidaPasivo.getLocalizacionID
                .Cells("UnidadDeMedida").Value = objAgregarEditarPartidaPasivo.getUnidadMedida
                .Cells("Importe").Value = objAgregarEditarPartidaPasivo.getImporte
                .Cells("Cantidad").Value = objAgregarEditarPartidaPasivo.getCantidad
                .Cells("PrecioUnitario").Value = objAgregarEditarPartidaPasivo.getPrecioU
            End With
            blnHayCambiosPedientesDeGrabar = True
            ' A changed quantity or price changes Importe, so the amounts are recomputed from the
            ' grid.
            ActualizarTotales()
        End If
    End Sub

    Private Sub cmdEliminarPartida_Click(sender As Object, e As EventArgs) Handles cmdEliminarPartida.Click
        If MessageBox.Show("Se eliminará de forma permanente esta partida, ¿deséa continuar?", "Mensaje - Syvenia", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If dgvDetalleDeTrans.RowCount > 0 Then
                ' The line is deleted in the database at once, by NoFactura, ArticuloID and its
                ' IDTransaccion, before it leaves the grid. The removal therefore persists even if
                ' the user never saves. Lines added since the last load carry an empty NoFactura.
                modCxP.EliminarPartidaPasivo(dgvDetalleDeTrans.Item("NoFactura", dgvDetalleDeTrans.CurrentRow.Index).Value, dgvDetalleDeTrans.Item("ArticuloID", dgvDetalleDeTrans.CurrentRow.Index).Value, dgvDetalleDeTrans.Item("IDTransaccion", dgvDetalleDeTrans.CurrentRow.Index).Value)
                dgvDetalleDeTrans.Rows.Remove(dgvDetalleDeTrans.CurrentRow)
                ' With no lines left, edit and delete are disabled, since they act on CurrentRow.
                If dgvDetalleDeTrans.RowCount = 0 Then
                    cmdEliminarPartida.Enabled = False
                    cmdModificarPartida.Enabled = False
                End If
                blnHayCambiosPedientesDeGrabar = True
                ' Totals are recomputed for the removed line, but they reach the stored header
                ' only on the next save.
                ActualizarTotales()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes the stored header and then its lines for the number on screen, after confirmation,
    ''' and clears the screen.
    ''' </summary>
    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        Dim intRetorno As MsgBoxResult

        If Trim(txtNoDePasivo.Text) = "" Then Exit Sub
        intRetorno = MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje")
        If intRetorno = MsgBoxResult.Yes Then
            modCxP.BorrarPasivoHdr(txtNoDePasivo.Text)
            modCxP.BorrarDetalleDePasivoHdr(txtNoDePasivo.Text)
            LimpiarPantalla()
            txtNoDePasivo.Focus()
            blnHayCambiosPedientesDeGrabar = False
            cmdBorrar.Enabled = False
            strUltimoPasivoEncontrado = ""
        End If
    End Sub

    ''' <summary>
    ''' Edits still pending on screen are validated and saved first, so what is registered is what
    ''' the screen shows. The reload through txtNoDePasivo_Validated picks up the new status and
    ''' locks the screen.
    ''' </summary>
    Private Sub cmdRegistrar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        If blnHayCambiosPedientesDeGrabar = True Then
            If DatosValidosDePasivo() = False Then Exit Sub
            GuardarCambios()
        End If
        ' Applies the liability to the supplier for the number on screen. The reload on the next
        ' line then shows the resulting status.
        modCxP.AplicarPasivoAProveedor(txtNoDePasivo.Text)
        txtNoDePasivo_Validated(sender, e)
        MessageBox.Show("El Pasivo ha sido registrado.", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdPVProveedores_Click(sender As Object, e As EventArgs) Handles cmdPVProveedores.Click
        Dim objPV As New frmListaDePV

        ' Offers only suppliers whose status is 'Activo', and returns the chosen ProveedorID.
        objPV.ConsultaDeSeleccion = "Select ProveedorID, Nombre, PctjeDescuento, DiasDeCredito, LimiteDeCredito, CreditoDisponible from proveedores where status = 'Activo'"
        objPV.NombreDeConsulta = "Proveedores Activos"
        objPV.ShowDialog()
        ' Only a selection made in the picker is taken. Cancelling leaves the supplier as it was.
        If objPV.AccionSeleccionada = "Seleccionar" Then
            txtProveedorID.Text = objPV.ValorDeRetorno
            strUltimoProveedorEncontrado = objPV.ValorDeRetorno
            lblNombreDeCliente.Text = ObtenerNombreProveedor(txtProveedorID.Text)
            ' Sets the supplier's credit days, which moves the due date through
            ' numDiasDeCredito_ValueChanged. The next line sets the supplier's discount, which
            ' recomputes the amounts through numDesc_ValueChanged.
            numDiasDeCredito.Value = CDec(fnObtenerDiasCreditoDeProveedor(txtProveedorID.Text))
            numDesc.Value = fnObtenerDescuentoDeProveedor(txtProveedorID.Text)
            numDescuento.Text = numDesc.Value
            txtProveedorID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' F3 opens the supplier picker. Only digits, letters and backspace are accepted, through the
    ''' same KeyDown/KeyPress pairing as the number box.
    ''' </summary>
    Private Sub txtProveedorID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProveedorID.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVProveedores_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And _
            CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtProveedorID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProveedorID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Recomputes amounts only when a subtotal exists, then shows the discount percent and its
    ''' amount. With a subtotal of 200.00 and a 5% discount, the label shows 10.00.
    ''' </summary>
    Private Sub numDesc_ValueChanged(sender As Object, e As EventArgs) Handles numDesc.ValueChanged
        If Val(numSubTotal.Text) > 0 Then
            ActualizarTotales()

        End If

        numDescuento.Text = Format(numDesc.Value, "#######0.00")
        lblImporteDeDesc.Text = Format((CDbl(numDesc.Value / 100) * Val(numSubTotal.Text)), "#######0.00")
        blnHayCambiosPedientesDeGrabar = True

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the supplier box. A blank key resets the supplier defaults, a known
    ''' key loads its name, credit days and discount, and an unknown key is replaced by the last one
    ''' accepted.
    ''' </summary>
    Private Sub txtProveedorID_Validated(sender As Object, e As EventArgs) Handles txtProveedorID.Validated
        Dim objProveedor As clsProveedor

        If Trim(txtProveedorID.Text) = "" Then
            lblNombreDeCliente.Text = ""
            numDiasDeCredito.Value = CDec(0.0)
            numDesc.Value = 0.0
            Exit Sub
        End If
        Dim strClaveDeProveedor As String = txtProveedorID.Text

        If Trim(strClaveDeProveedor) <> "" Then
            If modProveedores.ExisteProveedor(strClaveDeProveedor) Then
                objProveedor = ObtenerDatosDeProveedor(strClaveDeProveedor)
                lblNombreDeCliente.Text = objProveedor.Nombre
                ' Changing these two values fires their handlers, which move the due date and
                ' recompute the discount.
                numDiasDeCredito.Value = objProveedor.DiasCredito
                numDesc.Value = objProveedor.PctjeDecuento
                blnHayCambiosPedientesDeGrabar = True
                strUltimoProveedorEncontrado = strClaveDeProveedor
            Else
                MsgBox("Cliente no registrado, revisar", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Aviso")
                txtProveedorID.Text = strUltimoProveedorEncontrado
            End If
        End If

    End Sub

    Private Sub txtProveedorID_TextChanged(sender As Object, e As EventArgs) Handles txtProveedorID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub dtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFecha.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' The due date is the date plus the credit days; for example, 30 days gives a due date 30 days
    ''' after dtpFecha. Changing dtpFecha alone does not move it.
    ''' </summary>
    Private Sub numDiasDeCredito_ValueChanged(sender As Object, e As EventArgs) Handles numDiasDeCredito.ValueChanged
        dtpVencimiento.Value = dtpFecha.Value.AddDays(CDbl(numDiasDeCredito.Value))
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub dtpVencimiento_ValueChanged(sender As Object, e As EventArgs) Handles dtpVencimiento.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtLoteSalida_TextChanged(sender As Object, e As EventArgs) Handles txtLoteSalida.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtReferencia_TextChanged(sender As Object, e As EventArgs) Handles txtReferencia.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtComentarios_TextChanged(sender As Object, e As EventArgs) Handles txtComentarios.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the payment application selected in dgvPagos, whose first cell is AplDePagoID. Nothing
    ''' happens when the grid is empty or the user lacks access to that form.
    ''' </summary>
    Private Sub cmdVerLoteAplicDePago_Click(sender As Object, e As EventArgs) Handles cmdVerLoteAplicDePago.Click
        Dim objPA As frmPagosAProveedores

        If dgvPagos.RowCount = 0 Then
            Exit Sub
        End If
        objPA = New frmPagosAProveedores
        If objPA.blnTienePermiso = False Then
            objPA.Dispose()
            Exit Sub
        End If
        If dgvPagos.RowCount > 0 Then
            objPA.RegistroAConsultar = dgvPagos.CurrentRow.Cells(0).Value
            objPA.ShowDialog()
            objPA.Dispose()
        End If
    End Sub

    Private Sub dgvPagos_DoubleClick(sender As Object, e As EventArgs) Handles dgvPagos.DoubleClick
        If cmdVerLoteAplicDePago.Enabled = True Then
            cmdVerLoteAplicDePago_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Reference accepts only digits, letters and backspace.
    ''' </summary>
    Private Sub txtReferencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReferencia.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And _
                CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtReferencia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtReferencia.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Comments accept any key except the single quote.
    ''' </summary>
    Private Sub txtComentarios_KeyDown(sender As Object, e As KeyEventArgs) Handles txtComentarios.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) = True Then
            blnEsCaracterPermitido = False
        End If
    End Sub


    Private Sub txtComentarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtComentarios.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets a typed value replace the current one.
    ''' </summary>
    Private Sub numDiasDeCredito_GotFocus(sender As Object, e As EventArgs) Handles numDiasDeCredito.GotFocus
        numDiasDeCredito.Select(0, numDiasDeCredito.Text.Length)
    End Sub

    Private Sub numDesc_GotFocus(sender As Object, e As EventArgs) Handles numDesc.GotFocus
        numDesc.Select(0, numDesc.Text.Length)
    End Sub

    ''' <summary>
    ''' A double click edits the line only when editing is currently allowed.
    ''' </summary>
    Private Sub dgvDetalleDeTrans_DoubleClick(sender As Object, e As EventArgs) Handles dgvDetalleDeTrans.DoubleClick
        If cmdModificarPartida.Enabled = True Then
            cmdModificarPartida_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The first prompt can cancel the close. The second offers to save; if the data then fails
    ''' DatosValidosDePasivo, the close is cancelled so nothing entered is lost.
    ''' </summary>
    Private Sub frmPasivos_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim intRetorno As MsgBoxResult
        ' The warning applies only to a stored, numbered record whose status is still "En
        ' Captura". New, unnumbered records go straight to the save prompt.
        If Trim(txtNoDePasivo.Text) <> "" And Trim(cboStatus.Text) = "En Captura" Then
            intRetorno = MsgBox("La Factura aún no ha sido aplicada, ¿desea cerrar la pantalla?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje")
            If intRetorno <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        If blnHayCambiosPedientesDeGrabar = True Then
            intRetorno = MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje")
            If intRetorno = MsgBoxResult.Yes Then
                If DatosValidosDePasivo() Then
                    GuardarCambios()
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the inventory entry lot shown in txtLoteSalida, if there is one and the user has
    ''' access to that form.
    ''' </summary>
    Private Sub cmdVerLoteEntrada_Click(sender As Object, e As EventArgs) Handles cmdVerLoteEntrada.Click
        If Trim(txtLoteSalida.Text) <> "" Then
            Dim frmE As New frmEntradasDeInventario
            If frmE.blnTienePermiso = False Then
                frmE.Dispose()
                Exit Sub
            End If
            frmE.RegistroAConsultar = Trim(txtLoteSalida.Text)
            frmE.ShowDialog()
        End If
    End Sub

End Class
