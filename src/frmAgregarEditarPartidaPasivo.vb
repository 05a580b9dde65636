''' <summary>
''' A modal dialog for entering or editing one line item: article, description, warehouse, location,
''' unit of measure, quantity, unit price and amount. The caller seeds the private fields with
''' setVariablesAcceso before showing it; Load copies them into the controls and runs the same
''' Validated handlers used while typing, so labels and enabled states are filled in. Codes are
''' checked against modArticulos, modAlmacen and modLocalizaciones, F3 or the lookup buttons open
''' frmListaDePV, and quantity or price changes recompute the amount. A valid Accept writes the
''' controls back into the fields and sets strResultado, after which the caller reads the getters;
''' blnCerrarPantalla decides in FormClosing whether the window may close.
''' </summary>
Public Class frmAgregarEditarPartidaPasivo
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' Last codes that passed validation; they are written back into the boxes when a typed code is
    ''' rejected.
    ''' </summary>
    Dim strUltArticuloEncontrado As String
    Dim strUltAlmacenEncontrado As String
    Dim strUltLocalizacionEncontrada As String
    ''' <summary>
    ''' FormClosing cancels any close while this is False. Load, Cancel and a valid Accept set it
    ''' True; only an Accept with incomplete data sets it False.
    ''' </summary>
    Dim blnCerrarPantalla As Boolean
    ''' <summary>
    ''' Set by each KeyDown handler and read by the KeyPress that follows for the same key, so the
    ''' two events must stay paired.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' "Aceptar" or "Cancelar"; it stays Nothing if the window is closed by other means after Load.
    ''' </summary>
    Public strResultado As String

    ''' <summary>
    ''' These fields carry the line both ways: seeded before the form is shown and overwritten on
    ''' Accept.
    ''' </summary>
    Dim strArticuloID As String = ""
    Dim strDescripcion As String = ""
    Dim strAlmacenID As String = ""
    Dim strLocalizacionID As String = ""
    Dim strUnidMedID As String = ""
    Dim dblImporte As Double = 0.0
    Dim dblCantidad As Double = 0.0
    Dim dblPrecioU As Double = 0.0

    ''' <summary>
    ''' Called by the caller before showing the form, and by cmdAceptar_Click to store the result.
    ''' </summary>
    Public Sub setVariablesAcceso(strArtID As String, strDescr As String, strAlmID As String, strLocID As String, strUMedID As String, dblImp As Double, dblCant As Double, dblPrecio As Double)
        strArticuloID = strArtID
        strDescripcion = strDescr
        strAlmacenID = strAlmID
        strLocalizacionID = strLocID
        strUnidMedID = strUMedID
        dblCantidad = dblCant
        dblPrecioU = dblPrecio
        dblImporte = dblImp
    End Sub

    ''' <summary>
    ''' Until Accept runs, the getters return the values originally seeded, so callers should check
    ''' strResultado first.
    ''' </summary>
    Public Function getArticuloID() As String
        Return (strArticuloID)
    End Function

    Public Function getDescripcion() As String
        Return (strDescripcion)
    End Function

    Public Function getAlmacenID() As String
        Return (strAlmacenID)
    End Function

    Public Function getLocalizacionID() As String
        Return (strLocalizacionID)
    End Function

    Public Function getUnidadMedida() As String
        Return (strUnidMedID)
    End Function

    Public Function getImporte() As Double
        Return (dblImporte)
    End Function

    Public Function getCantidad() As Double
        Return (dblCantidad)
    End Function

    Public Function getPrecioU() As Double
        Return (dblPrecioU)
    End Function

    ''' <summary>
    ''' numPrecioU and numImporte are not touched; when the quantity actually changes to 0,
    ''' numCantidad_ValueChanged recomputes the amount as 0 × price = 0.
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
        txtDescripcion.Text = ""
    End Sub


    ''' <summary>
    ''' Two kinds of line: with no article, both quantity and price must be nonzero (quantity 3 with
    ''' price 0 fails); with an article, unit, warehouse, location and a nonzero quantity are
    ''' required, while price is not checked.
    ''' </summary>
    Private Function DatosValidosDePartidaDeEntrada() As Boolean
        DatosValidosDePartidaDeEntrada = True

        If txtArticuloID.Text = "" Then
            If numCantidad.Value = 0 Or numPrecioU.Value = 0 Then

                DatosValidosDePartidaDeEntrada = False
            End If
        Else
            If Not txtArticuloID.Text = "" Then
                If Trim(txtUnidadDeMedida.Text) = "" Or
                Trim(txtAlmacen.Text) = "" Or
                Trim(txtLocalizacion.Text) = "" Or
                numCantidad.Value = 0 Then

                    DatosValidosDePartidaDeEntrada = False
                End If
            End If
        End If

    End Function

    Private Sub CalcularImporteTotal()
        ' For example, 2.50 × 120.00 gives 300.00. A product above the Maximum of 999,999,999,
        ' such as 100,000 × 10,000, is refused and the quantity is reset to zero.
        Dim decImporte As Decimal = numCantidad.Value * numPrecioU.Value
        ' Assigning a Decimal above a NumericUpDown's Maximum throws, so the product is checked
        ' before it is stored.
        If decImporte > numImporte.Maximum Then
            MsgBox("El importe excede el máximo permitido", MsgBoxStyle.Exclamation, "Aviso")
            ' Setting the quantity to 0 fires numCantidad_ValueChanged, which re-enters this
            ' method and stores an amount of 0 before this call exits.
            numCantidad.Value = 0
            Exit Sub
        End If
        numImporte.Value = decImporte
    End Sub


    ''' <summary>
    ''' Despite the name, True enables and False disables the warehouse and location controls; the
    ''' description box is switched separately by the caller.
    ''' </summary>
    Public Sub deshabilitarControlesArticulo(blnParametro As Boolean)
        txtAlmacen.Enabled = blnParametro
        txtLocalizacion.Enabled = blnParametro
        cmdPVAlmacenes.Enabled = blnParametro
        cmdPVLocalizaciones.Enabled = blnParametro


    End Sub


    ''' <summary>
    ''' Order matters: article validation can clear the screen and overwrite description and price,
    ''' so the stored description is written after it. Warehouse is validated before location
    ''' because the location check needs it.
    ''' </summary>
    Private Sub frmAgregarEditarPartidaFactura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtArticuloID.Text = strArticuloID
        txtArticuloID_Validated(sender, e)
        txtDescripcion.Text = strDescripcion

        txtAlmacen.Text = strAlmacenID
        txtAlmacen_Validated(sender, e)
        txtLocalizacion.Text = strLocalizacionID
        txtLocalizacion_Validated(sender, e)

        txtUnidadDeMedida.Text = strUnidMedID
        ' These assignments fire ValueChanged and recompute the amount; the stored amount is then
        ' restored explicitly on the next lines.
        numCantidad.Value = dblCantidad
        numPrecioU.Value = dblPrecioU
        numImporte.Value = dblImporte

        txtArticuloID.Focus()
        ' Lets the user close the window before pressing any button.
        blnCerrarPantalla = True
    End Sub
    Private Sub cmdPVArticulos_Click(sender As Object, e As EventArgs) Handles cmdPVArticulos.Click
        'Aqui Invocar la forma de Punto de Venta (PV) 
        Dim frmListaConsulta As New frmListaDePV

        frmListaConsulta.ConsultaDeSeleccion = "select ArticuloID, Descripcion, Costo from articulos "
        frmListaConsulta.NombreDeConsulta = "Artículos"

        ' When the lookup returns a nonblank value, it replaces the code and goes through the same
        ' validation as a typed code.
        frmListaConsulta.ShowDialog()

        'Una vez que regrese de la forma de PV, pasamos el a cuadro de texto el resultado
        'de la búsqueda
        If Not Trim(frmListaConsulta.ValorDeRetorno) = "" Then


            txtArticuloID.Text = frmListaConsulta.ValorDeRetorno

            txtArticuloID_Validated(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Empty code means a free-text line: screen cleared, warehouse and location disabled,
    ''' description editable, price 0. A known article fills description, unit, unit name and price
    ''' from its cost, then locks the description. An unknown code is refused.
    ''' </summary>
    Private Sub txtArticuloID_Validated(sender As Object, e As EventArgs) Handles txtArticuloID.Validated
        If Trim(txtArticuloID.Text) = "" Then
            LimpiarPantalla()

            deshabilitarControlesArticulo(False)

            txtDescripcion.Enabled = True

            numPrecioU.Value = 0

        Else
            If modArticulos.ExisteArticulo(txtArticuloID.Text) = True Then

                Dim itemArticuloSeleccionado As clsArticulo = modArticulos.ObtenerDatosDeArticulo(txtArticuloID.Text)

                lblDescripcionDeArticulo.Text = itemArticuloSeleccionado.Descripcion


                txtUnidadDeMedida.Text = itemArticuloSeleccionado.UnidadDeMedidaID
                numPrecioU.Value = itemArticuloSeleccionado.Costo
                lblNombreDeUnidadDeMedida.Text = modInventarios.fnDescripcionDeUnidadDeMedida(Trim(txtUnidadDeMedida.Text))

                txtDescripcion.Text = lblDescripcionDeArticulo.Text
                strUltArticuloEncontrado = txtArticuloID.Text
                blnHayCambiosPedientesDeGrabar = False

                txtDescripcion.Enabled = False
                deshabilitarControlesArticulo(True)
            Else
                MsgBox("Artículo no existe", vbOKOnly + vbExclamation, "Aviso")
                ' The box is cleared and then restored to the last valid code, which is not
                ' revalidated; labels from that earlier lookup are left as they were. With no
                ' earlier article the restored text is empty, so price is zeroed and warehouse and
                ' location are disabled.
                txtArticuloID.Text = ""
                txtArticuloID.Focus()
                txtArticuloID.Text = strUltArticuloEncontrado

                If Trim(txtArticuloID.Text) = "" Then
                    numPrecioU.Value = 0

                    deshabilitarControlesArticulo(False)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Does not call Close; it only records the result and allows the window to close.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        strResultado = "Cancelar"
        blnCerrarPantalla = True
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Not DatosValidosDePartidaDeEntrada() Then
            MsgBox("Datos incompletos, revisar", vbOKOnly + vbExclamation, "Aviso")
            ' Keeps the form open against any close attempt until the data are complete or Cancel
            ' is pressed.
            blnCerrarPantalla = False

            Exit Sub
        End If

        strResultado = "Aceptar"
        blnCerrarPantalla = True

        ' The Decimal control values are widened to the Double parameters.
        setVariablesAcceso(txtArticuloID.Text, txtDescripcion.Text, txtAlmacen.Text, txtLocalizacion.Text,
                           txtUnidadDeMedida.Text, numImporte.Value, numCantidad.Value, numPrecioU.Value)

        Me.Close()
    End Sub

    Private Sub frmAgregarEditarPartidaPasivo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If blnCerrarPantalla = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' In the description only the single quote is refused; every other key is allowed.
    ''' </summary>
    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        blnEsCaracterPermitido = True

        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If

    End Sub

    Private Sub txtArticuloID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticuloID.KeyDown

        ' F3 opens the article lookup; after that, only digits, letters and Backspace may reach
        ' the box.
        If (e.KeyCode = Keys.F3) Then
            cmdPVArticulos_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not _
           CaracterEsLetra(sender, e) And Not _
           CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False

        End If
    End Sub

    ''' <summary>
    ''' Marking the keystroke handled keeps a character flagged by KeyDown out of the box.
    ''' </summary>
    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtArticuloID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticuloID.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Quantity and unit price both trigger the same recomputation.
    ''' </summary>
    Private Sub numCantidad_ValueChanged(sender As Object, e As EventArgs) Handles numCantidad.ValueChanged
        CalcularImporteTotal()

    End Sub

    Private Sub numCostoUnitario_ValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub numPrecioU_ValueChanged(sender As Object, e As EventArgs) Handles numPrecioU.ValueChanged
        CalcularImporteTotal()

    End Sub

    Private Sub numCantidad_GotFocus(sender As Object, e As EventArgs) Handles numCantidad.GotFocus
        ' Selecting the whole text on focus makes typing replace the value instead of appending to
        ' it.
        numCantidad.Select(0, numCantidad.Text.Length)
    End Sub

    Private Sub numPrecioU_GotFocus(sender As Object, e As EventArgs) Handles numPrecioU.GotFocus
        numPrecioU.Select(0, numPrecioU.Text.Length)
    End Sub

    Private Sub cmdPVAlmacenes_Click(sender As Object, e As EventArgs) Handles cmdPVAlmacenes.Click
        'Aqui Invocar la forma de Punto de Venta (PV) 
        Dim frmListaConsulta As New frmListaDePV

        ' Only warehouses with Status 'Activo' are listed.
        frmListaConsulta.ConsultaDeSeleccion = "SELECT AlmacenID, Nombre, Status FROM almacenes where Status = 'Activo'"
        frmListaConsulta.NombreDeConsulta = "Almacenes"

        frmListaConsulta.ShowDialog()

        'Una vez que regrese de la forma de PV, pasamos el a cuadro de texto el resultado
        'de la búsqueda
        If Not Trim(frmListaConsulta.ValorDeRetorno) = "" Then


            txtAlmacen.Text = frmListaConsulta.ValorDeRetorno
            lblNombreAlmacen.Text = frmListaConsulta.SegundoValorDeRetorno

            txtAlmacen_Validated(sender, e)
        Else
            lblNombreAlmacen.Text = ""
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Empty warehouse clears location, quantity and amount. A known warehouse is remembered
    ''' trimmed and named, and a location not belonging to it is dropped. An unknown code restores
    ''' the last valid one.
    ''' </summary>
    Private Sub txtAlmacen_Validated(sender As Object, e As EventArgs) Handles txtAlmacen.Validated
        If Trim(txtAlmacen.Text) = "" Then
            lblNombreAlmacen.Text = ""
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
            numImporte.Value = 0
        Else
            If modAlmacen.ExisteAlmacen(txtAlmacen.Text) = True Then
                strUltAlmacenEncontrado = Trim(txtAlmacen.Text)
                lblNombreAlmacen.Text = modAlmacen.fnDescripcionDeAlmacen(Trim(strUltAlmacenEncontrado))
                blnHayCambiosPedientesDeGrabar = True
                ' AndAlso skips the existence query when the location box is blank.
                If Trim(txtLocalizacion.Text) <> "" AndAlso Not modLocalizaciones.ExisteLocalizacion(txtAlmacen.Text, txtLocalizacion.Text) Then
                    txtLocalizacion.Text = ""
                    lblNombreLocalizacion.Text = ""
                    strUltLocalizacionEncontrada = ""
                End If

            Else
                MsgBox("Almacen no existe", vbOKOnly + vbExclamation, "Aviso")
                txtAlmacen.Text = strUltAlmacenEncontrado
                txtAlmacen.Focus()
            End If
        End If
    End Sub

    Private Sub cmdPVLocalizaciones_Click(sender As Object, e As EventArgs) Handles cmdPVLocalizaciones.Click
        'Aqui Invocar la forma de Punto de Venta (PV) 
        Dim frmListaConsulta As New frmListaDePV

        ' Backslashes and single quotes in the warehouse code are doubled before it is placed
        ' inside the quoted literal, so O'B becomes O''B.
        frmListaConsulta.ConsultaDeSeleccion = "Select LocalizacionID, Descripcion from localizaciones where AlmacenID = '" + Replace(Replace(Trim(txtAlmacen.Text), "\", "\\"), "'", "''") + "'"
        frmListaConsulta.NombreDeConsulta = "Localizaciones de Almacen"

        frmListaConsulta.ShowDialog()

        'Una vez que regrese de la forma de PV, pasamos el a cuadro de texto el resultado
        'de la búsqueda
        If Not Trim(frmListaConsulta.ValorDeRetorno) = "" Then


            txtLocalizacion.Text = frmListaConsulta.ValorDeRetorno
            lblNombreLocalizacion.Text = frmListaConsulta.SegundoValorDeRetorno

            txtLocalizacion_Validated(sender, e)
        Else
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
        End If
    End Sub

    Private Sub txtLocalizacion_Validated(sender As Object, e As EventArgs) Handles txtLocalizacion.Validated
        If Trim(txtLocalizacion.Text) = "" Then
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
            numImporte.Value = 0
        Else
            ' A location is only valid within the warehouse currently in txtAlmacen, so changing
            ' the warehouse later is rechecked in txtAlmacen_Validated.
            If modLocalizaciones.ExisteLocalizacion(txtAlmacen.Text, txtLocalizacion.Text) = True Then
                strUltLocalizacionEncontrada = Trim(txtLocalizacion.Text)
                lblNombreLocalizacion.Text = modLocalizaciones.fnDescripcionDeLocalizacion(Trim(txtAlmacen.Text), Trim(strUltLocalizacionEncontrada))
                blnHayCambiosPedientesDeGrabar = True

            Else
                MsgBox("Localización no existe", vbOKOnly + vbExclamation, "Aviso")
                txtLocalizacion.Text = strUltLocalizacionEncontrada
                txtLocalizacion.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same F3 and character filter as the article box, opening the warehouse lookup instead.
    ''' </summary>
    Private Sub txtAlmacen_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAlmacen.KeyDown

        If (e.KeyCode = Keys.F3) Then
            cmdPVAlmacenes_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not _
           CaracterEsLetra(sender, e) And Not _
           CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False

        End If

    End Sub

    ''' <summary>
    ''' Same filter again; F3 opens the location list for the current warehouse.
    ''' </summary>
    Private Sub txtLocalizacion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocalizacion.KeyDown
        If (e.KeyCode = Keys.F3) Then
            cmdPVLocalizaciones_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not _
           CaracterEsLetra(sender, e) And Not _
           CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False

        End If

    End Sub

    Private Sub txtAlmacen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlmacen.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtLocalizacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLocalizacion.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If

    End Sub
End Class
