' Customer invoices are captured, saved, deleted and registered on this screen, through the modCxC
' routines. An invoice number, typed or picked from the list, goes through
' txtNoDeFactura_Validated, which loads the header, the lines and the applied payments. Line edits
' go through a modal dialog, and each one then recomputes the totals in ActualizarTotales.
' GuardarCambios packs the fields into a clsFactura and writes the header before the lines. Almost
' every change handler sets one shared pending-changes flag, and loads and saves clear it.
' Registering checks stock, saves pending work, applies the invoice, then reloads it so
' HabilitarPantalla can lock the fields.
Imports MySql.Data.MySqlClient
Imports System.ComponentModel

Public Class frmFactura

    ''' <summary>
    ''' Dirty flag shared by the whole form: the change handlers, line edits and discount changes
    ''' set it; loads, saves, clears and deletes reset it. cmdNuevo_Click, cmdRegistrar_Click and
    ''' the Closing handler read it to decide whether to offer or force a save.
    ''' </summary>
    Private blnHayCambiosPedientesDeGrabar As Boolean
    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Last invoice number that loaded successfully; txtNoDeFactura_Validated puts it back in the
    ''' box when a typed number does not exist, and it is emptied when the screen is cleared or the
    ''' invoice deleted.
    ''' </summary>
    Private strUltimaFacturaEncontrada As String
    ''' <summary>
    ''' Last client ID confirmed to exist, used to restore txtClienteID when an unknown ID is typed.
    ''' </summary>
    Private strUltimoCLienteEncontrado As String
    Private strValorRetorno As String
    ''' <summary>
    ''' Starts True and is cleared in the constructor when the session user lacks access, so callers
    ''' can check blnTienePermiso before showing the form.
    ''' </summary>
    Private blnpermiso As Boolean = True
    Private strRegistroAConsultar As String
    Private objOpciones As clsOpciones
    ''' <summary>
    ''' Set by each KeyDown handler and read by the KeyPress handler of the same text box. KeyDown
    ''' runs first, so the KeyPress decision always belongs to the key just pressed. The field is
    ''' shared by txtNoDeFactura, txtClienteID, txtReferencia and txtComentarios.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean
    Private objSql As New clsConexionABaseDeDatos

    ' Metodo constructor... se ejecuta cuando se crea el objeto (frmFactura)
    Public Sub New()
        'Esta llamada es obligatoria por el Diseñador:
        InitializeComponent()
        ' The permission check runs once, at construction, so a caller can create the form, test
        ' blnTienePermiso and dispose it without ever showing it, as this form does itself with
        ' frmPagos, frmSalidasDeInventario and frmOrdenDeServicio.
        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "502") = False Then
            blnpermiso = False
        End If
    End Sub

    ''' <summary>
    ''' Invoice number a caller sets before ShowDialog; frmFactura_Load reads it and loads that
    ''' invoice instead of starting an empty capture.
    ''' </summary>
    Public Property RegistroAConsultar() As String
        Get
            Return strRegistroAConsultar
        End Get
        Set(ByVal value As String)
            strRegistroAConsultar = value
        End Set
    End Property
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function
    Public Property ValordeRetorno() As String
        Get
            Return Me.strValorRetorno
        End Get
        Set(ByVal value As String)
            Me.strValorRetorno = value
        End Set
    End Property

    ''' <summary>
    ''' Does no validation of its own: cmdNuevo_Click and cmdRegistrar_Click run
    ''' DatosValidosDeFactura first, while cmdGuardar_Click and the Closing handler call it
    ''' directly.
    ''' </summary>
    Private Sub GuardarCambios()


        'Creando un objeto Factura y llenar con los datos actuales
        Dim objFactura As clsFactura
        objFactura = LlenarBufferConValoresDeCampos()

        'Guardando el objeto Factura en la base de datos
        If modCxC.ExisteFacturaHdr(objFactura.FacturaID) Then 'Actualizar             

            modCxC.ActualizarFacturaHdr(objFactura)
            ' On update the whole grid is handed over with the existing number, so the lines
            ' written are the rows currently on screen.
            modCxC.GrabarDatosDeGridFactura(dgvDetalleDeTrans, Trim(txtNoDeFactura.Text))

        Else 'Crear
            ' The new number is written into the text box before the lines are saved, because
            ' GrabarDatosDeGridFactura keys every row on the number read back from that box. Grid
            ' rows added here carry empty LineaID and NoFactura cells, so the number passed here
            ' is what links them.
            objFactura.FacturaID = modCxC.SigNumDeLoteDeFactura()
            modCxC.AgregarFacturaHdr(objFactura)
            txtNoDeFactura.Text = objFactura.FacturaID
            modCxC.GrabarDatosDeGridFactura(dgvDetalleDeTrans, Trim(txtNoDeFactura.Text))

        End If
        MsgBox("Los datos han sido guardados", vbInformation, "Mensaje")
        ' Cleared after the message box, so a save always ends with no pending changes, whichever
        ' branch ran.
        blnHayCambiosPedientesDeGrabar = False

        'Actualizando la pantalla y mostrando los datos guardados
        HabilitarPantalla("En Captura")

    End Sub
    ''' <summary>
    ''' Copies the screen into a new clsFactura. Serie is fixed to "SA" and VieneDeOS to empty. The
    ''' money fields are parsed from control text with Convert.ToDecimal, which works because
    ''' LimpiarPantalla, ActualizarTotales and MostrarDatosDeFactura keep them formatted as "0.00";
    ''' text that is not a number raises FormatException. Because the status comes from cboStatus, a
    ''' new invoice is saved as "En Captura".
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsFactura
        Dim factura As clsFactura = New clsFactura() With {
.FacturaID = Trim(Me.txtNoDeFactura.Text),
.Serie = "SA",
.VieneDeOS = "",
.Status = Me.cboStatus.Text,
.ClienteID = Trim(Me.txtClienteID.Text),
.Fecha = Me.dtpFecha.Value,
.FechaVencimiento = Me.dtpVencimiento.Value,
.Referencia = Trim(Me.txtReferencia.Text),
.Comentarios = Trim(Me.txtComentarios.Text),
.DiasCredito = Me.numDiasDeCredito.Value,
.SubTotal = Convert.ToDecimal(Me.numSubTotal.Text),
.PctjeDescuento = Convert.ToDecimal(Me.numDescuento.Text),
.ImporteDescuento = Convert.ToDecimal(Me.lblImporteDeDesc.Text),
.SubTotalConDesc = Convert.ToDecimal(Me.numSubtotalConDescto.Text),
.Impuesto = Convert.ToDecimal(Me.numImpuesto.Text),
.PctjeImpuesto = Convert.ToDecimal(Me.numPctjeImpuesto.Text),
.TotalPagos = Convert.ToDecimal(Me.numTotalDePagos.Text),
.Saldo = Convert.ToDecimal(Me.numSaldo.Text),
.Total = Convert.ToDecimal(Me.numTotal.Text)
}
        Return factura
    End Function
    ''' <summary>
    ''' Resets the screen to a blank capture. Each money field is set to "0.00" instead of being
    ''' emptied so that the Convert.ToDecimal calls in LlenarBufferConValoresDeCampos and
    ''' DatosValidosDeFactura still parse. Changing these controls also fires their change handlers,
    ''' which set the pending flag; callers reset it afterwards when needed.
    ''' </summary>
    Private Sub LimpiarPantalla()

        Me.txtNoDeFactura.Text = ""
        Me.dtpFecha.Value = Now
        Me.numSubTotal.Text = "0.00"
        Me.numDescuento.Text = "0.00"
        Me.lblImporteDeDesc.Text = "0.00"
        Me.numSubtotalConDescto.Text = "0.00"
        Me.numImpuesto.Text = "0.00"
        Me.numTotal.Text = "0.00"
        Me.numTotalDePagos.Text = "0.00"
        Me.numSaldo.Text = "0.00"
        ' Setting the discount to 0 fires numDesc_ValueChanged, which only recomputes totals when
        ' the subtotal is above zero; the subtotal was already set to "0.00" two lines above, so
        ' no recomputation happens here.
        Me.numDesc.Value = 0
        Me.cboStatus.Text = "En Captura"
        Me.txtComentarios.Text = ""
        Me.txtClienteID.Text = ""
        Me.lblNombreDeCliente.Text = ""
        Me.txtComentarios.Text = ""
        Me.numDiasDeCredito.Value = 0
        Me.txtReferencia.Text = ""
        Me.txtLoteSalida.Text = ""
        dgvDetalleDeTrans.Rows.Clear()
        dgvPagos.Rows.Clear()


    End Sub
    ''' <summary>
    ''' Only two status strings are handled. "En Captura" unlocks editing, with Borrar needing a
    ''' saved number and Aplicar and line edit/delete needing at least one grid row. "Registrada"
    ''' locks everything except Nuevo. Any other string changes nothing, so the previous enable
    ''' states remain.
    ''' </summary>
    Private Sub HabilitarPantalla(ByVal strStatus As String)


        If strStatus = "En Captura" Then
            cmdNuevo.Enabled = True
            cmdCancelar.Enabled = True
            cmdGuardar.Enabled = True
            If Trim(Me.txtNoDeFactura.Text) <> "" Then
                cmdBorrar.Enabled = True
            Else
                cmdBorrar.Enabled = False
            End If

            If Me.dgvDetalleDeTrans.RowCount > 0 Then
                cmdAplicar.Enabled = True
            Else
                cmdAplicar.Enabled = False
            End If

            Me.dtpFecha.Enabled = True
            Me.txtClienteID.Enabled = True
            Me.cmdPVClientes.Enabled = True
            Me.numDiasDeCredito.Enabled = True
            Me.numDiasDeCredito.Enabled = True
            Me.numDesc.Enabled = True
            Me.txtReferencia.Enabled = True
            Me.txtComentarios.Enabled = True
            cmdAgregarPartida.Enabled = True

            If Me.dgvDetalleDeTrans.RowCount > 0 Then
                cmdModificarPartida.Enabled = True
                cmdEliminarPartida.Enabled = True

            Else
                cmdModificarPartida.Enabled = False
                cmdEliminarPartida.Enabled = False

            End If

        End If

        If strStatus = "Registrada" Then
            cmdNuevo.Enabled = True
            cmdCancelar.Enabled = False
            cmdGuardar.Enabled = False
            cmdBorrar.Enabled = False
            cmdAplicar.Enabled = False
            Me.dtpFecha.Enabled = False
            Me.txtClienteID.Enabled = False
            Me.cmdPVClientes.Enabled = False
            Me.numDiasDeCredito.Enabled = False
            Me.numDiasDeCredito.Enabled = False
            Me.numDesc.Enabled = False
            Me.txtReferencia.Enabled = False
            Me.dtpVencimiento.Enabled = False
            Me.txtComentarios.Enabled = False
            cmdAgregarPartida.Enabled = False
            cmdModificarPartida.Enabled = False
            cmdEliminarPartida.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' Pushes a stored invoice onto the screen. Each assignment can fire a change handler that sets
    ''' the pending flag, so every caller resets blnHayCambiosPedientesDeGrabar after this returns.
    ''' </summary>
    Private Sub MostrarDatosDeFactura(ByVal factura As clsFactura)
        With factura
            ' Must be set before MostrarDetalleTransFactura runs below, because that method reads
            ' the invoice number back from this text box.
            Me.txtNoDeFactura.Text = .FacturaID
            Me.dtpFecha.Value = .Fecha
            Me.dtpVencimiento.Value = .FechaVencimiento
            ' Setting the credit days after the due date fires numDiasDeCredito_ValueChanged when
            ' the value differs from the one shown, and that handler replaces the due date with
            ' Fecha plus those days.
            Me.numDiasDeCredito.Value = .DiasCredito
            Me.txtClienteID.Text = .ClienteID
            Me.lblNombreDeCliente.Text = modClientes.fnObtenerNombreCliente(.ClienteID)
            ' This fires numDesc_ValueChanged, which may recompute totals from the grid still
            ' holding the previous lines. The formatted stored amounts assigned below then
            ' overwrite whatever it computed.
            Me.numDesc.Value = .PctjeDescuento
            Me.txtComentarios.Text = .Comentarios
            Me.cboStatus.Text = .Status
            Me.txtLoteSalida.Text = .LoteSalida
            Me.txtReferencia.Text = .Referencia
            ' Format "#######0.00" always shows two decimals and at least one integer digit, for
            ' example 5 becomes "5.00" and 0.5 becomes "0.50".
            Me.numSubTotal.Text = Format(.SubTotal, "#######0.00")
            Me.numDescuento.Text = Format(.PctjeDescuento, "#######0.00")
            Me.lblImporteDeDesc.Text = Format(.ImporteDescuento, "#######0.00")
            Me.numSubtotalConDescto.Text = Format(.SubTotalConDesc, "#######0.00")
            Me.numPctjeImpuesto.Text = Format(.PctjeImpuesto, "#######0.00")
            Me.numImpuesto.Text = Format(.Impuesto, "#######0.00")
            Me.numTotal.Text = Format(.Total, "#######0.00")
            Me.numTotalDePagos.Text = Format(.TotalPagos, "#######0.00")
            Me.numSaldo.Text = Format(.Saldo, "#######0.00")
            ' Reloads the lines from the database rather than keeping the grid, so local line
            ' edits not yet saved are replaced by the stored ones.
            MostrarDetalleTransFactura()


            If Me.dgvDetalleDeTrans.RowCount > 0 Then
                cmdModificarPartida.Enabled = True
                cmdEliminarPartida.Enabled = True

            Else
                cmdModificarPartida.Enabled = False
                cmdEliminarPartida.Enabled = False

            End If

        End With

    End Sub
    ''' <summary>
    ''' Clears the grid first so a reload never duplicates rows. The values are added by position,
    ''' so the order of these column names must match the order of the grid's columns.
    ''' </summary>
    Private Sub MostrarDetalleTransFactura()
        Me.dgvDetalleDeTrans.Rows.Clear()
        Dim registrosDeDetalle As DataTable = modCxC.LlenarDetalleDeGridFactura(Trim(Me.txtNoDeFactura.Text))
        If registrosDeDetalle.Rows.Count > 0 Then

            For Each fila As DataRow In registrosDeDetalle.Rows

                Me.dgvDetalleDeTrans.Rows.Add(
fila("LineaID"),
fila("NoFactura"),
fila("ArticuloID"),
fila("Descripcion"),
fila("AlmacenID"),
fila("LocalizacionID"),
fila("Cantidad"),
fila("UnidadMedidaID"),
fila("CostoUnitario"),
fila("PrecioUnitario"),
fila("Importe"))
            Next
        End If
    End Sub


    ''' <summary>
    ''' Locks capture but leaves Nuevo enabled so a fresh invoice can still be started.
    ''' </summary>
    Private Sub DesHabilitarPantalla()
        cmdNuevo.Enabled = True
        cmdCancelar.Enabled = False
        cmdGuardar.Enabled = False
        cmdBorrar.Enabled = False
        cmdAplicar.Enabled = False
        Me.dtpFecha.Enabled = False
        Me.cmdAgregarPartida.Enabled = False
        Me.cmdModificarPartida.Enabled = False
        Me.cmdEliminarPartida.Enabled = False
    End Sub


    ''' <summary>
    ''' Recomputes every total from the grid rows and the discount and tax percentages. Example:
    ''' lines with Importe 100 and 50, a 10% discount and 16% tax give subtotal 150.00, discount
    ''' 15.00, subtotal after discount 135.00, tax 21.60 and total 150 + 21.60 - 15 = 156.60.
    ''' </summary>
    Private Sub ActualizarTotales()
        'Declarando variables

        Dim sngSumCant As Double, sumImporte As Double, sngImporteDeDesc As Double

        'Calculando los totales

        sumImporte = 0
        sngImporteDeDesc = 0

        ' Cell values are Object and added to Doubles through late binding; an empty cell converts
        ' as zero, and text that is not a number raises an error.
        For Each fila As DataGridViewRow In Me.dgvDetalleDeTrans.Rows
            sngSumCant += fila.Cells("Cantidad").Value
            sumImporte += fila.Cells("Importe").Value
        Next
        ' With a zero percentage the discount amount stays 0, so the subtotal after discount
        ' equals the subtotal.
        If Me.numDesc.Value > 0 Then
            sngImporteDeDesc = sumImporte * (Me.numDesc.Value / 100)
            Me.lblImporteDeDesc.Text = Format(sngImporteDeDesc, "#######0.00")

        End If

        'Mostrando los totales en el formulario
        Me.numSubTotal.Text = Format(sumImporte, "#######0.00")
        Me.numSubtotalConDescto.Text = Format(sumImporte - sngImporteDeDesc, "#######0.00")
        ' Tax applies to the amount after discount, using the percentage shown in
        ' numPctjeImpuesto, which frmFactura_Load fills from the configured options.
        Me.numImpuesto.Text = Format(((sumImporte - sngImporteDeDesc) * Val(Me.numPctjeImpuesto.Text)) / 100, "#######0.00")
        ' Re-reads the two fields just formatted with Val, so the total is built from the rounded
        ' two-decimal figures shown, not the unrounded Doubles.
        Me.numTotal.Text = Format(Val(Me.numSubTotal.Text) + Val(Me.numImpuesto.Text) - sngImporteDeDesc, "#######0.00")
        ' Saldo is set equal to the total; amounts already paid are not subtracted here.
        Me.numSaldo.Text = Format(Val(Me.numSubTotal.Text) + Val(Me.numImpuesto.Text) - sngImporteDeDesc, "#######0.00")



    End Sub
    ''' <summary>
    ''' Returns True when at least one line asks for more than the stock available, so True means
    ''' "stop". Example: Cantidad 5 against an existence of 3 shows the message for that article and
    ''' returns True. Every offending line gets its own message before returning.
    ''' </summary>
    Private Function ValidarExistencia() As Boolean
        Dim booExiste As Boolean = False
        Dim exist As Double
        Dim invSetupID, artId As String

        For Each fila As DataGridViewRow In Me.dgvDetalleDeTrans.Rows
            ' Rows with an empty article ID are skipped and never checked against stock.
            If Trim(fila.Cells("ArticuloID").Value) <> "" Then
                Dim alm As String = fila.Cells("AlmacenID").Value
                invSetupID = fila.Cells("LocalizacionID").Value
                artId = fila.Cells("ArticuloID").Value

                ' Stock is looked up per warehouse, location and article, exactly as stored on
                ' each line.
                exist = modInventarios.ConsultarExistencia(alm, invSetupID, artId)

                If fila.Cells("Cantidad").Value > exist Then

                    booExiste = True
                    MessageBox.Show("Hay existencia insuficiente del articulo.. " + artId, "Mensaje - sistema", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            End If

        Next
        Return booExiste

    End Function
    ''' <summary>
    ''' Requires a client ID, a reference, a nonzero total and a nonzero tax. An invoice whose tax
    ''' comes out as zero, for example with a 0% tax percentage, cannot pass.
    ''' </summary>
    Private Function DatosValidosDeFactura() As Boolean


        If Trim(txtClienteID.Text) = "" Or Trim(Me.txtReferencia.Text) = "" Or Convert.ToDecimal(Me.numTotal.Text) = 0 Or Convert.ToDecimal(Me.numImpuesto.Text) = 0 Then
            MsgBox("Datos incompletos, revisar", vbExclamation, "Aviso")
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Fills the payments grid with the applications recorded against the current invoice number.
    ''' The first cell holds AplDePagoID, which cmdVerLoteAplicDePago_Click passes to frmPagos.
    ''' </summary>
    Private Sub MostrarPagosRealizadosAFactura()
        Dim registrosDePagos As DataTable = modCxC.ObtenerPagosRealizadosAFactura(Trim(Me.txtNoDeFactura.Text))
        Me.dgvPagos.Rows.Clear()
        If registrosDePagos.Rows.Count > 0 Then

            For Each fila As DataRow In registrosDePagos.Rows
                Me.dgvPagos.Rows.Add(fila("AplDePagoID"), fila("FechaDeAplic"), fila("ImporteAPagar"))
            Next
        End If
    End Sub
    Private Sub frmFactura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When a caller supplied an invoice number it is loaded through the same Validated path
        ' used for typed numbers, so the screen ends up locked or editable according to the stored
        ' status.
        If Not RegistroAConsultar = "" Then

            Me.txtNoDeFactura.Text = Me.RegistroAConsultar
            txtNoDeFactura_Validated(sender, e)

        Else

            Me.cboStatus.SelectedText = "En Captura"
            Me.txtNoDeFactura.Focus()
            strUltimaFacturaEncontrada = ""
            blnHayCambiosPedientesDeGrabar = False

        End If

        ' Runs after any invoice load above, so the tax percentage shown is always the configured
        ' one, replacing the stored PctjeImpuesto that MostrarDatosDeFactura displayed.
        objOpciones = modOpciones.ObtenerDatosDeOpciones
        Me.numPctjeImpuesto.Text = Format(objOpciones.IMP_Porcentaje, "#######0.00")

    End Sub

    Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click

        GuardarCambios()


    End Sub

    ''' <summary>
    ''' Offers to save pending work first. If the user chooses to save and the data is invalid, the
    ''' routine stops without clearing, so the user can correct it. Answering No discards the
    ''' changes.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                If DatosValidosDeFactura() = False Then
                    Exit Sub
                End If

                GuardarCambios()

            End If
        End If
        LimpiarPantalla()
        strUltimaFacturaEncontrada = ""
        blnHayCambiosPedientesDeGrabar = False

        HabilitarPantalla("En Captura")

        Me.txtNoDeFactura.Focus()

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the number box and is also called directly by Load, the picker and
    ''' Registrar. An empty box starts a blank capture. A known number loads the header, lines and
    ''' payments and sets the lock state from the stored status. An unknown number shows a warning
    ''' and restores the last invoice number that loaded.
    ''' </summary>
    Private Sub txtNoDeFactura_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoDeFactura.Validated

        'Si el cuadro de texto esta vacio, limpiar la pantalla y habilitar para captura
        If Trim(Me.txtNoDeFactura.Text) = "" Then
            LimpiarPantalla()
            HabilitarPantalla("En Captura")
            Exit Sub
        End If

        'Verificar si ya existe el numero de factura, traerlo y desplegar
        If modCxC.ExisteFacturaHdr(Trim(Me.txtNoDeFactura.Text)) Then
            Dim factura As clsFactura = modCxC.ObtenerDatosDeFacturaHdr(Trim(Me.txtNoDeFactura.Text))
            MostrarDatosDeFactura(factura)
            strUltimaFacturaEncontrada = factura.FacturaID
            strUltimoCLienteEncontrado = factura.ClienteID
            ' Reset after MostrarDatosDeFactura because filling the controls set the flag through
            ' their change handlers.
            blnHayCambiosPedientesDeGrabar = False

            If factura.Status = "En Captura" Then
                HabilitarPantalla("En Captura")
            Else
                HabilitarPantalla("Registrada")
            End If
            MostrarPagosRealizadosAFactura()

        Else
            'Es un registro nuevo
            MsgBox("Lote de Factura no existe", vbExclamation, "Aviso")
            ' Restores the previous valid number. The screen contents are not reloaded, so they
            ' still show whatever was there before.
            Me.txtNoDeFactura.Text = ""
            Me.txtNoDeFactura.Text = strUltimaFacturaEncontrada

        End If

    End Sub
    ''' <summary>
    ''' Discards edits by re-reading the stored invoice. With an empty or unknown number it falls
    ''' back to a blank capture.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        'Si el cuadro de texto esta vacio, limpiar la pantalla y habilitar para captura
        If Trim(Me.txtNoDeFactura.Text) = "" Then
            LimpiarPantalla()
            HabilitarPantalla("En Captura")
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If

        'Verificar si ya existe el numero de la factura, traerlo y desplegar
        If modCxC.ExisteFacturaHdr(Me.txtNoDeFactura.Text) Then
            Dim objFactura = modCxC.ObtenerDatosDeFacturaHdr(Me.txtNoDeFactura.Text)
            MostrarDatosDeFactura(objFactura)
            strUltimaFacturaEncontrada = objFactura.FacturaID
            Me.cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False

            If objFactura.Status = "En Captura" Then
                HabilitarPantalla("En Captura")
            Else
                HabilitarPantalla("Registrada")
            End If

        Else

            LimpiarPantalla()
            HabilitarPantalla("En Captura")

        End If

        Me.txtNoDeFactura.Focus()

    End Sub

    ''' <summary>
    ''' F3 opens the invoice picker. Then the key is classified as a digit, letter or backspace, and
    ''' anything else is blocked in the KeyPress that follows.
    ''' </summary>
    Private Sub txtNoDeFactura_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoDeFactura.KeyDown

        If e.KeyCode = Keys.F3 Then
            Call cmdPVNoDeLote_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the shared list form with a query of all invoice headers, newest number first.
    ''' </summary>
    Private Sub cmdPVNoDeLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVNoDeLote.Click
        Dim buscador As frmListaDePV = New frmListaDePV()
        buscador.ConsultaDeSeleccion = "Select NoFactura, ClienteID, FechaFactura, Total, Saldo, Status from datosenfacturahdr order by NoFactura Desc"
        buscador.NombreDeConsulta = "Facturas Creadas"
        buscador.ShowDialog()
        ' Setting Text does not raise Validated, so it is called here, only when an invoice was
        ' selected. An empty return value takes the empty-number branch and clears the screen.
        If buscador.AccionSeleccionada = "Seleccionar" Then
            Me.txtNoDeFactura.Text = buscador.ValorDeRetorno
            Call txtNoDeFactura_Validated(sender, e)
            Me.txtNoDeFactura.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Swallows the character when the preceding KeyDown marked the key as not allowed.
    ''' </summary>
    Private Sub txtNoDeFactura_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoDeFactura.KeyPress

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The new line goes into the grid only; nothing is written to the database until
    ''' GuardarCambios, which is why the pending flag is set. LineaID and NoFactura are left empty
    ''' for the save to fill from the invoice number.
    ''' </summary>
    Private Sub cmdAgregarPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregarPartida.Click
        'Mostrando los datos de los articulos vendidos
        Dim frmdetalle As New frmAgregarEditarPartidaFactura()
        frmdetalle.ShowDialog()
        frmdetalle.Text = "Agregar Partida de Factura"

        If frmdetalle.strResultado = "Aceptar" Then
            Me.dgvDetalleDeTrans.Rows.Add("", "", frmdetalle.getArticuloID(), frmdetalle.getDescripcion(), frmdetalle.getAlmacenID(),
                            frmdetalle.getLocalizacionID(), frmdetalle.getCantidad(), frmdetalle.getUnidadMedida(), frmdetalle.getCosto(), frmdetalle.getPrecioU(), frmdetalle.getImporte())
            blnHayCambiosPedientesDeGrabar = True
            Me.cmdModificarPartida.Enabled = True
            Me.cmdEliminarPartida.Enabled = True

            ' Totals are recomputed after every line change so the header figures always match the
            ' grid.
            ActualizarTotales()

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Edits the grid's current row through the same dialog, preloaded with that row's values. The
    ''' button is enabled only when rows exist, so CurrentRow is present when reached from the
    ''' button or the grid double-click.
    ''' </summary>
    Private Sub cmdModificarPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificarPartida.Click

        Dim frmPartidas As New frmAgregarEditarPartidaFactura()
        frmPartidas.Text = "Modificar Registro"

        'Leer los datos del detalle de Transacciones 
        Dim fila As DataGridViewRow
        fila = Me.dgvDetalleDeTrans.CurrentRow

        'Enviar las variables por acceso
        frmPartidas.setVariablesAcceso(fila.Cells("ArticuloID").Value, fila.Cells("AlmacenID").Value, fila.Cells("LocalizacionID").Value,
                                          fila.Cells("Descripcion").Value, fila.Cells("UnidadDeMedida").Value, fila.Cells("Importe").Value,
                                          fila.Cells("Cantidad").Value, fila.Cells("CostoUnitario").Value, fila.Cells("PrecioUnitario").Value)

        fila = Nothing

        'Enviando el formulario para desplegarlo
        frmPartidas.ShowDialog()

        'Si se aceptaron los cambios, debemos actualizar el DataGridView
        If frmPartidas.strResultado = "Aceptar" Then
            ' The current row is read again after the dialog closes, and that row receives the
            ' edited values.
            fila = Me.dgvDetalleDeTrans.CurrentRow
            fila.Cells("ArticuloID").Value = frmPartidas.getArticuloID()
            fila.Cells("AlmacenID").Value = frmPartidas.getAlmacenID()
            fila.Cells("LocalizacionID").Value = frmPartidas.getLocalizacionID()
            fila.Cells("Descripcion").Value = frmPartidas.getDescripcion()
            fila.Cells("UnidadDeMedida").Value = frmPartidas.getUnidadMedida()
            fila.Cells("Importe").Value = frmPartidas.getImporte()
            fila.Cells("Cantidad").Value = frmPartidas.getCantidad()
            fila.Cells("CostoUnitario").Value = frmPartidas.getCosto()
            fila.Cells("PrecioUnitario").Value = frmPartidas.getPrecioU()

            blnHayCambiosPedientesDeGrabar = True
            ActualizarTotales()

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Removes the current row, and disables edit and delete once the grid is empty so
    ''' cmdModificarPartida_Click never runs without a row.
    ''' </summary>
    Private Sub cmdEliminarPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminarPartida.Click
        If Me.dgvDetalleDeTrans.RowCount > 0 Then

            Me.dgvDetalleDeTrans.Rows.Remove(Me.dgvDetalleDeTrans.CurrentRow)
            If Me.dgvDetalleDeTrans.RowCount = 0 Then
                Me.cmdEliminarPartida.Enabled = False
                Me.cmdModificarPartida.Enabled = False
            End If

            blnHayCambiosPedientesDeGrabar = True
            ActualizarTotales()

        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the header and its detail rows by the number shown.
    ''' Afterwards the screen is cleared and Borrar disabled, but the other buttons keep their
    ''' previous state.
    ''' </summary>
    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click

        If Trim(Me.txtNoDeFactura.Text) <> "" Then
            If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.Question + _
                      MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                'Eliminar los registros de la base de datos
                modCxC.BorrarFacturaioHdr(Me.txtNoDeFactura.Text)
                modCxC.BorrarDetalleDeFacturaHdr(Me.txtNoDeFactura.Text)

                'Reconfigurar la pantalla para next entry
                LimpiarPantalla()
                Me.txtNoDeFactura.Focus()
                blnHayCambiosPedientesDeGrabar = False
                Me.cmdBorrar.Enabled = False
                strUltimaFacturaEncontrada = ""

            End If
        End If

    End Sub

    ''' <summary>
    ''' Registering is ordered: stock check, save of pending changes, apply, reload. Any line with
    ''' insufficient stock stops everything before anything is saved or applied.
    ''' </summary>
    Private Sub cmdRegistrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click

        'Validar que existencia se haya registrada para cubrir la cantidad a vender
        Dim booExiste = ValidarExistencia()
        If booExiste = True Then
            Exit Sub
        End If
        ' Lines and fields not yet saved are saved first, so the invoice on screen is the one registered.
        If blnHayCambiosPedientesDeGrabar = True Then
            If DatosValidosDeFactura() = False Then Exit Sub
            GuardarCambios()
        End If
        ' Applies the invoice by the number in the text box, which GuardarCambios has just filled
        ' when the invoice was new.
        modCxC.AplicarFacturaACliente(Me.txtNoDeFactura.Text)
        ' Reloading through Validated re-reads the header with the status stored after applying;
        ' for any status other than "En Captura" the screen is then locked through
        ' HabilitarPantalla("Registrada").
        Call txtNoDeFactura_Validated(sender, e)
        MessageBox.Show("La Factura ha sido registrada.", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Opens the list of active clients and copies the chosen ID, then fills the name, credit days
    ''' and discount from the client record. Setting numDesc fires numDesc_ValueChanged, which
    ''' recomputes totals when the invoice already has a subtotal. Setting the ID fires TextChanged,
    ''' which marks the invoice as changed.
    ''' </summary>
    Private Sub cmdPVClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVClientes.Click
        Dim buscador As frmListaDePV = New frmListaDePV()
        buscador.ConsultaDeSeleccion = "Select ClienteID, Nombre, PctjeDescuento, DiasDeCredito, LimiteDeCredito, CreditoDisponible from clientes where status = 'Activo'"
        buscador.NombreDeConsulta = "Clientes Activos"
        buscador.ShowDialog()
        Me.txtClienteID.Text = buscador.ValorDeRetorno
        strUltimoCLienteEncontrado = buscador.ValorDeRetorno
        Me.lblNombreDeCliente.Text = modClientes.fnObtenerNombreCliente(Me.txtClienteID.Text)
        Me.numDiasDeCredito.Value = modClientes.fnObtenerDiasCredito(Me.txtClienteID.Text)
        Me.numDesc.Value = modClientes.fnObtenerDescuentoCliente(Me.txtClienteID.Text)
        Me.numDescuento.Text = Me.numDesc.Value
        Me.txtClienteID.Focus()

    End Sub
    ''' <summary>
    ''' Same rules as the invoice number box: F3 opens the client picker, and only digits, letters
    ''' and backspace get through.
    ''' </summary>
    Private Sub txtClienteID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClienteID.KeyDown

        If e.KeyCode = Keys.F3 Then
            Call cmdPVClientes_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub
    Private Sub txtClienteID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClienteID.KeyPress

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Example: 10% on a subtotal of 150.00 shows 10.00 as the percentage and 15.00 as the discount
    ''' amount. The totals are recomputed first only when the displayed subtotal is above zero.
    ''' </summary>
    Private Sub numDesc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDesc.ValueChanged

        If Val(Me.numSubTotal.Text) > 0 Then
            ActualizarTotales()
        End If
        Me.numDescuento.Text = Format(Me.numDesc.Value, "#######0.00")
        Me.lblImporteDeDesc.Text = Format(Me.numDesc.Value / 100 * Val(Me.numSubTotal.Text), "#######0.00")
        blnHayCambiosPedientesDeGrabar = True

    End Sub

    ''' <summary>
    ''' An empty ID clears the client-derived fields. An existing ID loads the name, credit days and
    ''' discount. An unknown ID shows a warning and puts back the last client confirmed to exist.
    ''' </summary>
    Private Sub txtClienteID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClienteID.Validated

        'Si el campo está vacio, limpiar los campos asociados
        If Trim(Me.txtClienteID.Text) = "" Then
            Me.lblNombreDeCliente.Text = ""
            Me.numDiasDeCredito.Value = 0
            Me.numDesc.Value = 0
            Exit Sub
        End If

        'Verificar si ya existe el numero de cliente, traerlo y desplegar los campos del cliente
        Dim strNumCliente As String = Me.txtClienteID.Text
        If Trim(strNumCliente) <> "" Then
            If modClientes.ExisteCLiente(strNumCliente) Then
                Dim cliente As clsCliente = modClientes.ObtenerDatosDeCliente(strNumCliente)
                Me.lblNombreDeCliente.Text = cliente.Nombre
                Me.numDiasDeCredito.Value = cliente.DiasDeCredito
                ' Setting the discount here fires numDesc_ValueChanged, which recomputes totals
                ' with the client's percentage when lines exist.
                Me.numDesc.Value = cliente.PctjeDescuento
                blnHayCambiosPedientesDeGrabar = True
                strUltimoCLienteEncontrado = strNumCliente
            Else
                MsgBox("Cliente no registrado, revisar", vbExclamation, "Aviso")
                Me.txtClienteID.Text = strUltimoCLienteEncontrado
            End If
        End If

    End Sub

    Private Sub txtClienteID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClienteID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub dtpFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' The due date always follows the invoice date plus the credit days, for example 30 days after
    ''' the invoice date. Changing dtpFecha alone does not move it.
    ''' </summary>
    Private Sub numDiasDeCredito_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numDiasDeCredito.ValueChanged
        'Actualizar fecha de vencimiento
        Me.dtpVencimiento.Value = dtpFecha.Value.AddDays(numDiasDeCredito.Value)
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub dtpVencimiento_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpVencimiento.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub txtLoteSalida_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoteSalida.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub txtReferencia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReferencia.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtComentarios_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComentarios.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Two separate prompts. The first warns when a numbered invoice still in "En Captura" is being
    ''' closed, and answering No cancels the close. The second offers to save pending changes
    ''' without running DatosValidosDeFactura, and answering No closes and discards them.
    ''' </summary>
    Private Sub frmFactura_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Saliendo del formulario (cerrar) con una Factura abierta
        If Trim(Me.txtNoDeFactura.Text) <> "" And Trim(Me.cboStatus.Text) = "En Captura" Then ' Factura abierta
            If MsgBox("La Factura aún no ha sido aplicada, ¿desea cerrar la pantalla?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        'Verificar si hay cambios pendientes por guardar
        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mensaje") = MsgBoxResult.Yes Then
                GuardarCambios()
            End If
        End If

    End Sub

    Private Sub cmdCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        'cerrar la pantalla
        Me.Close()
    End Sub


    ''' <summary>
    ''' Opens the payment application of the selected row, but only when the user has access to
    ''' frmPagos; otherwise that form is disposed without being shown.
    ''' </summary>
    Private Sub cmdVerLoteAplicDePago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerLoteAplicDePago.Click
        If Me.dgvPagos.RowCount <> 0 Then

            Dim frmPagos As frmPagos
            frmPagos = New frmPagos
            If frmPagos.blnTienePermiso = False Then
                frmPagos.Dispose()
                Exit Sub
            Else
                If Me.dgvPagos.RowCount > 0 Then
                    frmPagos.RegistroAConsultar = dgvPagos.CurrentRow.Cells(0).Value
                    frmPagos.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a payment row behaves like the view button, but only while that button is
    ''' enabled.
    ''' </summary>
    Private Sub dgvPagos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPagos.DoubleClick

        If Me.cmdVerLoteAplicDePago.Enabled = True Then
            Call cmdVerLoteAplicDePago_Click(sender, e)
        End If

    End Sub

    Private Sub dgvPagos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPagos.CellContentClick

    End Sub

    ''' <summary>
    ''' Only digits, letters and backspace are allowed in the reference.
    ''' </summary>
    Private Sub txtReferencia_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReferencia.KeyDown
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtReferencia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReferencia.KeyPress

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Comments accept any character except the single quote, which is blocked in the following
    ''' KeyPress.
    ''' </summary>
    Private Sub txtComentarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComentarios.KeyDown
        blnEsCaracterPermitido = True
        If modFuncionesDeUsoGeneral.CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    Private Sub txtComentarios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComentarios.KeyPress

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Selects the whole value on entry, so typing replaces it instead of appending.
    ''' </summary>
    Private Sub numDiasDeCredito_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDiasDeCredito.GotFocus
        Me.numDiasDeCredito.Select(0, Me.numDiasDeCredito.Text.Length)
    End Sub
    Private Sub numDesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDesc.GotFocus
        Me.numDesc.Select(0, Me.numDesc.Text.Length)
    End Sub

    Private Sub dgvDetalleDeTrans_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetalleDeTrans.CellContentClick

    End Sub

    ''' <summary>
    ''' A double-click edits the current line only while editing is allowed, which HabilitarPantalla
    ''' controls through the enabled state of cmdModificarPartida.
    ''' </summary>
    Private Sub dgvDetalleDeTrans_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetalleDeTrans.DoubleClick
        If cmdModificarPartida.Enabled Then
            Call cmdModificarPartida_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Opens the linked inventory issue batch in read mode, provided a batch number is shown and
    ''' the user has access to that form.
    ''' </summary>
    Private Sub cmdVerLoteSalida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerLoteSalida.Click
        'Desplegando el lote de salida asociado a la factura
        If Trim(Me.txtLoteSalida.Text) <> "" Then


            Dim frmSalidasDInventario As frmSalidasDeInventario
            frmSalidasDInventario = New frmSalidasDeInventario
            If frmSalidasDInventario.blnTienePermiso = False Then
                frmSalidasDInventario.Dispose()
                Exit Sub

            Else
                frmSalidasDInventario.RegistroAConsultar = Trim(Me.txtLoteSalida.Text)
                frmSalidasDInventario.ShowDialog()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the service order only when the reference starts with "OS"; other references are
    ''' ignored without a message.
    ''' </summary>
    Private Sub cmdVerOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerOrden.Click
        'Desplegando la Orden de Servicio asociada
        If Trim(Me.txtReferencia.Text) = "" Or Strings.Left(Trim(Me.txtReferencia.Text), 2) <> "OS" Then Exit Sub

        Dim frmOrden As frmOrdenDeServicio
        frmOrden = New frmOrdenDeServicio
        If frmOrden.blnTienePermiso = False Then
            frmOrden.Dispose()
            Exit Sub

        Else
            frmOrden.RegistroAConsultar = Trim(Me.txtReferencia.Text)
            frmOrden.ShowDialog()
        End If

    End Sub
End Class
