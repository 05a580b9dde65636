Imports System.ComponentModel

Public Class frmAgregarEditarPagoFactProv

    Private strProveedor As String
    Private dblImpDePago As Double

    Private strUltimaFacturaEncontrada As String
    Private dblUltimoImporteAAplicar As Double
    Private blnHayCambiosPedientesDeGrabar As Boolean
    Private blnCancelarCierreDeForma As Boolean
    Private blnEsCaracterPermitido As Boolean

    'Variables que se cargan desde la forma llamante
    Public strResultado As String
    Public strAccion As String

    'Variables que se cargan cuando se va a editar un registro del grid
    Public strLoteFacturaEngrid As String
    Public strReferenciaEnGrid As String
    Public dtpFechaDeFacturaEnGrid As String
    Public dblImpDeFacturaEnGrid As Double
    Public dblSaldoDeFacturaEnGrid As Double
    Public dblImporteAAplicarEnGrid As Double

    Public Property Proveedor() As String
        Get
            Return strProveedor
        End Get
        Set(ByVal strParam As String)
            strProveedor = strParam
        End Set
    End Property

    Public Property ImporteDepago() As Double
        Get
            Return dblImpDePago
        End Get
        Set(dblParam As Double)
            dblImpDePago = dblParam
        End Set
    End Property

    Public Sub LimpiarCamposDeFactura()

        txtReferencia.Text = ""
        dtpFechaDeFactura.Value = Now
        numImpDeFactura.Value = 0
        numSaldoDeFactura.Value = 0
        numImporteAAplicar.Value = 0
        dblUltimoImporteAAplicar = 0

    End Sub

    Private Sub cmdNoDeFacturaPV_Click(sender As Object, e As EventArgs) Handles cmdNoDeFacturaPV.Click

        'Invocar a la forma de consulta para que nos pase un valor 

        Dim frmFormularioDeConsulta As New frmListaDePV
        ' Backslashes and single quotes in the supplier ID are doubled so it stays inside its
        ' quoted literal. Only registered invoices with a balance above 0.01 are listed, highest
        ' numbers first.
        frmFormularioDeConsulta.ConsultaDeSeleccion = "select NoPasivo, FechaPasivo, FechaVencimiento, Total, Saldo" _
                                                    & " from pasivoshdr Where Status = 'Registrada' And Saldo > 0.01" _
                                                    & " And ProveedorID = '" & Replace(Replace(Trim(Proveedor), "\", "\\"), "'", "''") & "'" _
                                                    & " order by NoPasivo Desc"
        frmFormularioDeConsulta.NombreDeConsulta = "Facturas del Proveedor con Saldo "
        frmFormularioDeConsulta.ShowDialog()

        'Una vez cerrada la forma, recuperar los datos que nos envia
        ' Only a selection made in the picker is taken. Cancelling leaves the invoice as it was.
        If frmFormularioDeConsulta.AccionSeleccionada = "Seleccionar" Then
            txtNoDeFactura.Text = frmFormularioDeConsulta.ValorDeRetorno

            ' Setting Text in code does not raise Validated, so it is called here to load the
            ' invoice fields. An empty returned value clears them.
            txtNoDeFactura_Validated(sender, e)
        End If
        frmFormularioDeConsulta.Dispose()
        txtNoDeFactura.Focus()

    End Sub

    Private Sub frmAgregarEditarPagoAFactura_Load(sender As Object, e As EventArgs) Handles Me.Load

        'Establecer automáticamente parámetros dependiendo la acción que se va a realizar
        'Agregar
        'Habilitar todos los campos, para introduccion de datos
        'Modificar
        'Deshabilitar los campos "no. de factura" y "referencia", solo se puede modificar los importes
        If strAccion = "Agregar" Then
            txtNoDeFactura.Enabled = True
            strUltimaFacturaEncontrada = ""
            dblUltimoImporteAAplicar = 0
        End If

        If strAccion = "Modificar" Then
            ' In edit mode the invoice number is fixed. Only the amounts can change.
            txtNoDeFactura.Enabled = False
            txtNoDeFactura.Text = strLoteFacturaEngrid
            txtReferencia.Text = strReferenciaEnGrid
            ' The grid date arrives as text and is parsed with the current culture.
            dtpFechaDeFactura.Value = CDate(dtpFechaDeFacturaEnGrid)
            numImpDeFactura.Value = dblImpDeFacturaEnGrid
            numSaldoDeFactura.Value = dblSaldoDeFacturaEnGrid
            numImporteAAplicar.Value = dblImporteAAplicarEnGrid
            dblUltimoImporteAAplicar = dblImporteAAplicarEnGrid
            strUltimaFacturaEncontrada = txtNoDeFactura.Text
        End If

    End Sub

    Private Sub txtNoDeFactura_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNoDeFactura.KeyDown

        'Si presiono F3 buscando un numero de factura, invocar a la forma generica de búsqueda 'Consultar
        If e.KeyCode = Keys.F3 Then
            cmdNoDeFacturaPV_Click(sender, e)
        End If

        ' KeyDown sets this flag and the following KeyPress reads it, because only KeyPress can
        ' drop the character through e.Handled. The flag is reset on every key.
        blnEsCaracterPermitido = True
        'Validaciones de cada caracter que se va introducciendo
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) _
            And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtNoDeFactura_Validated(sender As Object, e As EventArgs) Handles txtNoDeFactura.Validated

        If Trim(txtNoDeFactura.Text) = "" Then
            strUltimaFacturaEncontrada = ""
            LimpiarCamposDeFactura()
            Exit Sub
        End If

        ' The invoice already shown is not read again: Mono validates every field once more when
        ' the dialog closes, and reading it again would put the amount to apply back to 0.
        If Trim(txtNoDeFactura.Text) = strUltimaFacturaEncontrada Then Exit Sub

        ' As in the picker, only a registered invoice of this supplier is taken.
        Dim clsPV As clsPasivo = ObtenerDatosDePasivoHdr(Trim(txtNoDeFactura.Text))
        If ExistePasivoHdr(Trim(txtNoDeFactura.Text)) AndAlso clsPV.ProveedorID = Trim(Proveedor) AndAlso clsPV.Status = "Registrada" Then

            txtReferencia.Text = clsPV.Referencia
            dtpFechaDeFactura.Value = clsPV.FechaPasivo
            numImpDeFactura.Value = clsPV.Total
            numSaldoDeFactura.Value = clsPV.Saldo
            numImporteAAplicar.Value = 0
            dblUltimoImporteAAplicar = 0
            ' Kept so that a later failed lookup can restore this number.
            strUltimaFacturaEncontrada = clsPV.NoPAsivo
            blnHayCambiosPedientesDeGrabar = True

        Else
            MsgBox("Factura no existe", MsgBoxStyle.Exclamation, "Aviso")
            txtNoDeFactura.Text = ""
            txtNoDeFactura.Focus()
            ' After a failed lookup the box gets back the last invoice found, or stays empty if
            ' none was found. The other fields still hold that invoice's data.
            txtNoDeFactura.Text = strUltimaFacturaEncontrada
        End If

    End Sub

    ''' <summary>
    ''' Both checks compare at two decimals, so 100.004 against a payment of 100.00 passes. With a
    ''' payment of 500 and a balance of 300, entering 400 passes the first check, fails the second
    ''' and reverts.
    ''' </summary>
    Private Sub numImporteAAplicar_Validating(sender As Object, e As CancelEventArgs) Handles numImporteAAplicar.Validating

        'Validar que el importe a aplicar no sea mayor que el pago total
        If Math.Round(numImporteAAplicar.Value, 2) > Math.Round(ImporteDepago, 2) Then
            MsgBox("El importe a aplicar a la factura no puede ser mayor que el Total del Importe a Aplicar, revisar", _
                    MsgBoxStyle.Exclamation, "Aviso")
            ' Reverts to the last value that passed validation, not to zero.
            numImporteAAplicar.Value = dblUltimoImporteAAplicar
            e.Cancel = True
        End If

        'Validar que el importe a aplicar a la factura no sea mayor que el saldo de la factura
        If Math.Round(numImporteAAplicar.Value, 2) > Math.Round(numSaldoDeFactura.Value, 2) Then
            MsgBox("El importe a aplicar a la factura no puede ser mayor que su saldo, revisar", _
                    MsgBoxStyle.Exclamation, "Aviso")
            numImporteAAplicar.Value = dblUltimoImporteAAplicar
            e.Cancel = True

        End If

    End Sub


    Private Sub numImporteAAplicar_Validated(sender As Object, e As EventArgs) Handles numImporteAAplicar.Validated

        ' Only values that passed Validating get here, so this always holds an accepted amount.
        dblUltimoImporteAAplicar = numImporteAAplicar.Value

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        'Validar que si no hay un monto a aplicar, no dejar cerrar la form y mandar aviso
        If numImporteAAplicar.Value = 0 Then
            MsgBox("No se ha capturado un importe a aplicar a la factura, revisar", MsgBoxStyle.Exclamation, "Aviso")
            blnCancelarCierreDeForma = True
        Else
            blnCancelarCierreDeForma = False
        End If

        strResultado = "Aceptar"
        Me.Close()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        strResultado = "Cancelar"

        ' Cleared so Cancelar can still close the form after an Aceptar was rejected.
        blnCancelarCierreDeForma = False
        Me.Close()

    End Sub

    Private Sub frmAgregarEditarPagoAFactura_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        'Validar las salidas de la form
        If blnCancelarCierreDeForma Then
            ' The flag keeps its last value, so after a rejected Aceptar any close, including the
            ' window's close box, is blocked until Cancelar clears it.
            e.Cancel = True
        End If

    End Sub

    Private Sub numImporteAAplicar_GotFocus(sender As Object, e As EventArgs) Handles numImporteAAplicar.GotFocus

        ' Selecting all the text lets typing replace the amount instead of appending to it.
        numImporteAAplicar.Select(0, numImporteAAplicar.Text.Length)

    End Sub

    Private Sub txtNoDeFactura_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNoDeFactura.KeyPress

        'Validaciones de cada caracter que se ha introducido
        'Verificacion final

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtReferencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReferencia.KeyDown

        blnEsCaracterPermitido = True
        'Validaciones de cada caracter que se va introducciendo
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) _
            And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtReferencia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtReferencia.KeyPress

        'Validaciones de cada caracter que se ha introducido
        'Verificacion final

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    Private Sub numImpDeFactura_GotFocus(sender As Object, e As EventArgs) Handles numImpDeFactura.GotFocus

        numImpDeFactura.Select(0, numImpDeFactura.Text.Length)

    End Sub
End Class
