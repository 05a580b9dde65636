' Captures and applies a customer payment lot: a header (client, date, plain payment or
' application of an advance, payment method and amount) plus a grid of invoices, each with an
' amount to pay. LlenarBufferConValoresDeCampos turns the controls into a ClsPagos that modPagos
' inserts or updates, and in the other direction modPagos.ObtenerDatosDePago feeds
' MostrarDatosDePago to show a stored lot. The status drives the screen: "En Captura" is editable
' and "Aplicado" is locked. The event handlers share blnHayCambiosPedientesDeGrabar and the fields
' that remember the last valid lookups. Applying a lot saves it first, then checks totals and
' balances before calling modPagos.AplicarPagoACliente.
Imports MySql.Data.MySqlClient
Imports System.Math

Public Class frmPagos

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by the change handlers of the header fields and by grid edits. Cleared after a
    ''' save, a load, a delete or a new capture. cmdNuevo_Click and frmPagos_Closing offer to save
    ''' while it is True.
    ''' </summary>
    Private blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' Database helper used only by SaldoDeAnticipo, which opens and closes the connection around
    ''' its single query.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Last lot number that was found in the database. txtLoteDePago_Validated puts it back in the
    ''' box when an unknown lot number is typed.
    ''' </summary>
    Private strUltPagoEncontrado As String
    ''' <summary>
    ''' Last client that passed txtClienteID_Validated. A new value resets the lot's dependent data
    ''' only when it differs from this one, and an unknown client restores this value.
    ''' </summary>
    Private strUltimoClienteEncontrado As String
    ''' <summary>
    ''' Last advance whose data was loaded. txtLoteAnticipo_Validated skips reading it again and
    ''' restores it when an unknown advance is typed. LimpiarCamposDeAnticipo empties it, so the
    ''' next lookup always reads the database.
    ''' </summary>
    Private strUltimoAnticipoEncontrado As String
    ''' <summary>
    ''' Amount accepted by the last successful validation of numImporteDePago.
    ''' numImporteDePago_Validating restores it when a new amount exceeds the advance balance.
    ''' </summary>
    Private dblUltimoImporteAAplicar As Double
    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Filled in frmPagos_Closing with the lot number on screen, so the caller can read which lot
    ''' was last shown or saved.
    ''' </summary>
    Private strValorDeRetorno As String
    ''' <summary>
    ''' Starts True and is cleared in the constructor when the session user lacks the access code
    ''' checked there.
    ''' </summary>
    Private blnpermiso As Boolean = True
    ''' <summary>
    ''' Optional client set by the caller before the form loads, used to open a new capture for that
    ''' client.
    ''' </summary>
    Private strClienteQuePaga As String
    Private strTipo As String
    ''' <summary>
    ''' Optional lot number set by the caller before the form loads. When it is not empty, the form
    ''' opens that lot directly.
    ''' </summary>
    Private strRegistroAConsultar As String
    ''' <summary>
    ''' Written by the KeyDown handlers of txtLoteDePago, txtClienteID and txtLoteAnticipo and read
    ''' by their KeyPress handlers, which run right after for the same key. One flag serves all
    ''' three boxes.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' Read only in frmPagos_Load, where it takes precedence over ClienteQuePaga.
    ''' </summary>
    Public Property RegistroAConsultar() As String
        Get
            Return strRegistroAConsultar
        End Get
        Set(ByVal Value As String)
            strRegistroAConsultar = Value
        End Set
    End Property
    ''' <summary>
    ''' Used in frmPagos_Load only when RegistroAConsultar is empty.
    ''' </summary>
    Public Property ClienteQuePaga() As String
        Get
            Return strClienteQuePaga
        End Get
        Set(ByVal Value As String)
            strClienteQuePaga = Value
        End Set
    End Property
    Public Property Tipo() As String
        Get
            Return strTipo
        End Get
        Set(ByVal Value As String)
            strTipo = Value
        End Set
    End Property
    ''' <summary>
    ''' Written in frmPagos_Closing after any pending save, so a lot numbered during closing is the
    ''' one returned.
    ''' </summary>
    Public Property ValorDeRetorno() As String
        Get
            Return strValorDeRetorno
        End Get
        Set(ByVal Value As String)
            strValorDeRetorno = Value
        End Set
    End Property

    ''' <summary>
    ''' The permission is checked once here, before the form is shown, so a caller can test
    ''' blnTienePermiso and dispose the form without showing it, as cmdVerFacturaSeleccionada_Click
    ''' does with frmFactura.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        If modUsuarios.UsuarioTieneAccesoA(modDatosDeSesion.strUsuarioDeSesion, "504") = False Then
            blnpermiso = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the result of the access check made in the constructor.
    ''' </summary>
    Public Function blnTienePermiso() As Boolean
        Return blnpermiso
    End Function

#Region "Funciones para Detalle de Facturas"
    ''' <summary>
    ''' Shows one warning and returns False at the first missing piece of data. A client and a
    ''' non-zero amount are always required. A reference is required for any payment method other
    ''' than the first item in the list. When the type is not the first item, an advance lot and its
    ''' amount are required as well. The Or/And operators evaluate every operand, but all of them
    ''' are simple control reads.
    ''' </summary>
    Private Function DatosValidosDePago() As Boolean

        If Trim(txtClienteID.Text) = "" Or numImporteDePago.Value = 0 _
        Or (cboFormaIngreso.SelectedIndex > 0 And txtReferencia.Text = "") Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            DatosValidosDePago = False
            Exit Function
        End If

        If cboTipo.SelectedIndex > 0 Then 'se trata de una aplicacion de anticipo
            If Trim(txtLoteAnticipo.Text) = "" Or numImporteAnticipo.Value = 0 Then
                MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
                DatosValidosDePago = False
                Exit Function
            End If
        End If

        DatosValidosDePago = True
    End Function
    ''' <summary>
    ''' Chooses between insert and update by asking modPagos.ExistePago about the number in the box.
    ''' Both paths clear the pending flag and move the toolbar to "En Captura", which enables
    ''' Aplicar and Borrar.
    ''' </summary>
    Private Sub GuardarCambios()
        Dim objAplicPagos As ClsPagos
        Dim strLoteDePago As String

        objAplicPagos = LlenarBufferConValoresDeCampos()

        ' An existing lot is updated in place with the buffer built from the screen.
        If modPagos.ExistePago(txtLoteDePago.Text) = True Then
            modPagos.ActualizarPago(objAplicPagos)
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
            HabilitarBarraDeHerramientasPara("En Captura")
        Else
            ' A new number is taken only for a lot not yet stored. It is shown in the box after
            ' the insert, so the next save finds the lot and takes the update path.
            strLoteDePago = modPagos.SigNumDePago
            objAplicPagos.PagoID = strLoteDePago
            modPagos.AgregarPago(objAplicPagos)
            txtLoteDePago.Text = objAplicPagos.PagoID
            MsgBox("Los datos han sido guardados", MsgBoxStyle.Information, "Mensaje")
            blnHayCambiosPedientesDeGrabar = False
            HabilitarBarraDeHerramientasPara("En Captura")
        End If
    End Sub
    ''' <summary>
    ''' Reads every capture control into a new ClsPagos. The date is parsed from the picker's
    ''' displayed text with CDate, so it follows the current culture. The amount and total come from
    ''' the numeric controls' Text. Each grid row becomes one ClsPagosDet, read by column name, so
    ''' the columns can be reordered without breaking this method.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As ClsPagos
        'Procedimiento que vacia el contenido de la UI en un objeto de tipo Pagos y lo regresa
        Dim objAplicPago As New ClsPagos
        Dim objPagoDet As ClsPagos.ClsPagosDet

        objAplicPago.PagoID = txtLoteDePago.Text
        objAplicPago.Fecha = CDate(dtpFecha.Text)
        objAplicPago.ClienteID = txtClienteID.Text
        objAplicPago.TipoAplicacion = cboTipo.Text
        objAplicPago.AnticipoID = txtLoteAnticipo.Text
        objAplicPago.FechaAnticipo = dtpFechaAnticipo.Value
        objAplicPago.ImporteAnticipo = numImporteAnticipo.Value
        objAplicPago.FormaDePago = cboFormaIngreso.Text
        objAplicPago.Referencia = txtReferencia.Text
        objAplicPago.SaldoAnticipo = numSaldoDeAnticipo.Value
        objAplicPago.ImportePorAplicar = CDec(numImporteDePago.Text)
        objAplicPago.TotalAplicado = CDec(numTotalAplicado.Text)
        objAplicPago.Status = cboStatus.Text

        'Para facilitar las actualizaciones pues DBEntity no esta implementado en este sistema
        'vaciamos el contenido del grid en la lista
        For Each RowDeGrid As DataGridViewRow In dgvDetalleDePagos.Rows
            objPagoDet = New ClsPagos.ClsPagosDet
            objPagoDet.PagoID = txtLoteDePago.Text
            objPagoDet.NoFactura = CStr(RowDeGrid.Cells("NoFactura").Value) 'Posicion de la columna NoFactura
            objPagoDet.Refer = CStr(RowDeGrid.Cells("Referencia").Value) 'Posicion de la columna Referencia
            objPagoDet.FechaFactura = Convert.ToDateTime(RowDeGrid.Cells("FechaFactura").Value)
            objPagoDet.ImporteFactura = CDec(RowDeGrid.Cells("ImporteFactura").Value)
            objPagoDet.SaldoFactura = CDec(RowDeGrid.Cells("Saldo").Value) 'Posicion de la columna Saldo
            objPagoDet.ImportePagar = CDec(RowDeGrid.Cells("ImporteAPagar").Value) 'Posicion de la columna ImporteAPagar
            objAplicPago.DatellesPago.Add(objPagoDet)
        Next

        Return objAplicPago 'Regresar datos de la UI llenos en el objeto pagos

    End Function

    ''' <summary>
    ''' Resets the screen to a new cash payment in capture. Assigning these values raises the
    ''' controls' change events, which set blnHayCambiosPedientesDeGrabar, so callers that want a
    ''' clean state, such as cmdNuevo_Click and cmdBorrar_Click, clear the flag after calling this.
    ''' </summary>
    Private Sub LimpiarPantalla()
        'Procedimiento que deja en blanco los campos de texto, combos de captura y el grid
        'del formulario
        txtLoteDePago.Text = ""
        dtpFecha.Value = Now
        txtClienteID.Text = ""
        lblNombreDeCliente.Text = ""
        cboTipo.Text = "Pago"
        txtLoteAnticipo.Text = ""
        dtpFechaAnticipo.Value = Now
        numImporteAnticipo.Value = 0
        numSaldoDeAnticipo.Value = 0
        cboFormaIngreso.Text = "Efectivo"
        txtReferencia.Text = ""
        numImporteDePago.Value = 0
        cboStatus.Text = "En Captura"

        'limpiar grid
        LimpiarGridDePagos()

    End Sub
    ''' <summary>
    ''' The order of assignments matters. Setting cboTipo.Text can run cboTipo_SelectedIndexChanged,
    ''' which clears the advance fields, the grid and both amounts. For that reason the advance
    ''' data, the amounts and the grid are filled after the type. Recording
    ''' strUltimoClienteEncontrado and strUltimoAnticipoEncontrado makes later Validated events on
    ''' those boxes treat the loaded values as already found, so they don't reset the lot.
    ''' </summary>
    Private Sub MostrarDatosDePago(ByVal buferPago As ClsPagos)
        'Proceso que vacia el contenido de un objeto de pagos al formulario
        Dim pagoActual As ClsPagos

        pagoActual = buferPago

        txtLoteDePago.Text = pagoActual.PagoID
        dtpFecha.Text = CStr(pagoActual.Fecha)
        txtClienteID.Text = pagoActual.ClienteID
        strUltimoClienteEncontrado = pagoActual.ClienteID
        lblNombreDeCliente.Text = modClientes.fnObtenerNombreCliente(pagoActual.ClienteID)
        cboTipo.Text = pagoActual.TipoAplicacion
        txtLoteAnticipo.Text = pagoActual.AnticipoID
        strUltimoAnticipoEncontrado = pagoActual.AnticipoID
        dtpFechaAnticipo.Text = CStr(pagoActual.FechaAnticipo)
        numImporteAnticipo.Value = pagoActual.ImporteAnticipo
        numSaldoDeAnticipo.Value = pagoActual.SaldoAnticipo
        cboFormaIngreso.Text = pagoActual.FormaDePago
        txtReferencia.Text = pagoActual.Referencia
        ' The stored amount is written as text. numImporteDePago_Validated copies it into
        ' dblUltimoImporteAAplicar once the control validates.
        numImporteDePago.Text = CStr(pagoActual.ImportePorAplicar)
        ' This stored total is replaced right after, when loading the grid calls
        ' ActualizarTotales. The screen therefore shows the sum of the grid lines, not the stored
        ' header value.
        numTotalAplicado.Text = CStr(pagoActual.TotalAplicado)
        cboStatus.Text = pagoActual.Status

        'Vaciamos la lista en el grid
        CargarGridConDetalleDePago(pagoActual.DatellesPago)

        'Soltar referencia a objeto
        pagoActual = Nothing

    End Sub
    ''' <summary>
    ''' Rows.Add fills the cells by position, so the values must follow the grid's column order:
    ''' LineaID, NoFactura, Referencia, FechaFactura, ImporteFactura, Saldo, ImporteAPagar.
    ''' cmdVerFacturaSeleccionada_Click reads the invoice number by position as column 1.
    ''' </summary>
    Private Sub CargarGridConDetalleDePago(ByVal listaDetalles As List(Of ClsPagos.ClsPagosDet))
        'procedimiento para vacia el contenido de una lista a un objetos dgv
        'Esta funcion es utiliza para mostrar los datos del Pago en la UI
        dgvDetalleDePagos.Rows.Clear()

        ' An empty list leaves the grid empty and the total at 0.
        For Each objPagoDet As ClsPagos.ClsPagosDet In listaDetalles
            'Pasado al grid los datos del objeto
            dgvDetalleDePagos.Rows.Add(objPagoDet.LineaID, objPagoDet.NoFactura, objPagoDet.Refer, objPagoDet.FechaFactura, _
            objPagoDet.ImporteFactura, objPagoDet.SaldoFactura, objPagoDet.ImportePagar)
        Next

        ' Recomputes numTotalAplicado from the loaded lines.
        ActualizarTotales()
    End Sub

    ''' <summary>
    ''' Balances count as equal when either their Math.Round values or their TruncateDecimal values
    ''' at two places match. Both pairs are computed from the original numbers before any
    ''' reassignment. Example: database 150.004 and screen 150.00 both round to 150.00, so no
    ''' warning. Database 150.02 against screen 150.00 differs after rounding, and gives the warning
    ''' and False unless the TruncateDecimal results match.
    ''' </summary>
    Private Function SaldoDeAnticipoCorrecto() As Boolean
        'funcion para comparar el saldo establecido al iniciar el captura del pago
        'y actualizar si es menor al saldo actual
        SaldoDeAnticipoCorrecto = True

        Dim dblSaldoActualDB As Double = SaldoDeAnticipo(txtLoteAnticipo.Text)
        Dim dblSaldoActualUI As Double = CDbl(numSaldoDeAnticipo.Value)

        Dim dblActualDB As Double = Math.Round(dblSaldoActualDB, 2)
        Dim dblActualUI As Double = Math.Round(dblSaldoActualUI, 2)

        Dim db As Double = modFuncionesDeUsoGeneral.TruncateDecimal(dblSaldoActualDB, 2)
        Dim ui As Double = modFuncionesDeUsoGeneral.TruncateDecimal(dblSaldoActualUI, 2)

        If dblActualDB = dblActualUI Then
            dblSaldoActualDB = dblActualDB
            dblSaldoActualUI = dblActualUI
        End If

        If db = ui Then
            dblSaldoActualDB = db
            dblSaldoActualUI = ui
        End If

        If dblSaldoActualDB <> dblSaldoActualUI Then
            MessageBox.Show("El Saldo registrado en el lote para el Anticipo " & Trim(txtLoteAnticipo.Text) & "   ya no corresponde con su saldo actual, revisar ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SaldoDeAnticipoCorrecto = False
        End If
    End Function
    ''' <summary>
    ''' Returns 0 when the connection can't be opened. The advance ID is embedded in the SQL literal
    ''' after doubling backslashes and single quotes, because MySQL treats the backslash as an
    ''' escape inside quoted strings.
    ''' </summary>
    Private Function SaldoDeAnticipo(ByVal strAnticipoID As String) As Double
        'funcion para encontar el saldo del anticipo y comparar si ha variado con respecto al 
        'registrado en el lote de pago
        SaldoDeAnticipo = 0
        If objSql.ConectarBD = True Then
            SaldoDeAnticipo = CDbl(objSql.ConsultarUnDatoNumerico("Select Saldo as dato from AnticiposDeCtes " & vbCrLf & _
                                                          "                                                          where AnticipoID = '" & strAnticipoID.Replace("\", "\\").Replace("'", "''") & "'"))
            objSql.CerrarBD()
        End If
    End Function
    ''' <summary>
    ''' Makes the header and the grid buttons editable. The advance fields stay disabled here;
    ''' MostrarCamposDeAnticipo or txtLoteDePago_Validated enable the advance lot box and its picker
    ''' when the type is an advance. The total and the status stay disabled both here and in
    ''' DesHabilitarPantalla.
    ''' </summary>
    Private Sub HabilitarPantalla()
        'Proceso que habilita controles del Formulario para en edicion de los datos
        'del ultimo Lote encontrado. Habilitar los controles si se trata de una 
        'captura nueva.
        txtLoteDePago.Enabled = True
        dtpFecha.Enabled = True
        txtClienteID.Enabled = True
        cmdPVClientes.Enabled = True
        cboTipo.Enabled = True
        txtLoteAnticipo.Enabled = False
        dtpFechaAnticipo.Enabled = False
        numImporteAnticipo.Enabled = False
        numSaldoDeAnticipo.Enabled = False
        cboFormaIngreso.Enabled = True
        txtReferencia.Enabled = True
        numImporteDePago.Enabled = True
        numTotalAplicado.Enabled = False
        cboStatus.Enabled = False
        cmdAgregarPagoAFactura.Enabled = True
        cmdModificarPagoAFactura.Enabled = True
        cmdEliminarPagoAFactura.Enabled = True

    End Sub
    ''' <summary>
    ''' Locks everything except txtLoteDePago, so the user can still type or pick another lot to
    ''' look up while an applied lot is shown.
    ''' </summary>
    Private Sub DesHabilitarPantalla()
        'Proceso que DesHabilita controles del Formulario si el estado del PAGO 
        'es "Aplicado"
        txtLoteDePago.Enabled = True
        dtpFecha.Enabled = False
        txtClienteID.Enabled = False
        cmdPVClientes.Enabled = False
        cboTipo.Enabled = False
        txtLoteAnticipo.Enabled = False
        dtpFechaAnticipo.Enabled = False
        numImporteAnticipo.Enabled = False
        numSaldoDeAnticipo.Enabled = False
        cboFormaIngreso.Enabled = False
        txtReferencia.Enabled = False
        numImporteDePago.Enabled = False
        numTotalAplicado.Enabled = False
        cboStatus.Enabled = False
        cmdAgregarPagoAFactura.Enabled = False
        cmdModificarPagoAFactura.Enabled = False
        cmdEliminarPagoAFactura.Enabled = False
    End Sub

#End Region

    ''' <summary>
    ''' "Nuevo" allows only saving, since nothing is stored yet to delete, reload or apply. "En
    ''' Captura" allows all four actions, and "Aplicado" allows none. Any other text leaves the
    ''' buttons as they are.
    ''' </summary>
    Private Sub HabilitarBarraDeHerramientasPara(ByVal strSituacion As String)
        If strSituacion = "Nuevo" Then
            cmdGuardar.Enabled = True
            cmdBorrar.Enabled = False
            cmdCancelar.Enabled = False
            cmdAplicar.Enabled = False
        ElseIf strSituacion = "En Captura" Then
            cmdGuardar.Enabled = True
            cmdBorrar.Enabled = True
            cmdCancelar.Enabled = True
            cmdAplicar.Enabled = True
        ElseIf strSituacion = "Aplicado" Then
            cmdGuardar.Enabled = False
            cmdBorrar.Enabled = False
            cmdCancelar.Enabled = False
            cmdAplicar.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Only hides the controls. Their values are cleared separately by LimpiarCamposDeAnticipo.
    ''' </summary>
    Private Sub OcultarCamposDeAnticipo()
        lblLoteAnticipo.Visible = False
        txtLoteAnticipo.Visible = False
        cmdPVLoteAnticipo.Visible = False
        lblFechaAnticipo.Visible = False
        dtpFechaAnticipo.Visible = False
        lblImporteAnticipo.Visible = False
        numImporteAnticipo.Visible = False
        lblSaldoDeAnticipo.Visible = False
        numSaldoDeAnticipo.Visible = False
    End Sub

    ''' <summary>
    ''' Also enables the advance lot box and its picker. The date, amount and balance stay
    ''' display-only and are filled by txtLoteAnticipo_Validated.
    ''' </summary>
    Private Sub MostrarCamposDeAnticipo()
        lblLoteAnticipo.Visible = True
        txtLoteAnticipo.Visible = True
        txtLoteAnticipo.Enabled = True
        cmdPVLoteAnticipo.Visible = True
        cmdPVLoteAnticipo.Enabled = True
        lblFechaAnticipo.Visible = True
        dtpFechaAnticipo.Visible = True
        lblImporteAnticipo.Visible = True
        numImporteAnticipo.Visible = True
        lblSaldoDeAnticipo.Visible = True
        numSaldoDeAnticipo.Visible = True
    End Sub

    ''' <summary>
    ''' Hides the reference as well, because an advance application takes no payment method.
    ''' </summary>
    Private Sub OcultarCamposDeFormaDeIngreso()
        cboFormaIngreso.Visible = False
        txtReferencia.Visible = False
        lblFormadeIngreso.Visible = False
        lblReferencia.Visible = False
    End Sub
    ''' <summary>
    ''' Shows only the method and its label. The reference's visibility is left to
    ''' cboFormaIngreso_SelectedIndexChanged, which shows it for any method other than "Efectivo".
    ''' </summary>
    Private Sub MostrarCamposDeFormaDeIngreso()
        cboFormaIngreso.Visible = True
        lblFormadeIngreso.Visible = True
    End Sub
    ''' <summary>
    ''' Also zeroes the payment amount and the applied total, because they were set against the
    ''' advance being cleared. Forgetting strUltimoAnticipoEncontrado makes the next advance lookup
    ''' read the database again.
    ''' </summary>
    Private Sub LimpiarCamposDeAnticipo()
        'Procedimiento que deja en blanco solo los campos de texto y combos de captura el
        'contenido con dato de anticipo del formulario
        txtLoteAnticipo.Text = ""
        dtpFechaAnticipo.Value = Now
        numImporteAnticipo.Value = 0
        numSaldoDeAnticipo.Value = 0
        numImporteDePago.Value = 0
        numTotalAplicado.Value = 0
        strUltimoAnticipoEncontrado = ""
    End Sub
    ''' <summary>
    ''' Clearing the rows also brings numTotalAplicado back to 0 through ActualizarTotales.
    ''' </summary>
    Private Sub LimpiarGridDePagos()
        dgvDetalleDePagos.Rows.Clear()
        ActualizarTotales()
    End Sub

    ''' <summary>
    ''' Expects the text in MM/DD/YYYY layout with two-digit month and day. It takes the last four
    ''' characters as the year, the first two as the month and characters 4-5 as the day, giving
    ''' YYYY-MM-DD. Any other layout produces a wrong string without raising an error.
    ''' </summary>
    Private Function FechaConFormatoMySQL(ByVal strFecha As String) As String
        'Funcion para conversion de una fecha con formato mm/dd/yyyy al formato yyyy-mm-dd de MySQL
        FechaConFormatoMySQL = Microsoft.VisualBasic.Right(Trim(strFecha), 4) & "-" & Microsoft.VisualBasic.Left(Trim(strFecha), 2) & "-" _
                               & Mid(Trim(strFecha), 4, 2)
    End Function

    ''' <summary>
    ''' Compares each line's stored balance with the current balance from modCxC.SaldoDeFactura,
    ''' using the same round-or-truncate tolerance as SaldoDeAnticipoCorrecto. It stops at the first
    ''' mismatch with a warning naming the invoice. An empty grid returns True.
    ''' </summary>
    Private Function SaldosDeFacturasCorrectos() As Boolean
        'Funcion para  verificar que los saldos registrados en el lote no hayan cambiado desde
        'su ultimo consultada en la base de datos
        Dim intCont As Integer
        Dim strNoFacturaAConsultar As String
        Dim dblSaldoActualDB As Double
        Dim dblSaldoActualUI As Double

        SaldosDeFacturasCorrectos = True

        For intCont = 0 To dgvDetalleDePagos.RowCount - 1
            strNoFacturaAConsultar = CStr(dgvDetalleDePagos.Rows(intCont).Cells("NoFactura").Value)
            dblSaldoActualUI = CDbl(dgvDetalleDePagos.Rows(intCont).Cells("Saldo").Value)
            dblSaldoActualDB = Convert.ToDouble(modCxC.SaldoDeFactura(strNoFacturaAConsultar))
            Dim ui As Double = Math.Round(dblSaldoActualUI, 2)
            Dim db As Double = Math.Round(dblSaldoActualDB, 2)
            Dim uiTunco As Double = modFuncionesDeUsoGeneral.TruncateDecimal(dblSaldoActualUI, 2)
            Dim dbTunco As Double = modFuncionesDeUsoGeneral.TruncateDecimal(dblSaldoActualDB, 2)

            If ui = db Then
                dblSaldoActualUI = ui
                dblSaldoActualDB = db
            End If

            If uiTunco = dbTunco Then
                dblSaldoActualUI = uiTunco
                dblSaldoActualDB = dbTunco
            End If

            If dblSaldoActualUI <> dblSaldoActualDB Then
                MessageBox.Show("El Saldo registrado en el lote para la factura " & Trim(strNoFacturaAConsultar) & "   ya no corresponde con su saldo actual, revisar ", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                SaldosDeFacturasCorrectos = False
                Exit Function
            End If
        Next

    End Function
    ''' <summary>
    ''' Three entry modes: show a stored lot when RegistroAConsultar is set, start a new capture for
    ''' ClienteQuePaga when that is set, or start blank. In client mode the pending flag is left set
    ''' by the client lookup, so closing without saving asks about saving.
    ''' </summary>
    Private Sub frmPagos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If RegistroAConsultar <> "" Then
            txtLoteDePago.Text = RegistroAConsultar
            txtLoteDePago_Validated(sender, e)
            Exit Sub
        End If

        If ClienteQuePaga <> "" Then
            txtClienteID.Text = ClienteQuePaga
            txtClienteID_Validated(sender, e)
            cboTipo.Text = "Pago"
            cboFormaIngreso.Text = "Efectivo"
            OcultarCamposDeAnticipo()
            cboStatus.Text = "En Captura"

            ' Called directly so the payment layout (advance fields hidden, method shown) is
            ' applied even when assigning cboTipo.Text did not change the selected index and so
            ' raised no event.
            cboTipo_SelectedIndexChanged(sender, e)
        Else
            strUltPagoEncontrado = ""
            txtLoteDePago.Focus()
            txtClienteID.Text = ""
            cboTipo.Text = "Pago"
            cboFormaIngreso.Text = "Efectivo"
            OcultarCamposDeAnticipo()
            cboStatus.Text = "En Captura"
            strUltimoClienteEncontrado = ""
            strUltimoAnticipoEncontrado = ""
            dblUltimoImporteAAplicar = 0
            blnHayCambiosPedientesDeGrabar = False
        End If
    End Sub
    ''' <summary>
    ''' Asks two questions in order. First, for a lot still in capture, whether to close at all; any
    ''' answer but Yes cancels the close. Then, if there are pending changes, whether to save them.
    ''' Yes saves valid data, or cancels the close when the data is incomplete; No closes without
    ''' saving.
    ''' </summary>
    Private Sub frmPagos_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim intResultado As Integer

        If Trim(txtLoteDePago.Text) <> "" And Trim(cboStatus.Text) = "En Captura" Then 'Lote en captura mostrado
            intResultado = MsgBox("El Pago aún no ha sido aplicado, ¿desea cerrar la pantalla?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Mensaje")
            If intResultado <> MsgBoxResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        If blnHayCambiosPedientesDeGrabar = True Then 'Si hay cambios que no han sido grabados
            intResultado = MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Mensaje")
            If intResultado = MsgBoxResult.Yes Then
                If DatosValidosDePago() = True Then 'Si los cambios son validos para ser grabados entoces grabarlos
                    GuardarCambios()
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ValorDeRetorno = txtLoteDePago.Text

    End Sub
    ''' <summary>
    ''' Offers to save pending changes first, and stays on the current lot when the data to save is
    ''' incomplete. The flag is cleared after LimpiarPantalla because clearing the controls raises
    ''' change events that set it again.
    ''' </summary>
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        Dim intResultado As Int16

        If blnHayCambiosPedientesDeGrabar = True Then 'Cambios sin grabar en edicion?
            intResultado = MsgBox("¿Desea guardar los cambios pendientes?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Mensaje")
            If intResultado = MsgBoxResult.Yes Then
                If DatosValidosDePago() = True Then
                    GuardarCambios()
                Else
                    Exit Sub
                End If
            End If
        End If

        LimpiarPantalla()
        strUltPagoEncontrado = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
        HabilitarPantalla()
        HabilitarBarraDeHerramientasPara("Nuevo")
    End Sub
    ''' <summary>
    ''' Saves only after DatosValidosDePago accepts the header, which also shows the warning on
    ''' failure.
    ''' </summary>
    Private Sub cmdGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGuardar.Click
        If DatosValidosDePago() = True Then
            GuardarCambios()
        End If
    End Sub
    ''' <summary>
    ''' The picker lists lots with the newest number first. The five column widths cover the first
    ''' five columns of the query.
    ''' </summary>
    Private Sub cmdPVLotePago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVLotePago.Click
        Dim frmActual As New frmListaDePV

        frmActual.ConsultaDeSeleccion = "Select AplDePagoID,FechaDeAplic, ClienteID, TipoDeAplic, AnticipoID, ImpAnticipo, SaldoAnticipo, TotalAplicado, Status from aplicpagoshdr ORder by AplDePagoID Desc"
        frmActual.AnchoColumna1 = 100
        frmActual.AnchoColumna2 = 100
        frmActual.AnchoColumna3 = 100
        frmActual.AnchoColumna4 = 100
        frmActual.AnchoColumna5 = 100

        frmActual.NombreDeConsulta = "Aplicación de Pagos"

        frmActual.ShowDialog()
        ' The returned value is used only when a batch was selected. An empty value clears
        ' the screen through txtLoteDePago_Validated.
        If frmActual.AccionSeleccionada = "Seleccionar" Then
            txtLoteDePago.Text = frmActual.ValorDeRetorno
            txtLoteDePago_Validated(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Loads and shows a stored lot, then sets the screen by its status: editable in capture,
    ''' locked otherwise. The flag is cleared after MostrarDatosDePago because filling the controls
    ''' sets it. An unknown number shows a warning and restores the last lot found.
    ''' </summary>
    Private Sub txtLoteDePago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoteDePago.Validated
        Dim datosDePago As ClsPagos

        If CBool(Trim(txtLoteDePago.Text) = "") Then
            LimpiarPantalla()
            Return 'No pagoID indicado para busqueda en txtLoteDePago
        End If

        If modPagos.ExistePago(txtLoteDePago.Text) = True Then
            datosDePago = modPagos.ObtenerDatosDePago(txtLoteDePago.Text)
            MostrarDatosDePago(datosDePago)
            strUltPagoEncontrado = txtLoteDePago.Text

            cmdBorrar.Enabled = True 'Existe el pago en BD y puede ser borrado.
            blnHayCambiosPedientesDeGrabar = False

            ' HabilitarBarraDeHerramientasPara runs after cmdBorrar was enabled above, so for an
            ' applied lot the toolbar call disables delete again.
            If datosDePago.Status = "En Captura" Then
                HabilitarPantalla()
                HabilitarBarraDeHerramientasPara("En Captura")
            Else
                DesHabilitarPantalla()
                HabilitarBarraDeHerramientasPara("Aplicado")
            End If

            ' HabilitarPantalla leaves the advance lot box disabled, so an advance lot still in
            ' capture needs it and its picker enabled here.
            If datosDePago.TipoAplicacion = "Anticipo" And datosDePago.Status = "En Captura" Then
                txtLoteAnticipo.Enabled = True
                cmdPVLoteAnticipo.Enabled = True
            ElseIf datosDePago.TipoAplicacion = "Anticipo" And datosDePago.Status = "Aplicado" Then
                txtLoteAnticipo.Enabled = False
                cmdPVLoteAnticipo.Enabled = False
            End If

        Else 'No existe el Pago
            MsgBox("Lote de Pago no existe", MsgBoxStyle.Exclamation, "Aviso")
            txtLoteDePago.Text = ""
            txtLoteDePago.Focus()
            txtLoteDePago.Text = strUltPagoEncontrado
        End If

    End Sub

    Private Sub cmdCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Discards unsaved edits by reading the lot again from the database. Unlike
    ''' txtLoteDePago_Validated, it doesn't change which controls or toolbar buttons are enabled. A
    ''' blank or unknown number clears the screen instead.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Dim datosDePago As ClsPagos

        If CBool(Trim(txtLoteDePago.Text) = "") Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Return 'No PagoID indicado para busqueda en txtLoteDePago
        End If
        If modPagos.ExistePago(txtLoteDePago.Text) = True Then
            datosDePago = modPagos.ObtenerDatosDePago(txtLoteDePago.Text)
            MostrarDatosDePago(datosDePago)
            strUltPagoEncontrado = txtLoteDePago.Text
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else 'No existe el Pago
            LimpiarPantalla()
        End If
        txtLoteDePago.Focus()

    End Sub
    ''' <summary>
    ''' F3 opens the lot picker.
    ''' </summary>
    Private Sub frmPagos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLotePago_Click(sender, e) 'Llamada a invocacion de PV's
        End If
    End Sub
    ''' <summary>
    ''' Deletes the lot in the box after confirmation. Applied lots never reach this because the
    ''' "Aplicado" toolbar state disables the button. Afterwards the screen is reset to a new
    ''' capture, with the flag cleared after the reset.
    ''' </summary>
    Private Sub cmdBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorrar.Click
        Dim intResultado As Integer

        intResultado = MsgBox("El registro se eliminará permanentemente ¿desea continuar?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Mensaje")
        If intResultado = MsgBoxResult.Yes Then
            modPagos.BorrarPago(txtLoteDePago.Text)
            LimpiarPantalla()
            HabilitarBarraDeHerramientasPara("Nuevo")
            dtpFecha.Focus()
            blnHayCambiosPedientesDeGrabar = False
            cmdBorrar.Enabled = False
            strUltPagoEncontrado = ""
        End If
    End Sub
    ''' <summary>
    ''' A client chosen in the picker goes through the same validation as a typed one, so an
    ''' unchanged client keeps the grid.
    ''' </summary>
    Private Sub cmdPVClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVClientes.Click
        Dim frmActual As New frmListaDePV

        frmActual.ConsultaDeSeleccion = "Select  ClienteID, Nombre from Clientes Order by ClienteID"
        frmActual.NombreDeConsulta = "Clientes"
        frmActual.ShowDialog()

        If frmActual.AccionSeleccionada = "Seleccionar" Then

            txtClienteID.Text = frmActual.ValorDeRetorno
            txtClienteID_Validated(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Any edit of the client box, including assignments from code, marks the lot as changed.
    ''' </summary>
    Private Sub txtClienteID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClienteID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click
        'Proceso de aplicacion de pagos: guardar cambios, verificar facturas y aplicar el pago
        If DatosValidosDePago() = True Then

            'Cambios en el Lote de Pago pendiente de grabar?
            GuardarCambios()

            'Verificar que se aplico al menos a una factura el pago
            If Me.dgvDetalleDePagos.RowCount = 0 Then
                MessageBox.Show("No se ha aplicado el pago a ninguna factura", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'Verificar que el importe del pago sea exactamente la suma de los importes aplicados a las facturas
            If Math.Round(numImporteDePago.Value, 2) <> Math.Round(numTotalAplicado.Value, 2) Then
                MessageBox.Show("El total aplicado no corresponde con el importe del pago, revisar", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            'Consultar Saldo de todas las facturas en el lote de pago para verificar que no hayan cambiado
            If SaldosDeFacturasCorrectos() = False Then
                Exit Sub
            End If

            'Si se trata de una aplicacion a Anticipo verificar que el Saldo actual 
            'no haya cambiado
            If Trim(cboTipo.Text) = "Anticipo" Then
                If SaldoDeAnticipoCorrecto() = False Then
                    Exit Sub
                End If
            End If

            'Actualizar Lote de Pago con la informacion de todo el grid.
            modPagos.AplicarPagoACliente(txtLoteDePago.Text)

            'Mostrar datos actualizados
            txtLoteDePago_Validated(sender, e)

            'Informar al usuario que el Pago se aplico
            MessageBox.Show("El Pago ha sido aplicado.", "Mensaje - Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)

            'DesHabilitar Pantalla, desde ahora se trata de un pago Aplicado
            DesHabilitarPantalla()
            ' The toolbar is set to "Aplicado" explicitly after the reload, so all actions are
            ' disabled for the applied lot.
            HabilitarBarraDeHerramientasPara("Aplicado")

        End If

    End Sub
    ''' <summary>
    ''' An empty box clears the client name, the advance data, the grid and both amounts. An
    ''' existing client always refreshes the name, but resets the lot only when it differs from
    ''' strUltimoClienteEncontrado. Because of that, leaving the box without changing it, or loading
    ''' a stored lot, keeps the grid. An unknown client shows a warning and restores the last valid
    ''' one.
    ''' </summary>
    Private Sub txtClienteID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClienteID.Validated
        Dim datosDeCliente As clsCliente 'Variable para manejo de los datos del cliente

        If Trim(txtClienteID.Text) = "" Then
            lblNombreDeCliente.Text = ""
            cboTipo.Text = "Pago"
            numImporteDePago.Value = 0
            numTotalAplicado.Value = 0
            strUltimoClienteEncontrado = ""

            LimpiarCamposDeAnticipo()
            LimpiarGridDePagos()

            OcultarCamposDeAnticipo()

            Exit Sub
        End If

        'Existe cliente?
        If modClientes.ExisteCLiente(txtClienteID.Text) = True Then
            datosDeCliente = modClientes.ObtenerDatosDeCliente(txtClienteID.Text)
            lblNombreDeCliente.Text = datosDeCliente.Nombre
            If txtClienteID.Text = strUltimoClienteEncontrado Then Exit Sub
            ' Invoices and advances belong to one client, so choosing a different client resets the
            ' type and clears the advance fields, the grid and both amounts.
            cboTipo.Text = "Pago"
            numImporteDePago.Value = 0
            numTotalAplicado.Value = 0
            strUltimoClienteEncontrado = txtClienteID.Text

            'Blanquear los datos de anticipo 
            LimpiarCamposDeAnticipo()
            OcultarCamposDeAnticipo()

            'limpiar grid
            LimpiarGridDePagos()

            blnHayCambiosPedientesDeGrabar = True
        Else
            MsgBox("Cliente no existe", MsgBoxStyle.Exclamation, "Aviso")
            txtClienteID.Text = ""
            txtClienteID.Focus()
            txtClienteID.Text = strUltimoClienteEncontrado
        End If

    End Sub
    ''' <summary>
    ''' Switching to "Anticipo" shows the advance fields and hides the payment method, because the
    ''' money comes from the advance. Any other type sets the method to "Efectivo" and hides the
    ''' advance fields. Both paths clear the grid and the amounts. This also runs when code assigns
    ''' cboTipo.Text, which is why MostrarDatosDePago fills the dependent fields after setting the
    ''' type.
    ''' </summary>
    Private Sub cboTipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipo.SelectedIndexChanged

        blnHayCambiosPedientesDeGrabar = True

        If cboTipo.Text = "Anticipo" Then
            LimpiarCamposDeAnticipo()
            MostrarCamposDeAnticipo()
            OcultarCamposDeFormaDeIngreso()
        Else
            cboFormaIngreso.Text = "Efectivo"
            LimpiarCamposDeAnticipo()
            OcultarCamposDeAnticipo()
            MostrarCamposDeFormaDeIngreso()
        End If

        'Vaciar el contendio del grid si se cambia el tipo
        LimpiarGridDePagos()
        numImporteDePago.Value = 0
        numTotalAplicado.Value = 0

    End Sub
    ''' <summary>
    ''' Marks the lot as changed on any edit of the advance box.
    ''' </summary>
    Private Sub txtLoteAnticipo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoteAnticipo.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub numImporteDePago_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImporteDePago.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub dtpFecha_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    ''' <summary>
    ''' Lists only advances of the client in the box that are registered and still have a balance,
    ''' newest first. The client ID is escaped the same way as in SaldoDeAnticipo. A selection is
    ''' validated like a typed value.
    ''' </summary>
    Private Sub cmdPVLoteAnticipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVLoteAnticipo.Click
        Dim frmActual As New frmListaDePV

        frmActual.ConsultaDeSeleccion = "Select AnticipoId, FechaDeRegistro, Importe, Saldo From anticiposdectes " & _
                                        "Where Status = 'Registrado' And Saldo > 0 And ClienteID = '" & Trim(txtClienteID.Text).Replace("\", "\\").Replace("'", "''") & "' " & _
                                        "Order by AnticipoID Desc"

        frmActual.NombreDeConsulta = "Anticipos con Saldo"
        frmActual.ShowDialog()

        If frmActual.AccionSeleccionada = "Seleccionar" Then

            txtLoteAnticipo.Text = frmActual.ValorDeRetorno

            txtLoteAnticipo_Validated(sender, e)

        End If

    End Sub
    ''' <summary>
    ''' An empty box zeroes the advance date, amount and balance and the payment amount. A known
    ''' advance fills its date, original amount and current balance; this balance is what
    ''' SaldoDeAnticipoCorrecto later compares against the database. An unknown advance shows a
    ''' warning and puts back the last advance found.
    ''' </summary>
    Private Sub txtLoteAnticipo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoteAnticipo.Validated
        Dim datosDeAnticipo As ClsAnticiposClientes

        If Trim(txtLoteAnticipo.Text) = "" Then
            dtpFechaAnticipo.Value = Now
            numImporteAnticipo.Value = 0
            numSaldoDeAnticipo.Value = 0
            numImporteDePago.Value = 0
            strUltimoAnticipoEncontrado = ""
            Exit Sub
        End If

        ' The advance already shown is not read again: Mono validates every field once more when
        ' the screen closes, and its current balance would then fail the amount of an applied lot.
        If Trim(txtLoteAnticipo.Text) = strUltimoAnticipoEncontrado Then Exit Sub

        'Existe anticipo? 
        If modAnticipos.ExisteAnticipo(txtLoteAnticipo.Text) = True Then
            datosDeAnticipo = modAnticipos.ObtenerDatosDeAnticipo(txtLoteAnticipo.Text)
            dtpFechaAnticipo.Value = datosDeAnticipo.FechaRegistro
            numImporteAnticipo.Value = datosDeAnticipo.Importe
            numSaldoDeAnticipo.Value = datosDeAnticipo.Saldo
            blnHayCambiosPedientesDeGrabar = True
            strUltimoAnticipoEncontrado = txtLoteAnticipo.Text
        Else 'No existe el Anticipo
            MsgBox("Anticipo no existe", MsgBoxStyle.Exclamation, "Aviso")
            txtLoteAnticipo.Text = strUltimoAnticipoEncontrado
            txtLoteAnticipo.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Marks the lot as changed when the advance amount is set by a lookup or a load.
    ''' </summary>
    Private Sub numImporteAnticipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImporteAnticipo.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Validated runs only when Validating was not cancelled, so this field holds the last accepted
    ''' amount.
    ''' </summary>
    Private Sub numImporteDePago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImporteDePago.Validated
        dblUltimoImporteAAplicar = CDbl(numImporteDePago.Value)
    End Sub
    ''' <summary>
    ''' Rejects, for advance applications, an amount above the advance balance rounded to two
    ''' decimals, puts back the last accepted amount and keeps the focus. Example: a balance of
    ''' 500.004 rounds to 500.00, so 500.01 is rejected and 500.00 passes.
    ''' </summary>
    Private Sub numImporteDePago_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles numImporteDePago.Validating
        'Solo mostrar cuando se trata de un anticipo y el valor es mayor al saldo del anticipo
        If cboTipo.Text = "Anticipo" And numImporteDePago.Value > Math.Round(numSaldoDeAnticipo.Value, 2) Then
            MsgBox("El importe a aplicar no puede ser mayor que el saldo del Anticipo, revisar", MsgBoxStyle.Exclamation, "Aviso")
            numImporteDePago.Value = CDec(dblUltimoImporteAAplicar)
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' Requires a client and a payment amount, then opens the line dialog with empty row values and
    ''' the payment amount. After the dialog, an invoice already in the grid stops the add with a
    ''' warning. Otherwise an accepted dialog appends a row with an empty LineaID and the date
    ''' formatted dd/MM/yyyy, in grid column order. The total is recomputed in every case that
    ''' reaches the end.
    ''' </summary>
    Private Sub cmdAgregarPagoAFactura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAgregarPagoAFactura.Click
        Dim frmActual As New frmAgregarEditarPagoAFactura

        'Algunas verificaciones minimas antes de procesar el pago a una factura
        If Trim(txtClienteID.Text) = "" Then
            MsgBox("No se ha captura el Numero de Cliente que realiza el pago, revisar", MsgBoxStyle.Exclamation, "Aviso")
            txtClienteID.Focus()
            txtClienteID.Select()
            Exit Sub
        End If
        If numImporteDePago.Value = 0 Then
            MsgBox("No se ha establecido el Importe a Aplicar, revisar", MsgBoxStyle.Exclamation, "Aviso")
            numImporteDePago.Focus()
            numImporteDePago.Select(0, 20)
            Exit Sub
        End If

        'Establecer valor minimo para la ventana
        frmActual.Cliente = txtClienteID.Text
        frmActual.ImporteDepago = CDbl(numImporteDePago.Value)
        frmActual.strAccion = "Agregar"
        frmActual.Text = "Agregar Pago de Factura"
        frmActual.strLoteFacturaEngrid = ""
        frmActual.strReferenciaEnGrid = ""
        frmActual.dtpFechaDeFacturaEnGrid = CStr(Now)
        frmActual.dblImpDeFacturaEnGrid = 0
        frmActual.dblSaldoDeFacturaEnGrid = 0
        frmActual.dblSaldoDeFacturaEnGrid = 0


        frmActual.ShowDialog()

        'Verificar que la factura que se trata de agregar no esta duplicada en el lote de pago
        If FacturaYaRegistrada(frmActual.txtNoDeFactura.Text) Then
            MsgBox("La factura No. " & Trim(frmActual.txtNoDeFactura.Text) & " ya fue registrada previamente en el lote de Pago, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If
        If frmActual.strResultado = "Aceptar" Then
            dgvDetalleDePagos.Rows.Add("", frmActual.txtNoDeFactura.Text, _
            frmActual.txtReferencia.Text, _
            Format(frmActual.dtpFechaDeFactura.Value, "dd/MM/yyyy"), _
            frmActual.numImpDeFactura.Value, _
            frmActual.numSaldoDeFactura.Value, _
            frmActual.numImporteAAplicar.Value)
            blnHayCambiosPedientesDeGrabar = True
        End If
        ActualizarTotales()

    End Sub
    ''' <summary>
    ''' F3 opens the lot picker. The key is then classed as a digit, letter or backspace through the
    ''' general helpers, and the verdict is kept for txtLoteDePago_KeyPress, which discards any
    ''' other character.
    ''' </summary>
    Private Sub txtLoteDePago_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLoteDePago.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLotePago_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        If Not (modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e)) And Not (modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e)) And Not (modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If
    End Sub
    ''' <summary>
    ''' F3 opens the advance picker. The same digit, letter or backspace filter as the lot box is
    ''' applied through blnEsCaracterPermitido.
    ''' </summary>
    Private Sub txtLoteAnticipo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLoteAnticipo.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLoteAnticipo_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        If Not (modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e)) And Not (modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e)) And Not (modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub
    ''' <summary>
    ''' F3 opens the client picker. The same digit, letter or backspace filter as the lot box is
    ''' applied through blnEsCaracterPermitido.
    ''' </summary>
    Private Sub txtClienteID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClienteID.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVClientes_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        If Not (modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e)) And Not (modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e)) And Not (modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub
    ''' <summary>
    ''' Opens the line dialog with the values of the current row. Only ImporteAPagar is written back
    ''' when the dialog is accepted; the invoice, reference, date, amount and balance cells keep
    ''' their values. Client and amount are required as in cmdAgregarPagoAFactura_Click, but without
    ''' moving the focus.
    ''' </summary>
    Private Sub cmdModificarPagoAFactura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificarPagoAFactura.Click
        Dim frmActual As New frmAgregarEditarPagoAFactura

        If dgvDetalleDePagos.RowCount = 0 Then Exit Sub 'No hay filas para editar en el grid

        'Algunas verificaciones minimas antes de procesar el pago a una factura
        If Trim(txtClienteID.Text) = "" Then
            MsgBox("No se ha captura el Numero de Cliente que realiza el pago, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If
        If numImporteDePago.Value = 0 Then
            MsgBox("No se ha establecido el Importe a Aplicar, revisar", MsgBoxStyle.Exclamation, "Aviso")
            Exit Sub
        End If

        'Establecer los valores para la ventana
        frmActual.Cliente = txtClienteID.Text
        frmActual.ImporteDepago = CDbl(numImporteDePago.Value)
        frmActual.strAccion = "Modificar"
        frmActual.Text = "Modificar Pago de Factura"

        'Mostrar datos de la fila seleccionada en los objetos de UI en la ventana 2
        frmActual.strLoteFacturaEngrid = CStr(dgvDetalleDePagos.CurrentRow.Cells("NoFactura").Value)
        frmActual.strReferenciaEnGrid = CStr(dgvDetalleDePagos.CurrentRow.Cells("Referencia").Value)
        frmActual.dtpFechaDeFacturaEnGrid = CStr(dgvDetalleDePagos.CurrentRow.Cells("FechaFactura").Value)
        frmActual.dblImpDeFacturaEnGrid = CDbl(dgvDetalleDePagos.CurrentRow.Cells("ImporteFactura").Value)
        frmActual.dblSaldoDeFacturaEnGrid = CDbl(dgvDetalleDePagos.CurrentRow.Cells("Saldo").Value)
        frmActual.dblImporteAAplicarEnGrid = CDbl(dgvDetalleDePagos.CurrentRow.Cells("ImporteAPagar").Value)

        'mOSTRAR LA VENTANA
        frmActual.ShowDialog()

        'resultado de la ventana (ImporteAPagar)
        If frmActual.strResultado = "Aceptar" Then
            dgvDetalleDePagos.CurrentRow.Cells("ImporteAPagar").Value = frmActual.numImporteAAplicar.Value
            blnHayCambiosPedientesDeGrabar = True
        End If

        ActualizarTotales()

    End Sub
    ''' <summary>
    ''' Removes the current row and recomputes the total. An empty grid is left untouched.
    ''' </summary>
    Private Sub cmdEliminarPagoAFactura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminarPagoAFactura.Click
        If dgvDetalleDePagos.RowCount = 0 Then Exit Sub
        dgvDetalleDePagos.Rows.Remove(dgvDetalleDePagos.CurrentRow)
        blnHayCambiosPedientesDeGrabar = True
        ActualizarTotales()
    End Sub
    ''' <summary>
    ''' Sums ImporteAPagar over all rows into numTotalAplicado. An empty grid gives 0. Example:
    ''' lines of 250 and 125.50 give 375.50. The value must fit the control's Minimum and Maximum,
    ''' or the assignment raises ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub ActualizarTotales()
        Dim intContador As Integer
        Dim dblTotalAplicado As Double

        dblTotalAplicado = 0
        If dgvDetalleDePagos.RowCount > 0 Then
            For intContador = 0 To dgvDetalleDePagos.RowCount - 1
                dblTotalAplicado = CDbl(dblTotalAplicado + dgvDetalleDePagos.Rows(intContador).Cells("ImporteAPagar").Value)
            Next
        End If

        numTotalAplicado.Value = CDec(dblTotalAplicado)

    End Sub
    ''' <summary>
    ''' Compares the trimmed invoice number with the trimmed NoFactura of every row and returns True
    ''' if any matches. The loop doesn't stop early, but the result is the same.
    ''' </summary>
    Private Function FacturaYaRegistrada(ByVal strLoteDeFactura As String) As Boolean
        Dim intContFilas As Integer

        FacturaYaRegistrada = False

        For intContFilas = 0 To dgvDetalleDePagos.RowCount - 1
            If Trim(CStr(dgvDetalleDePagos.Rows(intContFilas).Cells("NoFactura").Value)) = Trim(strLoteDeFactura) Then
                FacturaYaRegistrada = True
            End If
        Next
    End Function
    ''' <summary>
    ''' Selecting the whole text on focus lets typing replace the amount instead of inserting into
    ''' it.
    ''' </summary>
    Private Sub numImporteDePago_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numImporteDePago.GotFocus
        numImporteDePago.Select(0, numImporteDePago.Text.Length)
    End Sub

    ''' <summary>
    ''' Opens the invoice of the current row, read by position from column 1, where the invoice
    ''' number is placed. The invoice form's own access check is tested first, and the form is
    ''' disposed without showing when access is denied.
    ''' </summary>
    Private Sub cmdVerFacturaSeleccionada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerFacturaSeleccionada.Click
        Dim frmActual As frmFactura

        'Mostrar la factura seleccionada
        If dgvDetalleDePagos.RowCount = 0 Then Exit Sub
        frmActual = New frmFactura

        If frmActual.blnTienePermiso = False Then 'Pre-verificar acceso a pantalla
            frmActual.Dispose()
            Exit Sub
        End If

        If dgvDetalleDePagos.RowCount > 0 Then
            frmActual.RegistroAConsultar = CStr(dgvDetalleDePagos.CurrentRow.Cells(1).Value)
            frmActual.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Double-click edits a line only while the modify button is enabled, so lines of an applied
    ''' lot can't be changed this way.
    ''' </summary>
    Private Sub dgvDetalleDePagos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetalleDePagos.DoubleClick
        If (cmdModificarPagoAFactura.Enabled = True) Then
            cmdModificarPagoAFactura_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Discards the character when the KeyDown that preceded it was not a digit, letter or
    ''' backspace.
    ''' </summary>
    Private Sub txtLoteDePago_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoteDePago.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the lot box, using the verdict of txtClienteID_KeyDown.
    ''' </summary>
    Private Sub txtClienteID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClienteID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the lot box, using the verdict of txtLoteAnticipo_KeyDown.
    ''' </summary>
    Private Sub txtLoteAnticipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoteAnticipo.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The status combo is always disabled, so this fires only from code, such as LimpiarPantalla
    ''' or MostrarDatosDePago.
    ''' </summary>
    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Fires when code sets the advance date, because the control stays disabled.
    ''' </summary>
    Private Sub dtpFechaAnticipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaAnticipo.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Fires when a lookup or load sets the advance balance, because the control stays disabled.
    ''' </summary>
    Private Sub numSaldoDeAnticipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numSaldoDeAnticipo.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' "Efectivo" hides the reference and clears its text; any other method shows it. This matches
    ''' DatosValidosDePago, which requires a reference for methods past the first list item.
    ''' </summary>
    Private Sub cboFormaIngreso_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFormaIngreso.SelectedIndexChanged
        If cboFormaIngreso.Text = "Efectivo" Then
            txtReferencia.Text = ""
            lblReferencia.Visible = False
            txtReferencia.Visible = False
        Else
            lblReferencia.Visible = True
            txtReferencia.Visible = True
        End If
    End Sub
End Class
