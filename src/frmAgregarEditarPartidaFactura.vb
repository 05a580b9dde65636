' Add or edit one invoice line in a dialog. The caller loads starting values with
' setVariablesAcceso, shows the form, then reads strResultado and the get functions. Load copies
' those values into the controls and runs the same Validated handlers that user edits run, so
' article, warehouse and location names and stock are looked up the same way. Picker buttons and
' F3 open frmListaDePV with a stock query narrowed by the choices already made. Aceptar checks the
' line, copies the controls back into the fields and closes, while blnCerrarPantalla decides
' whether the form may close.
Imports System.ComponentModel

Public Class frmAgregarEditarPartidaFactura
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' The last article, warehouse and location that passed their lookup. A failed lookup puts
    ''' these values back into the text box, and the warehouse value also tells a real warehouse
    ''' change apart from validating the same one again.
    ''' </summary>
    Dim strUltArticuloEncontrado As String
    Dim strUltAlmacenEncontrado As String
    Dim strUltLocalizacionEncontrada As String
    ''' <summary>
    ''' Read by the Closing handler, which cancels the close while this is False. Load sets it True,
    ''' Aceptar sets it False when its check fails, and Cancelar sets it True again.
    ''' </summary>
    Dim blnCerrarPantalla As Boolean
    ''' <summary>
    ''' Shared between each KeyDown handler and the matching KeyPress handler. WinForms raises
    ''' KeyDown before KeyPress, so the flag set for a key is read when its character arrives.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' Set to "Aceptar" or "Cancelar" by the buttons. The caller reads it after the dialog returns
    ''' to decide whether to use the values from the get functions.
    ''' </summary>
    Public strResultado As String
    ''' <summary>
    ''' These fields carry the line into and out of the dialog. Load reads them, and they change
    ''' only when setVariablesAcceso runs, so until Aceptar succeeds the getters return the values
    ''' the caller passed in.
    ''' </summary>
    Dim strArticuloID As String = ""
    Dim strAlmacenID As String = ""
    Dim strLocalizacionID As String = ""
    Dim strDescripcion As String = ""
    Dim strUnidMedID As String = ""
    Dim dblImporte As Double = 0.0
    Dim dblCantidad As Double = 0.0
    Dim dblCostoU As Double = 0.0
    Dim dblPrecioU As Double = 0.0

    Public Function getArticuloID() As String
        Dim strRet = strArticuloID
        Return strRet
    End Function

    Public Function getAlmacenID() As String
        Dim strRet = strAlmacenID
        Return strRet
    End Function

    Public Function getLocalizacionID() As String
        Dim strRet = strLocalizacionID
        Return strRet
    End Function

    Public Function getDescripcion() As String
        Dim strRet = strDescripcion
        Return strRet
    End Function
    Public Function getUnidadMedida() As String
        Dim strRet = strUnidMedID
        Return strRet
    End Function

    Public Function getImporte() As Double
        Dim dblRet = dblImporte
        Return dblRet
    End Function
    Public Function getCantidad() As Double
        Dim dblRet = dblCantidad
        Return dblRet
    End Function
    Public Function getCosto() As Double
        Dim dblRet = dblCostoU
        Return dblRet
    End Function
    Public Function getPrecioU() As Double
        Dim dblRet = dblPrecioU
        Return dblRet
    End Function


    ''' <summary>
    ''' Called by the owner before showing the form and by Aceptar with the edited control values.
    ''' Cost and price are kept as separate arguments from the amount, which is not recomputed here.
    ''' </summary>
    Public Sub setVariablesAcceso(strArtID As String, strAlmID As String, strLocID As String, strDescr As String,
                                  strUMedID As String, dblImp As Double, dblCant As Double, dblCost As Double, dblPrecio As Double)

        strArticuloID = strArtID
        strAlmacenID = strAlmID
        strLocalizacionID = strLocID
        strDescripcion = strDescr
        strUnidMedID = strUMedID
        dblCostoU = dblCost
        dblCantidad = dblCant
        dblPrecioU = dblPrecio
        dblImporte = dblImp
    End Sub

    ''' <summary>
    ''' Unit price and stock are not reset here. The empty-article path of txtArticuloID_Validated
    ''' resets them right after calling this.
    ''' </summary>
    Public Sub LimpiarPantalla()
        txtArticuloID.Text = ""
        lblDescripcionDeArticulo.Text = ""
        txtUnidadDeMedida.Text = ""
        lblNombreDeUnidadDeMedida.Text = ""
        txtAlmacen.Text = ""
        lblNombreAlmacen.Text = ""
        txtLocalizacion.Text = ""
        lblNombreLocalizacion.Text = ""
        numCantidad.Value = 0
        numCostoUnitario.Value = 0
        txtDescripcion.Text = ""
    End Sub

    ''' <summary>
    ''' Two kinds of line are accepted. A free-text line with no article needs nonzero quantity and
    ''' price. An article line needs unit, warehouse, location and quantity, but its price may be
    ''' zero.
    ''' </summary>
    Private Function DatosValidosDePartidaDeEntrada() As Boolean
        Dim blnResultado As Boolean = True

        If txtArticuloID.Text = "" Then
            If numCantidad.Value = 0 Or numPrecioU.Value = 0 Then
                blnResultado = False
            End If
        ElseIf txtArticuloID.Text <> "" AndAlso (Trim(txtUnidadDeMedida.Text) = "" Or Trim(txtAlmacen.Text) = "" Or Trim(txtLocalizacion.Text) = "" Or numCantidad.Value = 0) Then
            blnResultado = False
        End If

        Return blnResultado
    End Function

    Private Sub CalcularImporteTotal()
        ' The product can have more than two decimals, e.g. 1.25 × 3.33 = 4.1625, which the
        ' control shows as 4.16. A product above the 999999999 Maximum is refused and the
        ' quantity is reset to zero.
        Dim decImporte As Decimal = numCantidad.Value * numPrecioU.Value
        If decImporte > numImporte.Maximum Then
            MsgBox("El importe excede el máximo permitido", MsgBoxStyle.Exclamation, "Aviso")
            ' Setting quantity to zero raises numCantidad_ValueChanged, which calls this method
            ' again. That call computes 0 × price = 0, so the amount ends at zero.
            numCantidad.Value = 0
            Exit Sub
        End If
        numImporte.Value = decImporte
    End Sub

    ''' <summary>
    ''' Despite its name, the argument goes straight into Enabled, so True enables warehouse and
    ''' location entry and False disables it.
    ''' </summary>
    Public Sub deshabilitarControlesArticulo(blnParametro As Boolean)
        txtAlmacen.Enabled = blnParametro
        txtLocalizacion.Enabled = blnParametro
        cmdPVAlmacenes.Enabled = blnParametro
        cmdPVLocalizaciones.Enabled = blnParametro
    End Sub

    ''' <summary>
    ''' Prepares text for a single-quoted SQL literal by doubling backslashes and single quotes. For
    ''' example, O'Brien becomes O''Brien and a\b becomes a\\b.
    ''' </summary>
    Private Function EscaparValorSql(strValor As String) As String
        Return Replace(Replace(strValor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' The order matters. Each Validated handler overwrites fields that load earlier: the article
    ''' lookup sets description, cost and price, and the warehouse change test clears location,
    ''' quantity and amount. So the stored description, location and numbers are applied only after
    ''' the handler that would wipe them.
    ''' </summary>
    Private Sub frmAgregarEditarPartidaFactura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtArticuloID.Text = strArticuloID
        txtArticuloID_Validated(sender, e)
        txtDescripcion.Text = strDescripcion

        txtAlmacen.Text = strAlmacenID
        txtAlmacen_Validated(sender, e)

        ' Runs after txtAlmacen_Validated has cleared the location. strUltAlmacenEncontrado starts
        ' out empty, so any warehouse loaded counts as a change.
        txtLocalizacion.Text = strLocalizacionID
        txtLocalizacion_Validated(sender, e)

        txtUnidadDeMedida.Text = strUnidMedID

        ' Setting quantity and price raises ValueChanged and recomputes the amount. numImporte is
        ' therefore set last, so the stored amount is what the form shows.
        numCostoUnitario.Value = dblCostoU
        numCantidad.Value = dblCantidad
        numPrecioU.Value = dblPrecioU
        numImporte.Value = dblImporte

        blnCerrarPantalla = True
    End Sub

    Private Sub cmdPVArticulos_Click(sender As Object, e As EventArgs) Handles cmdPVArticulos.Click
        Dim frmNvo As New frmListaDePV

        ' Lists only articles with stock above zero, summed across every warehouse and location.
        frmNvo.ConsultaDeSeleccion = "select A.ArticuloID, A.Descripcion, sum(E.Existencia) as Exist From existenciasdeinventarios E
	                                Inner Join articulos A
		                            On E.ArticuloID = A.ArticuloID
                                    where E.Existencia > 0
                                    group by A.ArticuloID"

        frmNvo.NombreDeConsulta = "Artículos"
        frmNvo.ShowDialog()

        ' A blank return value means nothing was picked, and the current article stays as it was.
        If Trim(frmNvo.ValorDeRetorno) <> "" Then
            txtArticuloID.Text = frmNvo.ValorDeRetorno

            txtArticuloID_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs on leaving the box and is also called directly by Load and the article picker.
    ''' </summary>
    Private Sub txtArticuloID_Validated(sender As Object, e As EventArgs) Handles txtArticuloID.Validated
        If Trim(txtArticuloID.Text) = "" Then
            LimpiarPantalla()

            ' With no article the line is free text. The description becomes editable and
            ' warehouse and location are switched off.
            txtDescripcion.Enabled = True
            deshabilitarControlesArticulo(False)
            numPrecioU.Value = 0
            numExistencia.Value = 0
            Exit Sub
        End If

        If modArticulos.ExisteArticulo(txtArticuloID.Text) Then
            Dim objArticulo = modArticulos.ObtenerDatosDeArticulo(txtArticuloID.Text)

            lblDescripcionDeArticulo.Text = objArticulo.Descripcion
            txtUnidadDeMedida.Text = objArticulo.UnidadDeMedidaID
            numCostoUnitario.Value = objArticulo.Costo
            numPrecioU.Value = objArticulo.Precio

            lblNombreDeUnidadDeMedida.Text = modInventarios.fnDescripcionDeUnidadDeMedida(Trim(txtUnidadDeMedida.Text))

            ' A catalog article copies its description into the editable box and then locks it.
            txtDescripcion.Text = lblDescripcionDeArticulo.Text

            strUltArticuloEncontrado = txtArticuloID.Text
            blnHayCambiosPedientesDeGrabar = False

            txtDescripcion.Enabled = False
            deshabilitarControlesArticulo(True)
        Else
            ' The box is emptied, focused, and then given the last article that was found. That
            ' article is not looked up again, and warehouse entry stays disabled.
            MsgBox("Artículo no existe",
                       MsgBoxStyle.Exclamation,
                       "Aviso")
            txtArticuloID.Text = ""
            txtArticuloID.Focus()
            txtArticuloID.Text = strUltArticuloEncontrado

            deshabilitarControlesArticulo(False)
            numPrecioU.Value = 0
        End If
    End Sub

    Private Sub cmdPVAlmacenes_Click(sender As Object, e As EventArgs) Handles cmdPVAlmacenes.Click
        Dim frmNvo As New frmListaDePV

        ' Lists only warehouses holding stock of the current article. The picker also returns the
        ' warehouse name as its second value.
        frmNvo.ConsultaDeSeleccion = "select a.AlmacenID, a.nombre Nombre, sum(Existencia) Existencia 
                                   from existenciasdeinventarios e
	                               inner join almacenes a on e.AlmacenID = A.ALmacenID
                                   where Existencia > 0 and ArticuloID = '" & EscaparValorSql(Trim(txtArticuloID.Text)) & "'
                                   group by AlmacenID"

        frmNvo.NombreDeConsulta = "Almacenes"
        frmNvo.ShowDialog()

        If Trim(frmNvo.ValorDeRetorno) <> "" Then
            txtAlmacen.Text = frmNvo.ValorDeRetorno
            lblNombreAlmacen.Text = frmNvo.SegundoValorDeRetorno

            txtAlmacen_Validated(sender, e)

            Exit Sub
        Else
            ' Nothing was picked, so the name, location and quantity are cleared. The warehouse
            ' code typed in the box stays.
            lblNombreAlmacen.Text = ""
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
        End If
    End Sub

    Private Sub txtAlmacen_Validated(sender As Object, e As EventArgs) Handles txtAlmacen.Validated
        If Trim(txtAlmacen.Text) = "" Then
            lblNombreAlmacen.Text = ""
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numExistencia.Value = 0
            numCantidad.Value = 0
            numImporte.Value = 0
            Exit Sub
        End If

        'Si el almacen existe quiere decir que lo encontro en la BD
        If modAlmacen.ExisteAlmacen(txtAlmacen.Text) Then
            ' Stock depends on the warehouse, so changing it drops the location, quantity and
            ' amount chosen for the old one. Validating the same warehouse again keeps them.
            If Trim(txtAlmacen.Text) <> strUltAlmacenEncontrado Then
                txtLocalizacion.Text = ""
                lblNombreLocalizacion.Text = ""
                strUltLocalizacionEncontrada = ""
                numExistencia.Value = 0
                numCantidad.Value = 0
                numImporte.Value = 0
            End If
            strUltAlmacenEncontrado = Trim(txtAlmacen.Text)
            lblNombreAlmacen.Text = modAlmacen.fnDescripcionDeAlmacen(Trim(strUltAlmacenEncontrado))
            blnHayCambiosPedientesDeGrabar = True
        Else
            MsgBox("Almacen no existe",
                      MsgBoxStyle.Exclamation,
                      "Aviso")
            ' An unknown code is replaced with the last valid warehouse, and focus goes back to
            ' the box.
            txtAlmacen.Text = strUltAlmacenEncontrado
            txtAlmacen.Focus()
        End If
    End Sub

    Private Sub cmdPVLocalizaciones_Click(sender As Object, e As EventArgs) Handles cmdPVLocalizaciones.Click
        Dim frmNvo As New frmListaDePV

        ' Lists the locations within the chosen warehouse that hold stock of the current article.
        frmNvo.ConsultaDeSeleccion = "select E.LocalizacionID, L.Descripcion,Existencia from existenciasdeinventarios E
	                               Inner Join localizaciones L
		                                On e.AlmacenID = L.AlmacenID And E.LocalizacionID = L.LocalizacionID
                                   Where Existencia > 0 and E.AlmacenID = '" & EscaparValorSql(Trim(txtAlmacen.Text)) & "' and E.ArticuloID = '" & EscaparValorSql(Trim(txtArticuloID.Text)) & "'"

        frmNvo.NombreDeConsulta = "Localizaciones de Almacen"
        frmNvo.ShowDialog()

        If Trim(frmNvo.ValorDeRetorno) <> "" Then
            txtLocalizacion.Text = frmNvo.ValorDeRetorno
            lblNombreLocalizacion.Text = frmNvo.SegundoValorDeRetorno

            txtLocalizacion_Validated(sender, e)

            Exit Sub
        Else
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
        End If
    End Sub

    Private Sub txtLocalizacion_Validated(sender As Object, e As EventArgs) Handles txtLocalizacion.Validated
        ' An empty location clears the stock shown along with the quantity and amount that
        ' depended on it.
        If Trim(txtLocalizacion.Text) = "" Then
            lblNombreLocalizacion.Text = ""
            numExistencia.Value = 0
            numCantidad.Value = 0
            numImporte.Value = 0
            Exit Sub
        End If

        If modLocalizaciones.ExisteLocalizacion(txtAlmacen.Text, txtLocalizacion.Text) Then
            strUltLocalizacionEncontrada = Trim(txtLocalizacion.Text)
            lblNombreLocalizacion.Text = modLocalizaciones.fnDescripcionDeLocalizacion(Trim(txtAlmacen.Text), Trim(strUltLocalizacionEncontrada))
            ' The stock shown is for this exact article, warehouse and location, and
            ' numCantidad_Validating checks against that same triple.
            numExistencia.Value = modInventarios.ExistenciaArticulos(txtAlmacen.Text, txtLocalizacion.Text, txtArticuloID.Text)

            blnHayCambiosPedientesDeGrabar = True
        Else
            MsgBox("Localización no existe",
                      MsgBoxStyle.Exclamation,
                      "Aviso")
            txtLocalizacion.Text = strUltLocalizacionEncontrada
            txtLocalizacion.Focus()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Only records the result and allows closing. This handler does not close the form itself.
        strResultado = "Cancelar"
        blnCerrarPantalla = True
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Not DatosValidosDePartidaDeEntrada() Then
            MsgBox("Datos incompletos, revisar",
                       MsgBoxStyle.Exclamation,
                       "Aviso")
            ' Keeps the form open, so the Closing handler also refuses a close attempt until the
            ' data is fixed or Cancelar is pressed.
            blnCerrarPantalla = False
            Exit Sub
        End If

        strResultado = "Aceptar"
        blnCerrarPantalla = True
        ' Control values are converted from Decimal to Double when copied into the access fields.
        setVariablesAcceso(txtArticuloID.Text, txtAlmacen.Text, txtLocalizacion.Text, txtDescripcion.Text, txtUnidadDeMedida.Text, CDbl(numImporte.Value), CDbl(numCantidad.Value), CDbl(numCostoUnitario.Value), CDbl(numPrecioU.Value))
        Me.Close()

    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        ' The flag is cleared only when CaracterEsComillaSencilla reports true for the key. The
        ' KeyPress handler then drops the character.
        blnEsCaracterPermitido = True
        'COMILLA SENCILLA
        If CaracterEsComillaSencilla(sender, e) Then blnEsCaracterPermitido = False
    End Sub

    Private Sub numCantidad_Validating(sender As Object, e As CancelEventArgs) Handles numCantidad.Validating
        ' The non-short-circuit And calls HayExistenciaEnInventarios even when there is no
        ' article. Only article lines with too little stock are refused, and e.Cancel keeps focus
        ' in the quantity box.
        If Not HayExistenciaEnInventarios(txtAlmacen.Text, txtLocalizacion.Text, txtArticuloID.Text, CDbl(numCantidad.Value)) And txtArticuloID.Text <> "" Then
            MsgBox("Existencia insuficiente, revisar",
                       MsgBoxStyle.Exclamation,
                       "Aviso")
            e.Cancel = True
        End If
    End Sub

    Private Sub txtArticuloID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticuloID.KeyDown

        ' F3 opens the same picker as the button. The key check below still runs afterwards.
        If e.KeyCode = Keys.F3 Then
            cmdPVArticulos_Click(sender, e)
        End If

        ' The character is allowed only when one of CaracterEsNumero, CaracterEsLetra or
        ' CaracterEsBackSpace reports true. Otherwise KeyPress drops it.
        blnEsCaracterPermitido = True
        'DIGITOS
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then blnEsCaracterPermitido = False

    End Sub

    Private Sub txtAlmacen_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAlmacen.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVAlmacenes_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        'DIGITOS
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then blnEsCaracterPermitido = False
    End Sub

    Private Sub txtLocalizacion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocalizacion.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLocalizaciones_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        'DIGITOS
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then blnEsCaracterPermitido = False

    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        ' Setting e.Handled stops the character from reaching the text box, using the decision
        ' made in KeyDown.
        If blnEsCaracterPermitido = False Then e.Handled = True
    End Sub

    Private Sub txtArticuloID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticuloID.KeyPress
        If blnEsCaracterPermitido = False Then e.Handled = True
    End Sub

    Private Sub txtAlmacen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlmacen.KeyPress
        If blnEsCaracterPermitido = False Then e.Handled = True
    End Sub

    Private Sub txtLocalizacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLocalizacion.KeyPress
        If blnEsCaracterPermitido = False Then e.Handled = True
    End Sub

    Private Sub numCantidad_ValueChanged(sender As Object, e As EventArgs) Handles numCantidad.ValueChanged

        ' Any quantity change recomputes the amount, including the resets to zero done by the
        ' lookup handlers.
        CalcularImporteTotal()
    End Sub

    Private Sub numCostoUnitario_ValueChanged(sender As Object, e As EventArgs) Handles numCostoUnitario.ValueChanged
    End Sub

    Private Sub numPrecioU_Validated(sender As Object, e As EventArgs) Handles numPrecioU.Validated
        ' This check applies only to article lines. For example, with cost 12 and price 10,
        ' answering No sets the price to 12, and ValueChanged then recomputes the amount.
        If numCostoUnitario.Value > numPrecioU.Value And txtArticuloID.Text <> "" Then
            Dim strResp = MessageBox.Show("El Costo Unitario supera Precio al cliente, ¿Deséa continuar?..", "Mensaje - Sistema",
                                          MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If strResp = DialogResult.No Then
                numPrecioU.Value = numCostoUnitario.Value
                Exit Sub
            End If
        End If
    End Sub

    Private Sub numPrecioU_ValueChanged(sender As Object, e As EventArgs) Handles numPrecioU.ValueChanged
        CalcularImporteTotal()
    End Sub

    Private Sub frmAgregarEditarPartidaFactura_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Closing is blocked whenever the flag is False, whether by the title bar button or by
        ' code.
        If blnCerrarPantalla = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub numCantidad_GotFocus(sender As Object, e As EventArgs) Handles numCantidad.GotFocus
        ' Selects the whole number on entry so that typing replaces it instead of adding to it.
        numCantidad.Select(0, Len(numCantidad.Text))
    End Sub

    Private Sub numPrecioU_GotFocus(sender As Object, e As EventArgs) Handles numPrecioU.GotFocus
        numPrecioU.Select(0, Len(numPrecioU.Text))
    End Sub
End Class
