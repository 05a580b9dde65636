''' <summary>
''' A dialog for picking a labor item by ID and entering its quantity and, when opened from the
''' service order screen, its unit cost and amount. The caller sets PantallaOrigen before showing
''' it. That value decides which fields are visible and which ones Accept requires. Leaving the ID
''' box looks the item up with ExisteManoDeObra and ObtenerDatosDeManoDeObra and fills the
''' description, cost and amount. The Accept and Cancel buttons set strResultado and
''' blnCerrarPantalla, and the Closing handler refuses to close the form unless that flag is True.
''' </summary>
Public Class frmAgregarEditarManoDeObraPOS
    ''' <summary>
    ''' The caller reads this after the dialog closes. It is "Aceptar" or "Cancelar", since only
    ''' those two buttons let the form close.
    ''' </summary>
    Public strResultado As String
    Dim blnEsNumero As Boolean
    Dim blnEsComaSencilla As Boolean
    ''' <summary>
    ''' This starts as False, so closing the window any other way is cancelled in the Closing
    ''' handler. A failed Accept sets it back to False.
    ''' </summary>
    Dim blnCerrarPantalla As Boolean
    Dim strPantallaOrigen As String
    ''' <summary>
    ''' Holds the last ID that was found. A failed lookup puts it back into the ID box, and before
    ''' any success it is "".
    ''' </summary>
    Dim strUltManoDeObraEncontrada As String
    ''' <summary>
    ''' Set in KeyDown and read in KeyPress, which fires after KeyDown for the same keystroke.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean

    Private Sub frmAgregarEditarManoDeObraPOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strUltManoDeObraEncontrada = ""
        ' Any value other than these two leaves the cost and amount controls as the designer set
        ' them.
        If PantallaOrigen = "frmPlantillasDeOrdDeServicio" Then
            numCostoUnitario.Visible = False
            numImporte.Visible = False
            lblCostoUnitario.Visible = False
            lblImporte.Visible = False
        ElseIf PantallaOrigen = "frmOrdenDeServicio" Then
            numCostoUnitario.Visible = True
            numImporte.Visible = True
            lblCostoUnitario.Visible = True
            lblImporte.Visible = True
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If PantallaOrigen = "frmPlantillasDeOrdDeServicio" Then
            ' Unit cost is not required here because it is hidden in template mode.
            If txtManoDeObraID.Text = "" Or numCantidad.Value = 0 Then
                MsgBox("Datos Incompletos, revisar", vbExclamation + vbOKCancel, "Aviso")
                blnCerrarPantalla = False
                Exit Sub
            End If
        ElseIf PantallaOrigen = "frmOrdenDeServicio" Then
            If txtManoDeObraID.Text = "" Or numCantidad.Value = 0 Or numCostoUnitario.Value = 0 Then
                MsgBox("Datos Incompletos, revisar", vbExclamation + vbOKCancel, "Aviso")
                blnCerrarPantalla = False
                Exit Sub
            End If
        End If

        blnCerrarPantalla = True

        strResultado = "Aceptar"
        Me.Close()
    End Sub

    Private Sub cmdClaveManoDeObraPV_Click(sender As Object, e As EventArgs) Handles cmdClaveManoDeObraPV.Click
        Dim frmLista As New frmListaDePV()

        frmLista.ConsultaDeSeleccion = "Select " & _
                                        " ManoDeObraID, Descripcion" & _
                                        " From ManoDeObra" & _
                                        " order by ManoDeObraID"
        frmLista.NombreDeConsulta = "Refacciones"
        frmLista.ShowDialog()
        txtManoDeObraID.Text = frmLista.ValorDeRetorno
        txtManoDeObraID_Validated(sender, e)
        txtDescripcion.Text = frmLista.SegundoValorDeRetorno
    End Sub

    Private Sub txtManoDeObraID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtManoDeObraID.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdClaveManoDeObraPV_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        ' Only digits, letters and backspace, as the helper functions judge them, get through. Any
        ' other key is swallowed in KeyPress.
        If (CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        strResultado = "Cancelar"
        Me.Close()
    End Sub

    Private Sub txtManoDeObraID_Validated(sender As Object, e As EventArgs) Handles txtManoDeObraID.Validated
        ' Setting the quantity to 0 fires numCantidad_ValueChanged, which sets the amount to cost
        ' × 0.
        If Trim(txtManoDeObraID.Text) = "" Then
            txtDescripcion.Text = ""
            numCantidad.Value = 0
            Exit Sub
        End If
        If ExisteManoDeObra(txtManoDeObraID.Text) = True Then
            Dim qManoDeObra As clsManoDeObra
            qManoDeObra = ObtenerDatosDeManoDeObra(txtManoDeObraID.Text)
            strUltManoDeObraEncontrada = qManoDeObra.ID
            txtDescripcion.Text = qManoDeObra.Descripcion
            numCostoUnitario.Value = qManoDeObra.Costo
            ' For example, cost 300.00 × quantity 2.50 gives 750.00. A product above the
            ' 999,999,999 maximum has already been refused by the ValueChanged handlers.
            numImporte.Value = qManoDeObra.Costo * numCantidad.Value
            numCantidad.Focus()
            numCantidad.Select()
        Else
            MsgBox("Mano de Obra no existe", vbExclamation, "Aviso")
            ' Blanks the box, then refills it with the last valid ID. If no ID has been found yet,
            ' the box stays empty.
            txtManoDeObraID.Text = ""
            txtManoDeObraID.Focus()
            txtManoDeObraID.Text = strUltManoDeObraEncontrada
        End If
    End Sub

    Private Sub txtManoDeObraID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtManoDeObraID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub numCantidad_ValueChanged(sender As Object, e As EventArgs) Handles numCantidad.ValueChanged
        ' A product above the 999,999,999 Maximum is refused and the quantity is reset to zero.
        If numCostoUnitario.Value * numCantidad.Value > numImporte.Maximum Then
            MsgBox("El importe excede el máximo permitido", MsgBoxStyle.Exclamation, "Aviso")
            ' Setting 0 re-enters this handler, which then writes an amount of 0.
            numCantidad.Value = 0
            Exit Sub
        End If
        numImporte.Value = numCostoUnitario.Value * numCantidad.Value
    End Sub

    Private Sub frmAgregarEditarManoDeObraPOS_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If blnCerrarPantalla = True Then
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub numCostoUnitario_ValueChanged(sender As Object, e As EventArgs) Handles numCostoUnitario.ValueChanged
        ' Recalculates the amount through the quantity handler. If the product is too large there,
        ' the quantity is reset, not the cost.
        numCantidad_ValueChanged(sender, e)
    End Sub

    Private Sub numCantidad_GotFocus(sender As Object, e As EventArgs) Handles numCantidad.GotFocus
        ' Selects the whole value so that typing replaces it instead of appending to it.
        numCantidad.Select(0, numCantidad.Text.Length)
    End Sub

    Private Sub numCostoUnitario_GotFocus(sender As Object, e As EventArgs) Handles numCostoUnitario.GotFocus
        numCostoUnitario.Select(0, numCostoUnitario.Text.Length)
    End Sub

    Public Property PantallaOrigen() As String
        Get
            Return strPantallaOrigen
        End Get
        Set(ByVal Value As String)
            strPantallaOrigen = Value
        End Set
    End Property
End Class
