''' <summary>
''' A dialog in which the user picks one of the customer's invoices and enters how much of a payment
''' to apply to it, either for a new row or for a row passed in from a grid. The caller sets
''' Cliente, ImporteDepago and strAccion, and for "Modificar" also the *EnGrid fields, before
''' showing the form; afterwards it reads strResultado and the controls. The invoice number is
''' checked against the invoice header data. The amount to apply is checked against both the payment
''' total and the invoice balance, and dblUltimoImporteAAplicar keeps the last accepted amount so
''' that a rejected entry can be undone.
''' </summary>
Public Class frmAgregarEditarPagoAFactura

  Private strCliente As String
  Private dblImpDePago As Double

  ''' <summary>
  ''' Invoice ID currently loaded into the fields; it lets validation skip a reload and restores the
  ''' text after a failed lookup.
  ''' </summary>
  Private strUltimaFacturaEncontrada As String
  ''' <summary>
  ''' Last amount to apply that passed validation; it is written back into the control whenever a
  ''' new value is rejected.
  ''' </summary>
  Private dblUltimoImporteAAplicar As Double
  Private blnHayCambiosPedientesDeGrabar As Boolean
  ''' <summary>
  ''' Set by the two buttons and read in the Closing handler to keep the dialog open.
  ''' </summary>
  Private blnCancelarCierreDeForma As Boolean

  ''' <summary>
  ''' Assigned only by the two buttons, to "Aceptar" or "Cancelar".
  ''' </summary>
  Public strResultado As String

  Public strAccion As String
  Public strLoteFacturaEngrid As String
  Public strReferenciaEnGrid As String
  Public dtpFechaDeFacturaEnGrid As String
  Public dblImpDeFacturaEnGrid As Double
  Public dblSaldoDeFacturaEnGrid As Double
  Public dblImporteAAplicarEnGrid As Double

  ''' <summary>
  ''' Shared by each textbox's KeyDown and KeyPress pair: KeyDown classifies the key and the
  ''' following KeyPress discards the character when this flag is False.
  ''' </summary>
  Private blnEsCaracterPermitido As Boolean


  Public Property Cliente() As String
    Get
      Cliente = strCliente
    End Get
    Set(value As String)
      strCliente = value
    End Set
  End Property

  Public Property ImporteDepago() As Double
    Get
      ImporteDepago = dblImpDePago
    End Get
    Set(value As Double)
      dblImpDePago = value
    End Set
  End Property

  ''' <summary>
  ''' Also resets the last accepted amount to 0, so a later rejected amount falls back to 0 rather
  ''' than to a value from another invoice.
  ''' </summary>
  Public Sub LimpiarCamposDeFactura()
    txtReferencia.Text = ""
    dtpFechaDeFactura.Value = Now()
    numImpDeFactura.Value = 0
    numSaldoDeFactura.Value = 0
    numImporteAAplicar.Value = 0
    dblUltimoImporteAAplicar = 0
  End Sub

  Private Sub cmdNoDeFacturaPV_Click(sender As System.Object, e As System.EventArgs) Handles cmdNoDeFacturaPV.Click
    Dim oPVFacturas As New frmListaDePV
    ' Backslashes and single quotes in the customer ID are doubled before it goes into the SQL
    ' literal. The list holds only registered invoices with a balance over 0.01, highest number
    ' first.
    oPVFacturas.ConsultaDeSeleccion = "select NoFactura, FechaFactura, FechaVencimiento, Total, Saldo from DatosEnFacturaHdr Where Status = 'Registrada' And Saldo > 0.01 And ClienteID = '" & Replace(Replace(Trim(Cliente), "\", "\\"), "'", "''") & "' order by NoFactura Desc"
    oPVFacturas.NombreDeConsulta = "Facturas del Cliente con Saldo "
    oPVFacturas.ShowDialog()
    txtNoDeFactura.Text = oPVFacturas.ValorDeRetorno
    oPVFacturas.Dispose()
    ' Setting Text does not raise Validated, so the handler is called directly; an empty return
    ' from the picker clears the fields.
    txtNoDeFactura_Validated(sender, e)
    txtNoDeFactura.Focus()
  End Sub

    Private Sub frmAgregarEditarPagoAFactura_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any other strAccion value leaves the controls as designed.
        If strAccion = "Agregar" Then
            txtNoDeFactura.Enabled = True
            strUltimaFacturaEncontrada = ""
            dblUltimoImporteAAplicar = 0
        End If

        If strAccion = "Modificar" Then
            txtNoDeFactura.Enabled = False
            txtNoDeFactura.Text = strLoteFacturaEngrid
            txtReferencia.Text = strReferenciaEnGrid
            dtpFechaDeFactura.Value = CDate(dtpFechaDeFacturaEnGrid)
            numImpDeFactura.Value = CDec(dblImpDeFacturaEnGrid)
            numSaldoDeFactura.Value = CDec(dblSaldoDeFacturaEnGrid)
            numImporteAAplicar.Value = CDec(dblImporteAAplicarEnGrid)
            dblUltimoImporteAAplicar = dblImporteAAplicarEnGrid
            ' Marks the grid's invoice as already loaded, so a later Validated does not reload it
            ' and zero the amount.
            strUltimaFacturaEncontrada = txtNoDeFactura.Text
        End If
  End Sub

  Private Sub txtNoDeFactura_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNoDeFactura.KeyDown
    If e.KeyCode = Keys.F3 Then
      cmdNoDeFacturaPV_Click(sender, e)
    End If

    blnEsCaracterPermitido = True
    ' Uses And rather than AndAlso, so all three helpers are evaluated.
    If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
      blnEsCaracterPermitido = False
    End If
  End Sub

  Private Sub txtNoDeFactura_Validated(sender As Object, e As System.EventArgs) Handles txtNoDeFactura.Validated
    If Trim(txtNoDeFactura.Text) = "" Then
      strUltimaFacturaEncontrada = ""
      LimpiarCamposDeFactura()
      Exit Sub
    End If

    ' The invoice already shown is not read again: Mono validates every field once more when the
    ' dialog closes, and reading it again would put the amount to apply back to 0.
    If Trim(txtNoDeFactura.Text) = strUltimaFacturaEncontrada Then Exit Sub

    ' As in the picker, only a registered invoice of this customer is taken.
    Dim objFactura As clsFactura = ObtenerDatosDeFacturaHdr(Trim(txtNoDeFactura.Text))
    ' The invoice is accepted only if its header exists, its customer equals the trimmed Cliente,
    ' and its status is "Registrada".
    If ExisteFacturaHdr(Trim(txtNoDeFactura.Text)) AndAlso objFactura.ClienteID = Trim(Cliente) AndAlso objFactura.Status = "Registrada" Then
      txtReferencia.Text = objFactura.Referencia
      dtpFechaDeFactura.Value = objFactura.Fecha
      numImpDeFactura.Value = objFactura.Total
      numSaldoDeFactura.Value = objFactura.Saldo
      numImporteAAplicar.Value = 0
      dblUltimoImporteAAplicar = 0
      strUltimaFacturaEncontrada = objFactura.FacturaID
      blnHayCambiosPedientesDeGrabar = True
    Else
      MsgBox("Factura no existe", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Aviso")
      ' Blanking the text and then writing back the previously loaded invoice returns the field to
      ' what is still shown, or leaves it empty if nothing was loaded.
      txtNoDeFactura.Text = ""
      txtNoDeFactura.Focus()
      txtNoDeFactura.Text = strUltimaFacturaEncontrada
    End If

  End Sub

    ''' <summary>
    ''' Both checks compare values rounded to 2 decimals. For example, with a payment of 500, a
    ''' balance of 300 and an entry of 350, the first check passes, the second resets the control to
    ''' the last accepted amount, and cancelling keeps focus here.
    ''' </summary>
    Private Sub numImporteAAplicar_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles numImporteAAplicar.Validating
        If Math.Round(numImporteAAplicar.Value, 2) > Math.Round(ImporteDepago, 2) Then
            MsgBox("El importe a aplicar a la factura no puede ser mayor que el Total del Importe a Aplicar, revisar", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Aviso")
            numImporteAAplicar.Value = CDec(dblUltimoImporteAAplicar)
            e.Cancel = True
        End If

        If Math.Round(numImporteAAplicar.Value, 2) > Math.Round(numSaldoDeFactura.Value, 2) Then
            MsgBox("El importe a aplicar a la factura no puede ser mayor que su saldo, revisar", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Aviso")
            numImporteAAplicar.Value = CDec(dblUltimoImporteAAplicar)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only when Validating was not cancelled, so it records only amounts that passed both
    ''' checks.
    ''' </summary>
    Private Sub numImporteAAplicar_Validated(sender As Object, e As System.EventArgs) Handles numImporteAAplicar.Validated
        dblUltimoImporteAAplicar = CDbl(numImporteAAplicar.Value)
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' With a zero amount the flag makes Closing cancel, although strResultado is still set to
        ' "Aceptar".
        If numImporteAAplicar.Value = 0 Then
            MsgBox("No se ha capturado un importe a aplicar a la factura, revisar", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Aviso")
            blnCancelarCierreDeForma = True
        Else
            blnCancelarCierreDeForma = False
        End If

        strResultado = "Aceptar"
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        strResultado = "Cancelar"
        blnCancelarCierreDeForma = False
        Me.Close()
    End Sub

  Private Sub frmAgregarEditarPagoAFactura_Closing(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    If blnCancelarCierreDeForma Then
      e.Cancel = True
    End If
  End Sub

  Private Sub numImporteAAplicar_GotFocus(sender As Object, e As System.EventArgs) Handles numImporteAAplicar.GotFocus
    ' Selecting all the text lets typing replace the whole value.
    numImporteAAplicar.Select(0, numImporteAAplicar.Text.Length)
  End Sub

  Private Sub txtNoDeFactura_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoDeFactura.KeyPress
    If Not blnEsCaracterPermitido Then
      e.Handled = True
    End If
  End Sub

  Private Sub txtReferencia_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtReferencia.KeyDown
    blnEsCaracterPermitido = True
    If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
      blnEsCaracterPermitido = False
    End If
  End Sub

  Private Sub txtReferencia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtReferencia.KeyPress
    If Not blnEsCaracterPermitido Then
      e.Handled = True
    End If
  End Sub

  Private Sub numImpDeFactura_GotFocus(sender As Object, e As System.EventArgs) Handles numImpDeFactura.GotFocus
    numImpDeFactura.Select(0, numImpDeFactura.Text.Length)
  End Sub
End Class
