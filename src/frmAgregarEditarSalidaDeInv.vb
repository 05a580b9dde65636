' Captures a single inventory withdrawal line in a dialog: reference, article, unit, warehouse,
' location, quantity, unit cost and description. Choosing an article fills its unit, description
' and cost. The warehouse and location pickers then filter by the article and warehouse already
' entered, so the fields are meant to be filled in that order. Validating the location loads the
' stock, and the quantity is checked against it. Key filtering uses KeyDown/KeyPress pairs that
' share one flag, and the form closes only through Aceptar or Cancelar, which leave the outcome in
' strResultado for the caller.
Imports System.ComponentModel

Public Class frmAgregarEditarSalidaDeInv

    Private blnHayCambiosPedientesDeGrabar As Boolean

    ''' <summary>
    ''' Shared by every lookup. Each lookup opens it with ConectarBD, queries only when that returns
    ''' True, and closes it with CerrarBD.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos

    ''' <summary>
    ''' These hold the last IDs that passed validation. They tell whether the user typed a different
    ''' ID, which resets the dependent fields, and they are written back into the box when a typed
    ''' ID does not exist.
    ''' </summary>
    Private strUltArticuloEncontrado As String
    Private strUltAlmacenEncontrado As String
    Private strUltLocalizacionEncontrada As String

    ''' <summary>
    ''' The Closing handler cancels every close while this is False, so only the two buttons can
    ''' close the form.
    ''' </summary>
    Private blnCerrarPantalla As Boolean
    ''' <summary>
    ''' Set in KeyDown and read in the KeyPress that follows for the same key, where a False value
    ''' swallows the character.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean

    ''' <summary>
    ''' Read by the caller after the dialog returns: "Aceptar" or "Cancelar".
    ''' </summary>
    Public strResultado As String

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a single-quoted SQL
    ''' literal, e.g. a'b\c becomes a''b\\c.
    ''' </summary>
    Private Function TextoSql(ByVal strValor As String) As String
        Return Replace(Replace(strValor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Setting quantity and cost to zero raises their ValueChanged events, so CalcularImporteTotal
    ''' also brings the amount to zero when either value changes.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtReferencia.Text = ""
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
    ''' Description is the only optional field. A zero quantity or zero cost counts as incomplete
    ''' just like a blank text box.
    ''' </summary>
    Private Function DatosValidosDePartidaDeEntrada() As Boolean
        DatosValidosDePartidaDeEntrada = True

        If Trim(txtReferencia.Text) = "" Or Trim(txtArticuloID.Text) = "" Or Trim(txtUnidadDeMedida.Text) = "" _
            Or Trim(txtAlmacen.Text) = "" Or Trim(txtLocalizacion.Text) = "" Or numCantidad.Value = 0 _
                    Or numCostoUnitario.Value = 0 Then
            DatosValidosDePartidaDeEntrada = False
        End If

    End Function


    Private Sub CalcularImporteTotal()
        ' With quantity 3 and cost 12.50 the amount is 37.50. A product above numImporte's
        ' 999,999,999 Maximum is refused and the quantity is reset to zero.
        Dim decImporte As Decimal = numCantidad.Value * numCostoUnitario.Value
        If decImporte > numImporte.Maximum Then
            MsgBox("El importe excede el máximo permitido", vbExclamation, "Aviso")
            ' Resetting the quantity raises ValueChanged again, which recomputes 0 × cost and
            ' leaves the amount at zero.
            numCantidad.Value = 0
            Exit Sub
        End If
        numImporte.Value = decImporte
    End Sub


    ''' <summary>
    ''' Setting Text in code does not raise Validated, so after a non-blank pick the handler is
    ''' called directly to load the article's data.
    ''' </summary>
    Private Sub cmdPVArticulos_Click(sender As Object, e As EventArgs) Handles cmdPVArticulos.Click
        Dim objFormaDePV As New frmListaDePV

        objFormaDePV.ConsultaDeSeleccion = "Select ArticuloID, Descripcion, CategoriaID, CodigoDeBarras," _
                                        & " CodigoDeFabrica From Articulos" _
                                        & " Order by ArticuloID"
        objFormaDePV.NombreDeConsulta = "Artículos"
        objFormaDePV.ShowDialog()

        If Trim(objFormaDePV.ValorDeRetorno) <> "" Then
            txtArticuloID.Text = objFormaDePV.ValorDeRetorno()
            txtArticuloID_Validated(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Lists only warehouses that hold stock rows for the current article, summing stock over all
    ''' their locations. The picked ID then goes through warehouse validation.
    ''' </summary>
    Private Sub cmdPVAlmacenes_Click(sender As Object, e As EventArgs) Handles cmdPVAlmacenes.Click
        Dim objFormaDePV As New frmListaDePV

        objFormaDePV.ConsultaDeSeleccion = "Select E.AlmacenID, A.Nombre, Sum(E.Existencia) as Existencia  " _
                                            & " From ExistenciasDeInventarios E " _
                                            & "       Inner Join Almacenes A on E.AlmacenID = A.AlmacenID " _
                                            & " Where E.ARticuloID = '" & TextoSql(Trim(txtArticuloID.Text)) & "'" _
                                            & " Group by E.ALmacenID " _
                                            & " ORder by E.ALmacenID "
        objFormaDePV.NombreDeConsulta = "Almancenes con Existencia"
        objFormaDePV.ShowDialog()

        If Trim(objFormaDePV.ValorDeRetorno) <> "" Then
            txtAlmacen.Text = objFormaDePV.ValorDeRetorno()
            txtAlmaceDefault_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Empty ID clears the screen. A different ID first resets everything that depended on the
    ''' previous article. An existing article is then loaded, and an unknown one is rejected.
    ''' </summary>
    Private Sub txtArticuloID_Validated(sender As Object, e As EventArgs) Handles txtArticuloID.Validated

        If Trim(txtArticuloID.Text) = "" Then
            LimpiarPantalla()
            Exit Sub
        End If

        ' Re-validating the same ID skips this reset, so quantity, warehouse and location survive
        ' leaving and re-entering the box.
        If Trim(txtArticuloID.Text) <> Trim(strUltArticuloEncontrado) Then
            txtUnidadDeMedida.Text = ""
            lblNombreDeUnidadDeMedida.Text = ""
            txtAlmacen.Text = ""
            lblNombreAlmacen.Text = ""
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
            numCostoUnitario.Value = 0
            numImporte.Value = 0
            numExistencia.Value = 0
        End If

        If ExisteArticulo(txtArticuloID.Text) Then
            With ObtenerDatosDeArticulo(txtArticuloID.Text)
                ' Description and cost are taken from the article only when it is new, which keeps
                ' the user's edits to them on re-validation. The unit is refreshed on every pass.
                If Trim(txtArticuloID.Text) <> Trim(strUltArticuloEncontrado) Then
                    txtDescripcion.Text = .Descripcion
                End If
                txtUnidadDeMedida.Text = .UnidadDeMedidaID
                If Trim(txtArticuloID.Text) <> Trim(strUltArticuloEncontrado) Then
                    numCostoUnitario.Value = .Costo
                End If

                ' If the connection fails, the unit name keeps its previous text, which is blank
                ' for a new article.
                If objSql.ConectarBD() Then
                    lblNombreDeUnidadDeMedida.Text = objSql.ConsultarUnDato("Select Descripcion as Dato" _
                                & " From UnidadesDeMedida Where UnidadDeMedidaID = '" _
                                & TextoSql(Trim(txtUnidadDeMedida.Text)) & "'")
                    objSql.CerrarBD()
                End If

                ' Stored only after success, making it the value restored when a later ID is
                ' rejected.
                strUltArticuloEncontrado = txtArticuloID.Text
                blnHayCambiosPedientesDeGrabar = False

            End With
        Else
            MsgBox("Artículo no existe", vbExclamation, "Aviso")
            ' The box ends up showing the last valid article, or nothing if there was none, and
            ' focus returns to it.
            txtArticuloID.Text = ""
            txtArticuloID.Focus()
            txtArticuloID.Text = strUltArticuloEncontrado
        End If

    End Sub

    Private Sub cmdPVLocalizaciones_Click(sender As Object, e As EventArgs) Handles cmdPVLocalizaciones.Click
        Dim objFormaDePV As New frmListaDePV

        ' Lists the locations in the chosen warehouse that hold the article. Locations are joined
        ' on both warehouse and location ID because a location ID is only unique within its
        ' warehouse.
        objFormaDePV.ConsultaDeSeleccion = " Select E.LocalizacionID, L.Descripcion, Sum(E.Existencia) as Existencia  " _
                                            & " From ExistenciasDeInventarios E " _
                                            & "       Inner Join Localizaciones L on E.AlmacenID = L.AlmacenID And E.LocalizacionID = L.LocalizacionID " _
                                            & " Where E.ArticuloID = '" & TextoSql(Trim(txtArticuloID.Text)) & "'" _
                                            & "    And E.ALmacenID = '" & TextoSql(Trim(txtAlmacen.Text)) & "' " _
                                            & " Group by E.ALmacenID, E.LocalizacionID  " _
                                            & " ORder by E.ALmacenID, E.LocalizacionID "
        objFormaDePV.NombreDeConsulta = "Localizaciones con Existencia en Almacén"
        objFormaDePV.ShowDialog()

        If Trim(objFormaDePV.ValorDeRetorno) <> "" Then
            txtLocalizacion.Text = objFormaDePV.ValorDeRetorno()
            txtLocalizacionDefault_Validated(sender, e)
        End If

    End Sub

    Private Sub txtLocalizacionDefault_Validated(sender As Object, e As EventArgs) Handles txtLocalizacion.Validated

        ' Without a location there is no stock to withdraw from, so stock, quantity and amount
        ' drop to zero.
        If Trim(txtLocalizacion.Text) = "" Then
            numExistencia.Value = 0
            numCantidad.Value = 0
            numImporte.Value = 0
            Exit Sub
        End If

        If ExisteLocalizacion(txtAlmacen.Text, txtLocalizacion.Text) Then

            If objSql.ConectarBD() Then
              Try
                lblNombreLocalizacion.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From Localizaciones Where AlmacenID = '" & TextoSql(Trim(txtAlmacen.Text)) & "'" _
                                        & " And LocalizacionID = '" & TextoSql(Trim(txtLocalizacion.Text)) & "'")
                ' Stock is cast to text and parsed with Val, which reads a dot as the decimal
                ' point whatever the culture, e.g. "12.50" gives 12.5; text with no leading number
                ' gives 0. Stock below 0 or above 999,999,999 is outside the box's range and
                ' shows zero.
                numExistencia.Value = Val(objSql.ConsultarUnDato("Select Cast(Existencia as char(20)) as Dato From ExistenciasDeInventarios Where ArticuloID = '" & TextoSql(Trim(txtArticuloID.Text)) & "'" _
                                                        & " And AlmacenID = '" & TextoSql(Trim(txtAlmacen.Text)) & "' " _
                                                        & " And LocalizacionID = '" & TextoSql(Trim(txtLocalizacion.Text)) & "'"))

              Catch ex As ArgumentOutOfRangeException
                MsgBox("Existencia fuera de rango, revisar", vbExclamation, "Aviso")
                numExistencia.Value = 0
              Finally
                ' Finally closes the connection on success, on the out-of-range path, and when any
                ' other exception propagates.
                objSql.CerrarBD()
              End Try
            End If

            ' A quantity larger than the newly loaded stock is discarded. For example, quantity 10
            ' against stock 4 becomes 0.
            If numCantidad.Value > numExistencia.Value Then
                numCantidad.Value = 0
                numImporte.Value = 0
            End If

            strUltLocalizacionEncontrada = txtLocalizacion.Text
        Else
            MsgBox("Localiación no existe", vbExclamation, "Aviso")
            txtLocalizacion.Text = ""
            txtLocalizacion.Focus()
            ' Same restore pattern as for the article: the last valid location returns and the box
            ' keeps focus.
            txtLocalizacion.Text = strUltLocalizacionEncontrada
        End If
    End Sub

    Private Sub txtAlmaceDefault_Validated(sender As Object, e As EventArgs) Handles txtAlmacen.Validated

        ' Clearing the warehouse also clears the location, because a location only exists within a
        ' warehouse.
        If Trim(txtAlmacen.Text) = "" Then
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numExistencia.Value = 0
            numCantidad.Value = 0
            numImporte.Value = 0
            Exit Sub
        End If

        ' A different warehouse invalidates the location and the stock loaded for it.
        ' Re-validating the same warehouse leaves them alone.
        If Trim(txtAlmacen.Text) <> Trim(strUltAlmacenEncontrado) Then
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
            numImporte.Value = 0
            numExistencia.Value = 0
        End If

        If ExisteAlmacen(txtAlmacen.Text) Then
            If objSql.ConectarBD() Then
                lblNombreAlmacen.Text = objSql.ConsultarUnDato("Select Nombre as Dato From Almacenes Where AlmacenID = '" _
                            & TextoSql(Trim(txtAlmacen.Text)) & "'")
                objSql.CerrarBD()
            End If

            ' Becomes the value restored if a later warehouse ID is rejected.
            strUltAlmacenEncontrado = txtAlmacen.Text

        Else
            MsgBox("Almacen no existe", vbExclamation, "Aviso")
            txtAlmacen.Text = ""
            txtAlmacen.Focus()
            txtAlmacen.Text = strUltAlmacenEncontrado

        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        ' The flag is set before Close so the Closing handler lets this close through.
        strResultado = "Cancelar"
        blnCerrarPantalla = True
        Me.Close()

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' On incomplete data the flag stays False and the form stays open for correction.
        If Not DatosValidosDePartidaDeEntrada() Then
            MsgBox("Datos incompletos, revisar", vbExclamation, "Aviso")
            blnCerrarPantalla = False
            Exit Sub
        End If

        strResultado = "Aceptar"
        blnCerrarPantalla = True
        Me.Close()

    End Sub

    Private Sub frmAgregarEditarEntradaDeInv_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' Cancels any close not started by Aceptar or Cancelar, such as the title-bar button or
        ' Alt+F4.
        If Not blnCerrarPantalla Then
            e.Cancel = True
        End If
    End Sub

    Private Sub numCantidad_ValueChanged(sender As Object, e As EventArgs) Handles numCantidad.ValueChanged
        ' Either input changing recomputes the amount, so it always reflects the current quantity
        ' and cost.
        CalcularImporteTotal()
    End Sub

    Private Sub numCostoUnitario_ValueChanged(sender As Object, e As EventArgs) Handles numCostoUnitario.ValueChanged
        CalcularImporteTotal()
    End Sub

    Private Sub txtArticuloID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticuloID.KeyDown

        ' F3 opens the article picker from the keyboard. The key is then classified so KeyPress
        ' can drop anything that is not a digit, letter or backspace.
        If e.KeyCode = Keys.F3 Then
            cmdPVArticulos_Click(sender, e)
        End If

        blnEsCaracterPermitido = True

        ' Keys that produce no character, such as arrows or Delete, raise no KeyPress, so the
        ' False flag does not block them.
        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtAlmacen_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAlmacen.KeyDown

        ' Same F3 picker and key filter as the article box, for warehouses.
        If e.KeyCode = Keys.F3 Then
            cmdPVAlmacenes_Click(sender, e)
        End If

        blnEsCaracterPermitido = True

        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtLocalizacion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocalizacion.KeyDown

        ' Same F3 picker and key filter, for locations.
        If e.KeyCode = Keys.F3 Then
            cmdPVLocalizaciones_Click(sender, e)
        End If

        blnEsCaracterPermitido = True

        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub numCantidad_GotFocus(sender As Object, e As EventArgs) Handles numCantidad.GotFocus
        ' Selecting the whole text on focus lets typing replace the value instead of appending to
        ' it.
        numCantidad.Select(0, numCantidad.Text.Length)
    End Sub

    Private Sub numCostoUnitario_GotFocus(sender As Object, e As EventArgs) Handles numCostoUnitario.GotFocus
        numCostoUnitario.Select(0, numCostoUnitario.Text.Length)
    End Sub

    Private Sub txtReferencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReferencia.KeyDown
        ' Reference gets the same digit, letter and backspace filter, but has no picker.
        blnEsCaracterPermitido = True

        If Not (CaracterEsNumero(sender, e) Or CaracterEsLetra(sender, e) Or CaracterEsBackSpace(sender, e)) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtReferencia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtReferencia.KeyPress

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtAlmacen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlmacen.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtArticuloID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticuloID.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtLocalizacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLocalizacion.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown

        blnEsCaracterPermitido = True

        ' Description accepts any key except those CaracterEsComillaSencilla reports.
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub


    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress

        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    Private Sub numCantidad_Validated(sender As Object, e As EventArgs) Handles numCantidad.Validated

        ' Leaving the quantity box checks it against the location's stock. For example, with stock
        ' 5 a quantity of 6 is rejected, reset to 0, and focus is sent back.
        If numCantidad.Value > numExistencia.Value Then
            MsgBox("Existencia insuficiente, revisar", vbExclamation, "Aviso")

            numCantidad.Value = 0
            numImporte.Value = 0
            numCantidad.Focus()

        Else

            ' For example, 2 × 7.25 gives 14.50.
            numImporte.Value = numCantidad.Value * numCostoUnitario.Value

        End If

    End Sub

End Class
