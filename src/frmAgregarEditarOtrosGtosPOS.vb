''' <summary>
''' A dialog that collects a description, a quantity and, when opened from the service order screen,
''' a unit cost whose product fills the amount. The caller sets PantallaOrigen before showing the
''' form. Load uses it to show or hide the cost and amount controls, and Aceptar applies the
''' matching required-field checks. The Closing handler cancels any close while blnCerrarPantalla is
''' False, so the form closes only through Aceptar (once it validates) or Cancelar. The caller then
''' reads strResultado.
''' </summary>
Public Class frmAgregarEditarOtrosGtosPOS

    ''' <summary>
    ''' Holds "Aceptar" or "Cancelar", set by whichever button closed the dialog.
    ''' </summary>
    Public strResultado As String
    Private blnEsNumero As Boolean
    Private blnEsComaSencilla As Boolean
    ''' <summary>
    ''' Starts False, so the window's close box is refused until a button sets this True.
    ''' </summary>
    Private blnCerrarPantalla As Boolean
    Private strPantallaOrigen As String
    Private blnEsCaracterPermitido As Boolean

    Public Property PantallaOrigen() As String
        Get
            PantallaOrigen = strPantallaOrigen
        End Get
        Set(ByVal value As String)
            strPantallaOrigen = value
        End Set
    End Property

    Private Sub frmAgregarEditarOtrosGtosPOS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' For any other origin, the designer's visibility is left unchanged.
        If PantallaOrigen = "frmPlantillasDeOrdDeServicio" Then

            numCostoUnitario.Visible = False
            numImporte.Visible = False
            lblCostoUnitario.Visible = False
            lblImporte.Visible = False

        Else

            If PantallaOrigen = "frmOrdenDeServicio" Then
                numCostoUnitario.Visible = True
                numImporte.Visible = True
                lblCostoUnitario.Visible = True
                lblImporte.Visible = True
            End If

        End If

    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        If PantallaOrigen = "frmPlantillasDeOrdDeServicio" Then
            ' Templates carry no cost, so only a description and a nonzero quantity are required.
            If txtDescripcion.Text = "" Or numCantidad.Value = 0 Then
                MsgBox("Datos Incompletos, revisar", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Aviso")
                blnCerrarPantalla = False
                Exit Sub
            End If
        Else
            ' For any other origin, nothing is checked and the form accepts at once.
            If PantallaOrigen = "frmOrdenDeServicio" Then
                If txtDescripcion.Text = "" Or numCantidad.Value = 0 Or numCostoUnitario.Value = 0 Then
                    MsgBox("Datos Incompletos, revisar", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Aviso")
                    blnCerrarPantalla = False
                    Exit Sub
                End If
            End If
        End If

        blnCerrarPantalla = True
        strResultado = "Aceptar"
        Me.Close()

    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown

        ' KeyDown fires before KeyPress for the same key, so this flag decides whether KeyPress
        ' swallows the character; it is cleared when CaracterEsComillaSencilla returns True.
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
            Exit Sub
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        blnCerrarPantalla = True
        strResultado = "Cancelar"
        Me.Close()
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress

        ' Marking the event handled keeps the character out of the text box.
        If Not blnEsCaracterPermitido Then e.Handled = True

    End Sub

    Private Sub numCantidad_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numCantidad.ValueChanged
        ' Both handlers recompute the amount so it follows either input, e.g. 2.50 × 40.00 =
        ' 100.00. A product above Maximum 999,999,999 is refused and the quantity is reset to
        ' zero.
        If numCostoUnitario.Value * numCantidad.Value > numImporte.Maximum Then
            MsgBox("El importe excede el máximo permitido", MsgBoxStyle.Exclamation, "Aviso")
            ' Setting the quantity to zero raises this handler again, which then sets the amount
            ' to cost × 0 = 0.
            numCantidad.Value = 0
            Exit Sub
        End If
        numImporte.Value = numCostoUnitario.Value * numCantidad.Value
    End Sub

    Private Sub numCostoUnitario_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numCostoUnitario.ValueChanged
        ' If a new cost pushes the product past the limit, the quantity is reset to zero, not the
        ' cost.
        numCantidad_ValueChanged(sender, e)
    End Sub


    Private Sub frmAgregarEditarOtrosGtosPOS_Closing(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If blnCerrarPantalla = False Then e.Cancel = True
    End Sub

    Private Sub numCantidad_GotFocus(sender As System.Object, e As System.EventArgs) Handles numCantidad.GotFocus

        ' Selecting the whole text on focus lets typing replace the current value.
        numCantidad.Select(0, numCantidad.Text.Length)

    End Sub

    Private Sub numCostoUnitario_GotFocus(sender As System.Object, e As System.EventArgs) Handles numCostoUnitario.GotFocus

        numCostoUnitario.Select(0, numCostoUnitario.Text.Length)

    End Sub

End Class
