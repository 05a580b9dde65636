' Captures supplier payment lots, where one payment amount (a plain payment or money taken from a
' supplier advance) is split across invoices listed in a grid, then saves, applies or deletes
' them. Lookups of lot, supplier and advance run through the Validated handlers, which fill the
' screen from modPagosAProveedores, modProveedores and modAnticiposProveedores. The picker buttons
' and F3 feed those same handlers. The change handlers raise a shared pending-changes flag, which
' saving, loading, starting a new lot and closing check and reset. A lot in "En Captura" can be
' edited, saved, deleted and applied, while any other status locks the screen. Applying saves
' first, then checks totals and balances against the database.
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Public Class frmPagosAProveedores

    ''' <summary>
    ''' True while the screen holds edits not yet saved. The change handlers set it, including for
    ''' changes made by code. Saving, loading, deleting and starting a new lot clear it.
    ''' cmdNuevo_Click and the Closing handler check it before dropping the screen.
    ''' </summary>
    Private blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' Connection used by SaldoDeAnticipo, which opens and closes it around a single query.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Last lot, supplier and advance found, plus the last accepted payment amount. A failed lookup
    ''' or a rejected amount puts these values back instead of leaving invalid text in the field.
    ''' </summary>
    Private strUltPagoEncontrado As String
    Private strUltimoProveedorEncontrado As String
    Private strUltimoAnticipoEncontrado As String
    Private dblUltimoImporteAAplicar As Double
    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    Private strValorDeRetorno As String
    Private blnpermiso As Boolean = True
    Private strProveedorAPagar As String
    Private strTipo As String
    Private strRegistroAConsultar As String
    ''' <summary>
    ''' Written by the KeyDown handlers of the lot, supplier and advance boxes and read by the
    ''' matching KeyPress handler, which runs after KeyDown for the same key. One flag serves all
    ''' three boxes because only the focused box receives keys.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    ''' <summary>
    ''' Entry modes the caller sets before showing the form, read in frmPagos_Load. A lot number
    ''' opens that lot; otherwise a supplier ID starts a new payment for that supplier.
    ''' ValorDeRetorno receives the lot on screen when the form closes.
    ''' </summary>
    Public Property RegistroAConsultar() As String
        Get
            Return strRegistroAConsultar
        End Get
        Set(ByVal value As String)
            strRegistroAConsultar = value
        End Set
    End Property

    Public Property ProveedorAPagar() As String
        Get
            Return strProveedorAPagar
        End Get
        Set(ByVal value As String)
            strProveedorAPagar = value
        End Set
    End Property

    Public Property Tipo() As String
        Get
            Return strTipo
        End Get
        Set(ByVal value As String)
            strTipo = value
        End Set
    End Property

    Public Property ValorDeRetorno() As String
        Get
            Return strValorDeRetorno
        End Get
        Set(ByVal value As String)
            strValorDeRetorno = value
        End Set
    End Property

    ''' <summary>
    ''' Checks the session user's access right once, at construction. blnTienePermiso exposes the
    ''' result so the caller can decline to show the form, as cmdVerFacturaSeleccionada_Click does
    ''' with frmPasivos.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "704") = False Then
            blnpermiso = False
        End If
    End Sub

    Public Function blnTienePermiso() As Boolean

        Return blnpermiso

    End Function

    ''' <summary>
    ''' Checks the required header fields before a save: the supplier, a nonzero payment amount and,
    ''' for an advance, the advance lot and a nonzero advance amount. It shows one generic warning
    ''' on the first failure. It does not look at the grid or the totals, which cmdAplicar_Click
    ''' checks later.
    ''' </summary>
    Private Function DatosValidosDePagoProveedor() As Boolean
        If Trim(txtProveedorID.Text) = "" Or numImporteDePago.Value = 0 Or (cboFormaEgreso.SelectedIndex > 0 And Trim(txtReferencia.Text = "")) Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Return False
        End If

        ' Index 1 is the advance type, the case the other methods test by the text "Anticipo".
        If cboTipo.SelectedIndex = 1 Then  'Anticpo
            If Trim(txtLoteAnticipo.Text) = "" Or numImporteAnticipo.Value = 0 Then
                MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Updates the lot when it already exists in the database; otherwise it inserts it under the
    ''' next number from SigNumDePagoProveedor. That number is written back to txtLoteDePago so
    ''' later saves of the same screen take the update path. Both paths clear the pending flag and
    ''' return the toolbar to the editable state. Callers run DatosValidosDePagoProveedor first.
    ''' </summary>
    Private Sub GuardarCambios()
        Dim buferPago As ClsPagosAProveedor

        buferPago = LlenarBufferConValoresDeCampos()

        If modPagosAProveedores.ExistePagoProveedor(txtLoteDePago.Text) Then
            modPagosAProveedores.ActualizarPagoProveedor(buferPago)
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")

            blnHayCambiosPedientesDeGrabar = False

            Me.HabilitarBarraDeHerramientasPara("En Captura")

        Else
            buferPago.PagoID = modPagosAProveedores.SigNumDePagoProveedor
            modPagosAProveedores.AgregarPagoProveedor(buferPago)

            Me.txtLoteDePago.Text = buferPago.PagoID
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")

            blnHayCambiosPedientesDeGrabar = False

            Me.HabilitarBarraDeHerramientasPara("En Captura")
        End If
    End Sub

    ''' <summary>
    ''' Copies the header fields and every grid row into a new payment object. Grid cells are read
    ''' by column name, so renaming a grid column breaks this method. FechaFactura is converted
    ''' explicitly because rows added by cmdAgregarPagoAFactura_Click hold the date as formatted
    ''' text.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As ClsPagosAProveedor
        Dim buferPago As New ClsPagosAProveedor
        Dim buferDetPago As ClsPagosAProveedor.ClsPagosProvDet

        With buferPago
            .PagoID = Me.txtLoteDePago.Text
            .Fecha = Me.dtpFecha.Text
            .ProveedorID = Me.txtProveedorID.Text
            .TipoAplicacion = Me.cboTipo.Text
            .AnticipoID = Me.txtLoteAnticipo.Text
            .FechaAnticipo = Me.dtpFechaAnticipo.Value
            .ImporteAnticipo = Me.numImporteAnticipo.Value
            .FormaDePago = Me.cboFormaEgreso.Text
            .Referencia = Me.txtReferencia.Text
            .SaldoAnticipo = Me.numSaldoDeAnticipo.Value
            .ImportePorAplicar = Me.numImporteDePago.Text
            .TotalAplicado = Me.numTotalAplicado.Text
            .Status = Me.cboStatus.Text

            For Each fila As DataGridViewRow In Me.dgvDetalleDePagos.Rows
                buferDetPago = New ClsPagosAProveedor.ClsPagosProvDet
                buferDetPago.PagoID = Me.txtLoteDePago.Text
                buferDetPago.NoFactura = fila.Cells("NoFactura").Value
                buferDetPago.Refer = fila.Cells("Referencia").Value
                buferDetPago.FechaFactura = Convert.ToDateTime(fila.Cells("FechaFactura").Value)
                buferDetPago.ImporteFactura = fila.Cells("ImporteFactura").Value
                buferDetPago.SaldoFactura = fila.Cells("Saldo").Value
                buferDetPago.ImportePagar = fila.Cells("ImporteAPagar").Value
                .DatellesPago.Add(buferDetPago)
            Next
        End With

        Return buferPago

    End Function

    ''' <summary>
    ''' Resets every header field to the values of a fresh payment and empties the grid. These
    ''' assignments fire the change handlers and leave the pending flag set, so callers that need a
    ''' clean state clear the flag and the last-found IDs themselves.
    ''' </summary>
    Private Sub LimpiarPantalla()

        Me.txtLoteDePago.Text = ""
        Me.dtpFecha.Value = Now
        Me.txtProveedorID.Text = ""
        Me.lblNombreDeProveedor.Text = ""
        Me.cboTipo.Text = "Pago"
        Me.txtLoteAnticipo.Text = ""
        Me.dtpFechaAnticipo.Value = Now
        Me.numImporteAnticipo.Value = 0
        Me.numSaldoDeAnticipo.Value = 0
        Me.cboFormaEgreso.Text = "Efectivo"
        Me.txtReferencia.Text = ""
        Me.numImporteDePago.Value = 0
        Me.cboStatus.Text = "En Captura"
        LimpiarGridDePagos()

    End Sub

    ''' <summary>
    ''' Fills the screen from a loaded payment. It records the supplier as last found, so a later
    ''' txtProveedorID_Validated sees no change of supplier and does not wipe the advance fields and
    ''' grid filled here. The assignments set the pending flag, which callers then clear.
    ''' </summary>
    Private Sub MostrarDatosDePago(ByVal buferPago As ClsPagosAProveedor)
        With buferPago
            Me.txtLoteDePago.Text = .PagoID
            Me.dtpFecha.Text = .Fecha
            Me.txtProveedorID.Text = .ProveedorID
            strUltimoProveedorEncontrado = .ProveedorID
            Me.lblNombreDeProveedor.Text = modProveedores.ObtenerNombreProveedor(.ProveedorID)
            ' Must stay before the advance fields, amounts and grid. Changing the type runs
            ' cboTipo_SelectedIndexChanged, which clears all of them, so moving this line lower
            ' would erase the loaded values.
            Me.cboTipo.Text = .TipoAplicacion
            Me.txtLoteAnticipo.Text = .AnticipoID
            Me.dtpFechaAnticipo.Text = .FechaAnticipo
            Me.numImporteAnticipo.Value = .ImporteAnticipo
            Me.numSaldoDeAnticipo.Value = .SaldoAnticipo
            Me.cboFormaEgreso.Text = .FormaDePago
            Me.txtReferencia.Text = .Referencia
            Me.numImporteDePago.Text = .ImportePorAplicar
            Me.numTotalAplicado.Text = .TotalAplicado
            Me.cboStatus.Text = .Status


            Call CargarGridConDetalleDePago(.DatellesPago)
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the detail list. The argument order of Rows.Add must match the grid
    ''' columns: line ID, invoice, reference, date, amount, balance, amount to pay.
    ''' cmdVerFacturaSeleccionada_Click relies on that order when it reads the invoice from
    ''' Cells(1). Totals are recomputed from the rows just added.
    ''' </summary>
    Private Sub CargarGridConDetalleDePago(detalles As List(Of ClsPagosAProveedor.ClsPagosProvDet))
        Me.dgvDetalleDePagos.Rows.Clear()
        For Each detFactura As ClsPagosAProveedor.ClsPagosProvDet In detalles
            Me.dgvDetalleDePagos.Rows.Add(detFactura.LineaID, detFactura.NoFactura, detFactura.Refer, detFactura.FechaFactura, detFactura.ImporteFactura, detFactura.SaldoFactura, detFactura.ImportePagar)
        Next
        ActualizarTotales()
    End Sub

    ''' <summary>
    ''' Compares the advance balance now stored in the database with the balance captured on the
    ''' lot. The two count as equal when they match after rounding or after truncating to two
    ''' decimals. Example: 150.006 against 150.00 rounds to 150.01 and 150.00, but both truncate to
    ''' 150.00, so the check passes. 150.02 against 150.00 fails both tests and shows the warning.
    ''' The result stays True unless the values still differ.
    ''' </summary>
    Private Function SaldoDeAnticipoCorrecto() As Boolean
        Dim dblSaldoDelAnticipo As Double
        Dim dblSaldoRegistrodoEnElLote As Double
        Dim dblSaldoAnticipoRed2Dec As Double
        Dim dblSaldoRegistrodoEnElLoteRed2Dec As Double
        Dim dblSaldoAnticipoTruncada2Dec As Double
        Dim dblSaldoRegistrodoEnElLoteTrunc2Dec As Double

        SaldoDeAnticipoCorrecto = True

        dblSaldoDelAnticipo = SaldoDeAnticipo(Me.txtLoteAnticipo.Text)
        dblSaldoRegistrodoEnElLote = Me.numSaldoDeAnticipo.Value

        dblSaldoAnticipoRed2Dec = Math.Round(dblSaldoDelAnticipo, 2)
        dblSaldoRegistrodoEnElLoteRed2Dec = Math.Round(dblSaldoRegistrodoEnElLote, 2)
        dblSaldoAnticipoTruncada2Dec = modFuncionesDeUsoGeneral.TruncateDecimal(dblSaldoDelAnticipo, 2)
        dblSaldoRegistrodoEnElLoteTrunc2Dec = modFuncionesDeUsoGeneral.TruncateDecimal(dblSaldoRegistrodoEnElLote, 2)

        ' When a two-decimal form matches, both values are replaced by it so the final inequality
        ' test passes. The truncation test runs second and may overwrite the rounded values, but
        ' both sides stay equal to each other.
        If dblSaldoAnticipoRed2Dec = dblSaldoRegistrodoEnElLoteRed2Dec Then
            dblSaldoDelAnticipo = dblSaldoAnticipoRed2Dec
            dblSaldoRegistrodoEnElLote = dblSaldoRegistrodoEnElLoteRed2Dec
        End If

        If dblSaldoAnticipoTruncada2Dec = dblSaldoRegistrodoEnElLoteTrunc2Dec Then
            dblSaldoDelAnticipo = dblSaldoAnticipoTruncada2Dec
            dblSaldoRegistrodoEnElLote = dblSaldoRegistrodoEnElLoteTrunc2Dec
        End If

        If dblSaldoDelAnticipo <> dblSaldoRegistrodoEnElLote Then
            MessageBox.Show("El Saldo registrado en el lote para el Anticipo " & Trim(Me.txtLoteAnticipo.Text) & "   ya no corresponde con su saldo actual, revisar ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If


    End Function

    ''' <summary>
    ''' Reads the current advance balance with one query and escapes the ID for MySQL. If the
    ''' connection cannot be opened, the result stays 0, and SaldoDeAnticipoCorrecto compares that 0
    ''' with the lot's balance.
    ''' </summary>
    Private Function SaldoDeAnticipo(ByVal strAnticipoID As String) As Double

        SaldoDeAnticipo = 0
        If objSql.ConectarBD() Then
            SaldoDeAnticipo = objSql.ConsultarUnDatoNumerico("Select Saldo as dato from AnticiposDeProv " & vbCrLf &
                                                             "                                                          where AnticipoID = '" & MySqlHelper.EscapeString(strAnticipoID) & "'")
            objSql.CerrarBD()
        End If

    End Function

    ''' <summary>
    ''' Editable layout for a lot in capture. The advance fields stay disabled here.
    ''' MostrarCamposDeAnticipo and txtLoteDePago_Validated re-enable the advance lot box when the
    ''' type is Anticipo. The lot box is enabled in both layouts so another lot can always be looked
    ''' up.
    ''' </summary>
    Private Sub HabilitarPantalla()
        Me.txtLoteDePago.Enabled = True
        Me.dtpFecha.Enabled = True
        Me.txtProveedorID.Enabled = True
        Me.cmdPVClientes.Enabled = True
        Me.cboTipo.Enabled = True
        Me.txtLoteAnticipo.Enabled = False
        Me.dtpFechaAnticipo.Enabled = False
        Me.numImporteAnticipo.Enabled = False
        Me.numSaldoDeAnticipo.Enabled = False
        Me.cboFormaEgreso.Enabled = True
        Me.txtReferencia.Enabled = True
        Me.numImporteDePago.Enabled = True
        Me.numTotalAplicado.Enabled = False
        Me.cboStatus.Enabled = False
        Me.cmdAgregarPagoAFactura.Enabled = True
        Me.cmdModificarPagoAFactura.Enabled = True
        Me.cmdEliminarPagoAFactura.Enabled = True
    End Sub

    ''' <summary>
    ''' Read-only layout for an applied lot. Only the lot box stays enabled, for loading another
    ''' lot.
    ''' </summary>
    Private Sub DesHabilitarPantalla()
        Me.txtLoteDePago.Enabled = True
        Me.dtpFecha.Enabled = False
        Me.txtProveedorID.Enabled = False
        Me.cmdPVClientes.Enabled = False
        Me.cboTipo.Enabled = False
        Me.txtLoteAnticipo.Enabled = False
        Me.dtpFechaAnticipo.Enabled = False
        Me.numImporteAnticipo.Enabled = False
        Me.numSaldoDeAnticipo.Enabled = False
        Me.cboFormaEgreso.Enabled = False
        Me.txtReferencia.Enabled = False
        Me.numImporteDePago.Enabled = False
        Me.numTotalAplicado.Enabled = False
        Me.cboStatus.Enabled = False
        Me.cmdAgregarPagoAFactura.Enabled = False
        Me.cmdModificarPagoAFactura.Enabled = False
        Me.cmdEliminarPagoAFactura.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets the four toolbar buttons for one of three states. "Nuevo" allows only saving, "En
    ''' Captura" allows every action, and "Aplicado" allows none. Any other text leaves the buttons
    ''' as they are.
    ''' </summary>
    Private Sub HabilitarBarraDeHerramientasPara(ByVal strSituacion As String)
        If strSituacion = "Nuevo" Then
            Me.cmdGuardar.Enabled = True
            Me.cmdBorrar.Enabled = False
            Me.cmdCancelar.Enabled = False
            Me.cmdAplicar.Enabled = False
            Exit Sub
        End If

        If strSituacion = "En Captura" Then
            Me.cmdGuardar.Enabled = True
            Me.cmdBorrar.Enabled = True
            Me.cmdCancelar.Enabled = True
            Me.cmdAplicar.Enabled = True
            Exit Sub
        End If


        If strSituacion = "Aplicado" Then
            Me.cmdGuardar.Enabled = False
            Me.cmdBorrar.Enabled = False
            Me.cmdCancelar.Enabled = False
            Me.cmdAplicar.Enabled = False
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Used for an advance, where the money comes from the advance, so the payment form and
    ''' reference are hidden. The show counterpart restores only the payment form combo. The
    ''' reference box comes back through cboFormaEgreso_SelectedIndexChanged when a non-cash form is
    ''' selected.
    ''' </summary>
    Private Sub OcultarCamposDeFormaDeIngreso()
        Me.cboFormaEgreso.Visible = False
        Me.txtReferencia.Visible = False
        Me.lblFormadeEgreso.Visible = False
        Me.lblReferencia.Visible = False

    End Sub

    Private Sub MostrarCamposDeFormaDeIngreso()
        Me.cboFormaEgreso.Visible = True
        Me.lblFormadeEgreso.Visible = True
    End Sub

    ''' <summary>
    ''' Hides the advance lot, date, amount, balance and the advance picker together with their
    ''' labels. MostrarCamposDeAnticipo shows them again and also enables the lot box and picker.
    ''' </summary>
    Private Sub OcultarCamposDeAnticipo()
        Me.lblLoteAnticipo.Visible = False
        Me.txtLoteAnticipo.Visible = False
        Me.cmdPVLoteAnticipo.Visible = False
        Me.lblFechaAnticipo.Visible = False
        Me.dtpFechaAnticipo.Visible = False
        Me.lblImporteAnticipo.Visible = False
        Me.numImporteAnticipo.Visible = False
        Me.lblSaldoDeAnticipo.Visible = False
        Me.numSaldoDeAnticipo.Visible = False
    End Sub

    Private Sub MostrarCamposDeAnticipo()
        Me.lblLoteAnticipo.Visible = True
        Me.txtLoteAnticipo.Visible = True
        Me.txtLoteAnticipo.Enabled = True
        Me.cmdPVLoteAnticipo.Visible = True
        Me.cmdPVLoteAnticipo.Enabled = True
        Me.lblFechaAnticipo.Visible = True
        Me.dtpFechaAnticipo.Visible = True
        Me.lblImporteAnticipo.Visible = True
        Me.numImporteAnticipo.Visible = True
        Me.lblSaldoDeAnticipo.Visible = True
        Me.numSaldoDeAnticipo.Visible = True
    End Sub

    ''' <summary>
    ''' Clears the advance, and also the payment amount and the applied total, which depend on the
    ''' advance for this type. Forgetting the last advance found means a later failed lookup
    ''' restores an empty box.
    ''' </summary>
    Private Sub LimpiarCamposDeAnticipo()
        Me.txtLoteAnticipo.Text = ""
        Me.dtpFechaAnticipo.Value = Now
        Me.numImporteAnticipo.Value = 0
        Me.numSaldoDeAnticipo.Value = 0
        Me.numImporteDePago.Value = 0
        Me.numTotalAplicado.Value = 0

        Me.strUltimoAnticipoEncontrado = ""
    End Sub

    ''' <summary>
    ''' Empties the grid and recomputes the total, which becomes 0.
    ''' </summary>
    Private Sub LimpiarGridDePagos()
        Me.dgvDetalleDePagos.Rows.Clear()
        ActualizarTotales()
    End Sub

    ''' <summary>
    ''' Edits the amount to pay of the selected row in frmAgregarEditarPagoFactProv. The guards
    ''' require rows, a supplier and a nonzero payment amount, because the dialog receives the
    ''' supplier and the amount. Only ImporteAPagar is written back, and only when the dialog
    ''' reports "Aceptar". The total is recomputed in either case.
    ''' </summary>
    Private Sub cmdModificarPagoAFactura_Click(sender As Object, e As EventArgs) Handles cmdModificarPagoAFactura.Click
        Dim frmEdicionPago As New frmAgregarEditarPagoFactProv

        If Me.dgvDetalleDePagos.RowCount = 0 Then
            Exit Sub
        End If

        If Trim(Me.txtProveedorID.Text) = "" Then
            MsgBox("No se ha captura el Numero de Cliente que realiza el pago, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If

        If Me.numImporteDePago.Value = 0 Then
            MsgBox("No se ha establecido el Importe a Aplicar, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If

        frmEdicionPago.Proveedor = Me.txtProveedorID.Text
        frmEdicionPago.ImporteDepago = Me.numImporteDePago.Value
        frmEdicionPago.strAccion = "Modificar"
        frmEdicionPago.Text = "Modificar Pago de Factura"

        'Valores para editar el registro actual del grid
        frmEdicionPago.strLoteFacturaEngrid = Me.dgvDetalleDePagos.CurrentRow.Cells("NoFactura").Value
        ' The current row's values open the dialog on the existing line instead of a blank one.
        frmEdicionPago.strReferenciaEnGrid = Me.dgvDetalleDePagos.CurrentRow.Cells("Referencia").Value
        frmEdicionPago.dtpFechaDeFacturaEnGrid = Me.dgvDetalleDePagos.CurrentRow.Cells("FechaFactura").Value
        frmEdicionPago.dblImpDeFacturaEnGrid = Me.dgvDetalleDePagos.CurrentRow.Cells("ImporteFactura").Value
        frmEdicionPago.dblSaldoDeFacturaEnGrid = Me.dgvDetalleDePagos.CurrentRow.Cells("Saldo").Value
        frmEdicionPago.dblImporteAAplicarEnGrid = Me.dgvDetalleDePagos.CurrentRow.Cells("ImporteAPagar").Value

        frmEdicionPago.ShowDialog()

        If frmEdicionPago.strResultado = "Aceptar" Then
            Me.dgvDetalleDePagos.CurrentRow.Cells("ImporteAPagar").Value = frmEdicionPago.numImporteAAplicar.Value
            blnHayCambiosPedientesDeGrabar = True
        End If
        ActualizarTotales()
    End Sub

    ''' <summary>
    ''' Removes the selected line. The total is recomputed so the comparison against the payment
    ''' amount in cmdAplicar_Click sees the new sum.
    ''' </summary>
    Private Sub cmdEliminarPagoAFactura_Click(sender As Object, e As EventArgs) Handles cmdEliminarPagoAFactura.Click
        If Me.dgvDetalleDePagos.RowCount = 0 Then
            Exit Sub
        End If

        Me.dgvDetalleDePagos.Rows.Remove(Me.dgvDetalleDePagos.CurrentRow)
        blnHayCambiosPedientesDeGrabar = True
        ActualizarTotales()

    End Sub

    ''' <summary>
    ''' Sums ImporteAPagar over all grid rows into numTotalAplicado. Example: rows of 300 and 200.50
    ''' give 500.50, and an empty grid gives 0.
    ''' </summary>
    Private Sub ActualizarTotales()
        Dim dblTotalPorAplicar As Double = 0

        If Me.dgvDetalleDePagos.RowCount > 0 Then
            For intContador = 0 To Me.dgvDetalleDePagos.RowCount - 1
                dblTotalPorAplicar = dblTotalPorAplicar + Me.dgvDetalleDePagos.Rows(intContador).Cells("ImporteAPagar").Value
            Next
        End If

        Me.numTotalAplicado.Value = dblTotalPorAplicar
    End Sub

    ''' <summary>
    ''' Compares trimmed invoice numbers, so " F12" and "F12" count as the same invoice. It scans
    ''' every row and returns True if any row matches.
    ''' </summary>
    Private Function FacturaYaRegistrada(ByVal strLoteDeFactura As String) As Boolean
        Dim blnYaRegistrada As Boolean = False
        For intContador = 0 To Me.dgvDetalleDePagos.RowCount - 1
            If Trim(CStr(Me.dgvDetalleDePagos.Rows(intContador).Cells("NoFactura").Value)) = Trim(strLoteDeFactura) Then
                blnYaRegistrada = True
            End If
        Next
        Return blnYaRegistrada
    End Function

    ''' <summary>
    ''' Reorders a text laid out as two-digit month, two-digit day and four-digit year. The last
    ''' four characters become the year, the first two the month, and characters four and five the
    ''' day, joined with hyphens.
    ''' </summary>
    Private Function FechaConFormatoMySQL(ByVal strFecha As String) As String
        Dim FechaMySQL As String
        FechaMySQL = Strings.Right(Trim(strFecha), 4) & "-" & Strings.Left(Trim(strFecha), 2) & "-" & Mid(Trim(strFecha), 4, 2)
        Return FechaMySQL
    End Function

    ''' <summary>
    ''' Checks each row's captured invoice balance against the live balance from
    ''' modCxP.SaldoDePasivo. It uses the same round-or-truncate tolerance as
    ''' SaldoDeAnticipoCorrecto. It stops at the first mismatch with a warning naming that invoice
    ''' and returns False. An empty grid returns True.
    ''' </summary>
    Private Function SaldosDeFacturasCorrectos() As Boolean

        Dim dblSaldorFacturaEnGrid As Double
        Dim dblSaldoFacturareal As Double
        Dim strLoteFactura As String
        Dim dblSaldoRed2Dec As Double
        Dim dblSaldoRed2Dec2 As Double
        Dim dblSaldoTrunc2Dec As Double
        Dim dblSaldoTrunc2Dec2 As Double

        SaldosDeFacturasCorrectos = True
        For intContador = 0 To Me.dgvDetalleDePagos.RowCount - 1 Step 1

            strLoteFactura = Me.dgvDetalleDePagos.Rows(intContador).Cells("NoFactura").Value
            dblSaldorFacturaEnGrid = Me.dgvDetalleDePagos.Rows(intContador).Cells("Saldo").Value
            dblSaldoFacturareal = modCxP.SaldoDePasivo(strLoteFactura)


            dblSaldoRed2Dec = Math.Round(dblSaldorFacturaEnGrid, 2)
            dblSaldoRed2Dec2 = Math.Round(dblSaldoFacturareal, 2)
            dblSaldoTrunc2Dec = modFuncionesDeUsoGeneral.TruncateDecimal(dblSaldorFacturaEnGrid, 2)
            dblSaldoTrunc2Dec2 = modFuncionesDeUsoGeneral.TruncateDecimal(dblSaldoFacturareal, 2)

            If dblSaldoRed2Dec = dblSaldoRed2Dec2 Then
                dblSaldorFacturaEnGrid = dblSaldoRed2Dec
                dblSaldoFacturareal = dblSaldoRed2Dec2
            End If

            If dblSaldoTrunc2Dec = dblSaldoTrunc2Dec2 Then
                dblSaldorFacturaEnGrid = dblSaldoTrunc2Dec
                dblSaldoFacturareal = dblSaldoTrunc2Dec2
            End If


            If dblSaldorFacturaEnGrid <> dblSaldoFacturareal Then
                MessageBox.Show("El Saldo registrado en el lote para la factura " & Trim(strLoteFactura) & "   ya no corresponde con su saldo actual, revisar ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Next

    End Function

    ''' <summary>
    ''' Picks one of three entry modes from the caller's properties. Opening a lot reuses
    ''' txtLoteDePago_Validated. Starting for a supplier reuses txtProveedorID_Validated, then calls
    ''' cboTipo_SelectedIndexChanged directly to force the Pago layout, because setting the combo to
    ''' the text it already shows raises no event. The plain mode resets the last-found values and
    ''' the pending flag.
    ''' </summary>
    Private Sub frmPagos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If RegistroAConsultar <> "" Then
            Me.txtLoteDePago.Text = RegistroAConsultar
            Me.txtLoteDePago_Validated(sender, e)
        ElseIf ProveedorAPagar <> "" Then
            Me.txtProveedorID.Text = ProveedorAPagar
            Call txtProveedorID_Validated(sender, e)
            Me.cboTipo.Text = "Pago"
            Me.cboFormaEgreso.Text = "Efectivo"
            Me.OcultarCamposDeAnticipo()
            Me.cboStatus.Text = "En Captura"
            Call Me.cboTipo_SelectedIndexChanged(sender, e)
        Else
            Me.strUltPagoEncontrado = ""
            Me.txtLoteDePago.Focus()
            Me.txtProveedorID.Text = ""
            Me.cboTipo.Text = "Pago"
            Me.cboFormaEgreso.Text = "Efectivo"
            Me.OcultarCamposDeAnticipo()
            Me.cboStatus.Text = "En Captura"
            Me.strUltimoProveedorEncontrado = ""
            Me.strUltimoAnticipoEncontrado = ""
            Me.dblUltimoImporteAAplicar = 0
            Me.blnHayCambiosPedientesDeGrabar = False
        End If


    End Sub

    ''' <summary>
    ''' Runs two checks before closing. A lot still in capture asks for confirmation. Pending edits
    ''' offer a save, and if the user chooses to save but the data are invalid, closing is cancelled
    ''' so nothing is lost. ValorDeRetorno is set only when the close goes ahead, so the caller
    ''' receives the lot shown last, or an empty text for a screen never saved.
    ''' </summary>
    Private Sub frmPagos_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        If Trim(Me.txtLoteDePago.Text) <> "" And Trim(Me.cboStatus.Text) = "En Captura" Then
            If MsgBox("El Pago aún no ha sido aplicado, ¿desea cerrar la pantalla?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
                If DatosValidosDePagoProveedor() Then
                    GuardarCambios()
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        End If
        ValorDeRetorno = Me.txtLoteDePago.Text
    End Sub

    ''' <summary>
    ''' Starts a blank payment. Pending edits are offered for saving: Yes with invalid data aborts,
    ''' and No discards the edits. The flag is cleared after LimpiarPantalla because the clearing
    ''' itself fires the change handlers.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click

        If blnHayCambiosPedientesDeGrabar Then
            If MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
                If DatosValidosDePagoProveedor() Then
                    GuardarCambios()
                Else
                    Exit Sub
                End If
            End If
        End If

        Call LimpiarPantalla()

        strUltPagoEncontrado = ""
        Me.cmdBorrar.Enabled = False

        blnHayCambiosPedientesDeGrabar = False

        HabilitarPantalla()
        HabilitarBarraDeHerramientasPara("Nuevo")
    End Sub

    ''' <summary>
    ''' Incomplete data only shows the warning from DatosValidosDePagoProveedor and saves nothing.
    ''' </summary>
    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If DatosValidosDePagoProveedor() Then
            GuardarCambios()
        End If
    End Sub

    ''' <summary>
    ''' Lists existing lots, newest first, in the shared picker. A selection goes through
    ''' txtLoteDePago_Validated exactly like a typed lot.
    ''' </summary>
    Private Sub cmdPVLotePago_Click(sender As Object, e As EventArgs) Handles cmdPVLotePago.Click
        Dim frmPV As New frmListaDePV

        frmPV.ConsultaDeSeleccion = "Select AplDePagoID,FechaDeAplic, ProveedorID, TipoDeAplic, AnticipoID, ImpAnticipo, SaldoAnticipo, TotalAplicado, Status from aplicpagosprovhdr ORder by AplDePagoID Desc"
        frmPV.AnchoColumna1 = 100
        frmPV.AnchoColumna2 = 100
        frmPV.AnchoColumna3 = 100
        frmPV.AnchoColumna4 = 100
        frmPV.AnchoColumna5 = 100
        frmPV.NombreDeConsulta = "Aplicación de Pagos"
        frmPV.ShowDialog()

        ' Only a selection made in the picker is loaded. Cancelling leaves the screen as it was.
        If frmPV.AccionSeleccionada = "Seleccionar" Then
            Me.txtLoteDePago.Text = frmPV.ValorDeRetorno
            txtLoteDePago_Validated(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Loads the typed lot. An empty box clears the screen, and an unknown lot warns and restores
    ''' the last lot loaded. For a known lot, the layout and toolbar follow its status. The pending
    ''' flag is cleared because MostrarDatosDePago's assignments set it.
    ''' </summary>
    Private Sub txtLoteDePago_Validated(sender As Object, e As EventArgs) Handles txtLoteDePago.Validated

        If Trim(Me.txtLoteDePago.Text) = "" Then
            LimpiarPantalla()
            Exit Sub
        End If

        If modPagosAProveedores.ExistePagoProveedor(txtLoteDePago.Text) Then
            Dim BuferPago As ClsPagosAProveedor

            BuferPago = modPagosAProveedores.ObtenerDatosDePagoProveedor(txtLoteDePago.Text)

            MostrarDatosDePago(BuferPago)

            strUltPagoEncontrado = Me.txtLoteDePago.Text
            Me.cmdBorrar.Enabled = True

            blnHayCambiosPedientesDeGrabar = False

            ' Any status other than "En Captura" is treated as applied and locked.
            If BuferPago.Status = "En Captura" Then
                HabilitarPantalla()
                HabilitarBarraDeHerramientasPara("En Captura")
            Else
                DesHabilitarPantalla()
                HabilitarBarraDeHerramientasPara("Aplicado")
            End If

            ' HabilitarPantalla always disables the advance lot box, so it is enabled again here
            ' for an advance still in capture.
            If BuferPago.TipoAplicacion = "Anticipo" And BuferPago.Status = "En Captura" Then
                txtLoteAnticipo.Enabled = True
                cmdPVLoteAnticipo.Enabled = True
            ElseIf BuferPago.TipoAplicacion = "Anticipo" And BuferPago.Status = "Aplicado" Then
                txtLoteAnticipo.Enabled = False
                cmdPVLoteAnticipo.Enabled = False
            End If
        Else
            MsgBox("Lote de Pago no existe", MsgBoxStyle.Exclamation, "Aviso")
            Me.txtLoteDePago.Text = ""
            Me.txtLoteDePago.Focus()
            ' Puts back the last lot loaded, which may be an empty text if none was loaded yet.
            Me.txtLoteDePago.Text = Me.strUltPagoEncontrado
        End If
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Discards edits by reloading the lot shown from the database. A lot with no stored record,
    ''' such as one never saved, is simply cleared.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Dim buferPago As ClsPagosAProveedor

        If Trim(Me.txtLoteDePago.Text) = "" Then
            Call LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If

        If modPagosAProveedores.ExistePagoProveedor(txtLoteDePago.Text) Then
            buferPago = modPagosAProveedores.ObtenerDatosDePagoProveedor(txtLoteDePago.Text)
            Call MostrarDatosDePago(buferPago)
            strUltPagoEncontrado = Me.txtLoteDePago.Text
            Me.cmdBorrar.Enabled = True


            blnHayCambiosPedientesDeGrabar = False
        Else
            Call LimpiarPantalla()

        End If

        Me.txtLoteDePago.Focus()
    End Sub


    ''' <summary>
    ''' F3 opens the lot picker, the same action as F3 inside the lot box.
    ''' </summary>
    Private Sub frmPagos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLotePago_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the lot after confirmation and returns to a blank new payment. The pending flag is
    ''' cleared after LimpiarPantalla, whose assignments would otherwise leave it set.
    ''' </summary>
    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensaje") = MsgBoxResult.Yes Then
            modPagosAProveedores.BorrarPagoProveedor(Me.txtLoteDePago.Text)
            LimpiarPantalla()
            HabilitarBarraDeHerramientasPara("Nuevo")
            Me.dtpFecha.Focus()
            blnHayCambiosPedientesDeGrabar = False
            Me.cmdBorrar.Enabled = False
            strUltPagoEncontrado = ""
        End If
    End Sub


    ''' <summary>
    ''' A supplier chosen in the picker goes through txtProveedorID_Validated, so it is checked and
    ''' the dependent fields are reset exactly as for typed input.
    ''' </summary>
    Private Sub cmdPVClientes_Click(sender As Object, e As EventArgs) Handles cmdPVClientes.Click

        Dim frmPV As New frmListaDePV

        frmPV.ConsultaDeSeleccion = "Select  ProveedorID, Nombre from proveedores Order by ProveedorID"
        frmPV.NombreDeConsulta = "Proveedores"
        frmPV.ShowDialog()

        If frmPV.AccionSeleccionada = "Seleccionar" Then
            Me.txtProveedorID.Text = frmPV.ValorDeRetorno
            Call txtProveedorID_Validated(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' This also fires when code restores or loads the supplier, which is why loaders clear the
    ''' flag afterwards.
    ''' </summary>
    Private Sub txtProveedorID_TextChanged(sender As Object, e As EventArgs) Handles txtProveedorID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Validates, then saves, so the database holds what is checked. It then requires at least one
    ''' invoice and an applied total equal to the payment to the cent. It compares the invoice
    ''' balances, and for an advance the advance balance, with the database, then applies. A failure
    ''' after the save leaves the lot saved but still in capture. After applying, the lot is
    ''' reloaded so the screen shows the stored status and values.
    ''' </summary>
    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click

        'Si al aplicar hubo un anticipo, se toma el saldo desde la base de datos, se compara con el valor que
        'se jutifica

        If DatosValidosDePagoProveedor() = False Then
            Exit Sub
        End If

        GuardarCambios()

        If Me.dgvDetalleDePagos.RowCount = 0 Then
            MessageBox.Show("No se ha aplicado el pago a ninguna factura", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Example: a payment of 500.50 with rows of 300 and 200.50 passes. With rows of 300 and
        ' 200, the total is 500.00 and applying stops.
        If Not (Math.Round(Me.numImporteDePago.Value, 2) = Math.Round(Me.numTotalAplicado.Value, 2)) Then
            MessageBox.Show("El total aplicado no corresponde con el importe del pago, revisar", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not SaldosDeFacturasCorrectos() Then
            Exit Sub
        End If

        If Trim(Me.cboTipo.Text) = "Anticipo" Then
            If Not SaldoDeAnticipoCorrecto() Then
                Exit Sub
            End If
        End If

        modPagosAProveedores.AplicarPagoAProveedor(Me.txtLoteDePago.Text)
        txtLoteDePago_Validated(sender, e)
        MessageBox.Show("El Pago ha sido aplicado.", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
        DesHabilitarPantalla()
        HabilitarBarraDeHerramientasPara("Aplicado")

    End Sub

    ''' <summary>
    ''' Checks the supplier and shows its name. Only a supplier different from the last one found
    ''' resets the type, amounts, advance and grid, which all belong to one supplier. Validating the
    ''' same supplier again keeps them. An empty box clears the same fields. An unknown supplier
    ''' warns and restores the last supplier found.
    ''' </summary>
    Private Sub txtProveedorID_Validated(sender As Object, e As EventArgs) Handles txtProveedorID.Validated

        If Trim(Me.txtProveedorID.Text) = "" Then
            Me.lblNombreDeProveedor.Text = ""
            Me.cboTipo.Text = "Pago"
            Me.numImporteDePago.Value = 0
            Me.numTotalAplicado.Value = 0
            strUltimoProveedorEncontrado = ""
            Call LimpiarCamposDeAnticipo()
            Call LimpiarGridDePagos()
            Me.OcultarCamposDeAnticipo()
            Exit Sub
        End If

        If modProveedores.ExisteProveedor(Me.txtProveedorID.Text) Then
            Dim bufproveedor As clsProveedor

            bufproveedor = modProveedores.ObtenerDatosDeProveedor(Me.txtProveedorID.Text)
            Me.lblNombreDeProveedor.Text = bufproveedor.Nombre
            If Me.txtProveedorID.Text <> strUltimoProveedorEncontrado Then
                Me.cboTipo.Text = "Pago"
                Me.numImporteDePago.Value = 0
                Me.numTotalAplicado.Value = 0

                Call LimpiarCamposDeAnticipo()
                Me.OcultarCamposDeAnticipo()
                LimpiarGridDePagos()
                blnHayCambiosPedientesDeGrabar = True
            End If
            strUltimoProveedorEncontrado = Me.txtProveedorID.Text
        Else
            MsgBox("Cliente no existe", MsgBoxStyle.Exclamation, "Aviso")
            Me.txtProveedorID.Text = ""
            Me.txtProveedorID.Focus()
            Me.txtProveedorID.Text = strUltimoProveedorEncontrado
        End If
    End Sub

    ''' <summary>
    ''' Switching between Pago and Anticipo swaps the advance fields for the payment form fields.
    ''' Both branches clear the advance, the grid, the payment amount and the total, so lines
    ''' captured under one type never stay under the other. The pending flag is set because the grid
    ''' and amounts change.
    ''' </summary>
    Private Sub cboTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
        If Me.cboTipo.Text = "Anticipo" Then
            LimpiarCamposDeAnticipo()
            Me.MostrarCamposDeAnticipo()
            Me.OcultarCamposDeFormaDeIngreso()
        Else
            Me.cboFormaEgreso.Text = "Efectivo"
            LimpiarCamposDeAnticipo()
            Me.OcultarCamposDeAnticipo()
            Me.MostrarCamposDeFormaDeIngreso()
        End If
        LimpiarGridDePagos()
        Me.numImporteDePago.Value = 0
        Me.numTotalAplicado.Value = 0
    End Sub

    Private Sub txtLoteAnticipo_TextChanged(sender As Object, e As EventArgs) Handles txtLoteAnticipo.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numImporteDePago_ValueChanged(sender As Object, e As EventArgs) Handles numImporteDePago.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub dtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFecha.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Lists only this supplier's advances with status Registrado and a positive balance, newest
    ''' first. The supplier ID is trimmed and escaped before it goes into the query.
    ''' </summary>
    Private Sub cmdPVLoteAnticipo_Click(sender As Object, e As EventArgs) Handles cmdPVLoteAnticipo.Click

        Dim frmPV As New frmListaDePV

        frmPV.ConsultaDeSeleccion = "Select AnticipoId, FechaDeRegistro, Importe, Saldo From anticiposdeprov Where sTATUS = 'Registrado' And Saldo > 0 And ProveedorID = '" & MySqlHelper.EscapeString(Trim(Me.txtProveedorID.Text)) & "' Order by AnticipoID Desc"
        frmPV.NombreDeConsulta = "Anticipos con Saldo"

        frmPV.ShowDialog()

        If frmPV.AccionSeleccionada = "Seleccionar" Then
            Me.txtLoteAnticipo.Text = frmPV.ValorDeRetorno
            txtLoteAnticipo_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Loads the date, amount and balance of the advance typed or picked, and marks the lot as
    ''' changed. An empty box clears the advance values and the payment amount. An unknown advance
    ''' warns and restores the last advance found.
    ''' </summary>
    Private Sub txtLoteAnticipo_Validated(sender As Object, e As EventArgs) Handles txtLoteAnticipo.Validated
        Dim objAnticipoProveedor As ClsAnticipoProv

        If Trim(Me.txtLoteAnticipo.Text) = "" Then
            Me.dtpFechaAnticipo.Value = Now
            Me.numImporteAnticipo.Value = 0
            Me.numSaldoDeAnticipo.Value = 0
            Me.numImporteDePago.Value = 0
            strUltimoAnticipoEncontrado = ""
            Exit Sub
        End If


        If modAnticiposProveedores.ExisteAnticipoProveedor(Me.txtLoteAnticipo.Text) Then
            objAnticipoProveedor = modAnticiposProveedores.ObtenerDatosDeAnticipoProveedor(Me.txtLoteAnticipo.Text)
            Me.dtpFechaAnticipo.Value = objAnticipoProveedor.FechaRegistro
            Me.numImporteAnticipo.Value = objAnticipoProveedor.Importe
            Me.numSaldoDeAnticipo.Value = objAnticipoProveedor.Saldo
            blnHayCambiosPedientesDeGrabar = True
            strUltimoAnticipoEncontrado = Me.txtLoteAnticipo.Text
        Else
            MsgBox("Anticipo no existe", MsgBoxStyle.Exclamation, "Aviso")
            Me.txtLoteAnticipo.Text = strUltimoAnticipoEncontrado
            Me.txtLoteAnticipo.Focus()
        End If
    End Sub

    Private Sub numImporteAnticipo_ValueChanged(sender As Object, e As EventArgs) Handles numImporteAnticipo.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Remembers the accepted amount so numImporteDePago_Validating can restore it when a later
    ''' entry is rejected.
    ''' </summary>
    Private Sub numImporteDePago_Validated(sender As Object, e As EventArgs) Handles numImporteDePago.Validated
        dblUltimoImporteAAplicar = Me.numImporteDePago.Value
    End Sub

    Private Sub numImporteDePago_Validating(sender As Object, e As CancelEventArgs) Handles numImporteDePago.Validating
        'Si el importe del pago es Anticipo y el importe a aplicar es superior
        'al saldo del Anticipo

        ' Only while the amount can be typed: Mono validates disabled fields too when the form
        ' closes, and an applied lot shows the advance's balance after it was applied.
        If Me.numImporteDePago.Enabled And Me.cboTipo.Text = "Anticipo" And Me.numImporteDePago.Value > Math.Round(Me.numSaldoDeAnticipo.Value, 2) Then
            ' Example: an advance balance of 500.004 rounds to 500.00, so 500.01 is rejected. The
            ' last accepted amount comes back, and e.Cancel keeps the focus in the field.
            MsgBox("El importe a aplicar no puede ser mayor que el saldo del Anticipo, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Me.numImporteDePago.Value = dblUltimoImporteAAplicar
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Adds an invoice line through frmAgregarEditarPagoFactProv with blank starting values. The
    ''' supplier and a nonzero payment amount are required first because the dialog receives them.
    ''' </summary>
    Private Sub cmdAgregarPagoAFactura_Click(sender As Object, e As EventArgs) Handles cmdAgregarPagoAFactura.Click
        Dim frmPago As New frmAgregarEditarPagoFactProv


        If Trim(Me.txtProveedorID.Text) = "" Then
            MsgBox("No se ha captura el Numero de Cliente que realiza el pago, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Me.txtProveedorID.Focus()
            Me.txtProveedorID.Select()
            Exit Sub
        End If

        If Me.numImporteDePago.Value = 0 Then
            MsgBox("No se ha establecido el Importe a Aplicar, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Me.numImporteDePago.Focus()
            Me.numImporteDePago.Select(0, 20)
            Exit Sub
        End If

        frmPago.Proveedor = Me.txtProveedorID.Text
        frmPago.ImporteDepago = Me.numImporteDePago.Value

        frmPago.strAccion = "Agregar"
        frmPago.Text = "Agregar Pago de Factura"

        'Inicializar los valores en blancos
        frmPago.strLoteFacturaEngrid = ""
        frmPago.strReferenciaEnGrid = ""
        frmPago.dtpFechaDeFacturaEnGrid = Now
        frmPago.dblImpDeFacturaEnGrid = 0
        frmPago.dblSaldoDeFacturaEnGrid = 0
        frmPago.dblSaldoDeFacturaEnGrid = 0

        frmPago.ShowDialog()

        ' The duplicate check runs on the returned invoice number before the dialog result is
        ' looked at. A line is added only for "Aceptar" with an invoice not yet in the grid.
        If FacturaYaRegistrada(frmPago.txtNoDeFactura.Text) Then
            MsgBox("La factura No. " & Trim(frmPago.txtNoDeFactura.Text) & " ya fue registrada previamente en el lote de Pago, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If

        If frmPago.strResultado = "Aceptar" Then
            ' The line ID stays empty for a new row. The date is stored as dd/MM/yyyy text, which
            ' LlenarBufferConValoresDeCampos converts back when saving.
            Me.dgvDetalleDePagos.Rows.Add("", frmPago.txtNoDeFactura.Text, frmPago.txtReferencia.Text, Format((frmPago.dtpFechaDeFactura.Value), "dd/MM/yyyy"), frmPago.numImpDeFactura.Value, frmPago.numSaldoDeFactura.Value, frmPago.numImporteAAplicar.Value)
            blnHayCambiosPedientesDeGrabar = True
        End If
        ActualizarTotales()

    End Sub

    ''' <summary>
    ''' F3 opens the lot picker. The key is then classified for the KeyPress that follows. Digits,
    ''' letters and backspace pass; txtLoteDePago_KeyPress swallows anything else.
    ''' </summary>
    Private Sub txtLoteDePago_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLoteDePago.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLotePago_Click(sender, e)
        End If

        'Es barckspace o es numero o es letra
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    ''' <summary>
    ''' F3 opens the advance picker. The same digit, letter and backspace filter feeds
    ''' txtLoteAnticipo_KeyPress.
    ''' </summary>
    Private Sub txtLoteAnticipo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLoteAnticipo.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLoteAnticipo_Click(sender, e)
        End If

        'Es barckspace o es numero o es letra
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' F3 opens the supplier picker. The same digit, letter and backspace filter feeds
    ''' txtProveedorID_KeyPress.
    ''' </summary>
    Private Sub txtProveedorID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProveedorID.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVClientes_Click(sender, e)
        End If

        'Es barckspace o es numero o es letra
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole amount on entry so typing replaces it instead of appending to it.
    ''' </summary>
    Private Sub numImporteDePago_GotFocus(sender As Object, e As EventArgs) Handles numImporteDePago.GotFocus
        Me.numImporteDePago.Select(0, Me.numImporteDePago.Text.Length)
    End Sub

    ''' <summary>
    ''' Opens the selected invoice in frmPasivos, using column index 1, the invoice number. When the
    ''' user lacks access to that form, it is disposed without being shown.
    ''' </summary>
    Private Sub cmdVerFacturaSeleccionada_Click(sender As Object, e As EventArgs) Handles cmdVerFacturaSeleccionada.Click
        If Me.dgvDetalleDePagos.RowCount = 0 Then
            Exit Sub
        End If

        Dim frmVerFactura As New frmPasivos

        If Not frmVerFactura.blnTienePermiso Then
            frmVerFactura.Dispose()
            Exit Sub
        End If

        If Me.dgvDetalleDePagos.RowCount > 0 Then
            frmVerFactura.RegistroAConsultar = Me.dgvDetalleDePagos.CurrentRow.Cells(1).Value
            frmVerFactura.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' Double-click edits the row only while the edit button is enabled, which HabilitarPantalla
    ''' allows and DesHabilitarPantalla prevents.
    ''' </summary>
    Private Sub dgvDetalleDePagos_DoubleClick(sender As Object, e As EventArgs) Handles dgvDetalleDePagos.DoubleClick
        If cmdModificarPagoAFactura.Enabled Then
            cmdModificarPagoAFactura_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Swallows the character when the preceding KeyDown marked it as not allowed.
    ''' </summary>
    Private Sub txtLoteDePago_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLoteDePago.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtProveedorID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProveedorID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtLoteAnticipo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLoteAnticipo.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The status and advance change handlers only mark pending edits. They also fire when code
    ''' fills the screen.
    ''' </summary>
    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub dtpFechaAnticipo_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaAnticipo.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numSaldoDeAnticipo_ValueChanged(sender As Object, e As EventArgs) Handles numSaldoDeAnticipo.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cboFormaEgreso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFormaEgreso.SelectedIndexChanged
        'El campo Referencia, solo aplica para: Cheque y Deposito
        If Me.cboFormaEgreso.Text = "Efectivo" Then
            ' Cash has no reference, so any text typed earlier is cleared and not saved with the
            ' lot.
            Me.txtReferencia.Text = ""
            Me.lblReferencia.Visible = False
            Me.txtReferencia.Visible = False
        Else
            Me.lblReferencia.Visible = True
            Me.txtReferencia.Visible = True
        End If
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Typing a reference marks the lot as changed, like the other captured fields.
    ''' </summary>
    Private Sub txtReferencia_TextChanged(sender As Object, e As EventArgs) Handles txtReferencia.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
End Class
