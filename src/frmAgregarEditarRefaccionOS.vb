' Captures one item line (article, warehouse, location, quantity, unit price and amount) for a
' service order or an inventory issue, as chosen by Origen. Each lookup box is checked against the
' database when its Validated event fires: it fills its description labels and, when the value
' differs from the last one found, clears the fields that depend on it. That keeps the chain
' article, then warehouse, then location, then quantity consistent. F3 or the list buttons open a
' picker whose choice goes through the same validation, and KeyDown handlers set a shared flag
' that the next KeyPress uses to swallow unwanted characters. The form closes only through Accept
' or Cancel, which leave "Aceptar" or "Cancelar" in strResultado.
Imports System.ComponentModel
Imports MySql.Data.MySqlClient

Public Class frmAgregarEditarRefaccionOS

    'Variable que nos servirá para definir cuando se ejecuta algún cambio en la partida
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    
    'Variables para la conexión a la base de datos
    Dim objSql As New clsConexionABaseDeDatos
    
    'Variables para la validación de registros
    Dim strUltArticuloEncontrado As String
    ''' <summary>
    ''' These hold the last value confirmed to exist in each lookup box. Validated handlers compare
    ''' against them to decide whether dependent fields must be cleared, and put them back into the
    ''' box when a typed value is not found.
    ''' </summary>
    Dim strUltAlmacenEncontrado As String
    Dim strUltLocalizacionEncontrada As String
    ''' <summary>
    ''' The Closing handler cancels any close while this is False; only Accept (with valid data) and
    ''' Cancel set it to True.
    ''' </summary>
    Dim blnCerrarPantalla As Boolean
    ''' <summary>
    ''' Set by each KeyDown handler and read by the matching KeyPress, which fires after KeyDown for
    ''' the same keystroke. One flag can serve every box because only the focused box receives keys.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean
    Dim dblPrecioUnitarioOriginal As Double
    
    'Propiedades del Formulario
    Dim strOrigen As String
    Dim strReferencia As String
    Dim strDescripDeSalida As String
    
    'Variable de resultado
    Public strResultado As String

#Region " Propiedades del Formulario "

    Public Property Origen() As String
        Get
            Origen = strOrigen
        End Get
        Set(ByVal Value As String)
            strOrigen = Value
        End Set
    End Property

    Public Property Referencia() As String
        Get
            Referencia = strReferencia
        End Get
        Set(ByVal Value As String)
            strReferencia = Value
        End Set
    End Property

    Public Property DescripDeSalida() As String
        Get
            DescripDeSalida = strDescripDeSalida
        End Get
        Set(ByVal Value As String)
            strDescripDeSalida = Value
        End Set
    End Property

#End Region

#Region " Limpiar Pantalla "

    ''' <summary>
    ''' Clears the article description as well as every dependent field; Referencia and
    ''' DescripDeSalida are not touched, so prefilled header data survives.
    ''' </summary>
    Private Sub LimpiarPantalla()
        'Limpiar Pantalla
        txtArticuloID.Text = ""
        txtDescripcion.Text = ""
        txtUnidadDeMedida.Text = ""
        lblNombreDeUnidadDeMedida.Text = ""
        txtAlmacen.Text = ""
        lblNombreAlmacen.Text = ""
        txtLocalizacion.Text = ""
        lblNombreLocalizacion.Text = ""
        numCantidad.Value = 0
        numCostoUnitario.Value = 0
        numPrecioUntario.Value = 0
        numImporte.Value = 0
        numExistencia.Value = 0
    End Sub

#End Region

#Region " Datos Válidos de la Partida "

    ''' <summary>
    ''' Returns False if any text field trims to blank or the quantity is zero. For example, a
    ''' complete line with quantity 0 is rejected, and a filled line with quantity 2 passes.
    ''' </summary>
    Private Function DatosValidosDePartidaDeSalida() As Boolean
        
        'Verifica que los datos estén completos
        'para poder grabar la partida

        '1.- Inicia la variable resultado
        DatosValidosDePartidaDeSalida = True

        '2.- Verificar cada campo
        If Trim(txtReferencia.Text) = "" Or Trim(txtDescripDeSalida.Text) = "" Or Trim(txtArticuloID.Text) = "" Or Trim(txtUnidadDeMedida.Text) = "" _
        Or Trim(txtAlmacen.Text) = "" Or Trim(txtLocalizacion.Text) = "" Or numCantidad.Value = 0 Then
            DatosValidosDePartidaDeSalida = False
        End If
    End Function
#End Region

#Region " Muestra lista de Artículos "

    Private Sub cmdClaveArticuloPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClaveArticuloPV.Click

        'Mostrar lista de Artículos
        Dim frm As New frmListaDePV

        'Opciones
        frm.ConsultaDeSeleccion = "Select ArticuloID, Descripcion, CategoriaID, CodigoDeBarras, CodigoDeFabrica From Articulos Order by ArticuloID"
        frm.NombreDeConsulta = "Artículos"
        frm.ShowDialog()

        'Si se selecciono alguna
        If Trim(frm.ValorDeRetorno) <> "" Then
            txtArticuloID.Text = frm.ValorDeRetorno
            ' Assigning Text in code does not raise Validated, so the handler is called directly
            ' to load the article data and clear dependents.
            txtArticuloID_Validated(sender, e)
        End If
    End Sub

#End Region

#Region " Validación del campo Artículo "


    Private Sub txtArticuloID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArticuloID.Validated

        'Verifica que se haya capturado el artículo
        If Trim(txtArticuloID.Text) = "" Then
            LimpiarPantalla()
            Exit Sub
        End If

        'Si se cambio el artículo, se limpian los datos dependientes de este
        If Trim(txtArticuloID.Text) <> Trim(strUltArticuloEncontrado) Then
            txtUnidadDeMedida.Text = ""
            lblNombreDeUnidadDeMedida.Text = ""
            txtAlmacen.Text = ""
            lblNombreAlmacen.Text = ""
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
            numCostoUnitario.Value = 0
            numPrecioUntario.Value = 0
            numImporte.Value = 0
            numExistencia.Value = 0
        End If

        'Verificar que el artículo exista
        If ExisteArticulo(txtArticuloID.Text) Then
            Dim objArticulo As clsArticulo
            'Mostrar datos del artículo
            objArticulo = ObtenerDatosDeArticulo(txtArticuloID.Text)
            txtDescripcion.Text = objArticulo.Descripcion
            txtUnidadDeMedida.Text = objArticulo.UnidadDeMedidaID
            numCostoUnitario.Value = objArticulo.Costo
            ' The price is loaded only when the article changed, so revalidating the same article
            ' keeps a price the user edited; cost is refreshed every time.
            If Trim(txtArticuloID.Text) <> Trim(strUltArticuloEncontrado) Then
                numPrecioUntario.Value = objArticulo.Precio
            End If

            ' If the connection fails, the unit label stays blank, but the article is still
            ' recorded as found below.
            If objSql.ConectarBD = True Then
                lblNombreDeUnidadDeMedida.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From UnidadesDeMedida Where UnidadDeMedidaID = '" & MySqlHelper.EscapeString(Trim(txtUnidadDeMedida.Text)) & "'")
                objSql.CerrarBD()
            End If
            strUltArticuloEncontrado = txtArticuloID.Text
            blnHayCambiosPedientesDeGrabar = False
        Else

            'Mostrar mensaje de error
            MsgBox("Artículo no existe", MsgBoxStyle.Exclamation, "Aviso")

            'Posicionarse en articulo
            txtArticuloID.Text = ""
            txtArticuloID.Focus()
            txtArticuloID.Text = strUltArticuloEncontrado
        End If
    End Sub

#End Region

#Region " Validación de Campos de Búsqueda "

    Private Sub cmdPVAlmacenes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVAlmacenes.Click

        'Mostrar lista de Almacenes
        Dim frm As New frmListaDePV

        'Opciones
        frm.ConsultaDeSeleccion = ("Select E.AlmacenID, A.Nombre, Sum(E.Existencia) as Existencia  " & _
                                  " From ExistenciasDeInventarios E " & _
                                  "       Inner Join Almacenes A on E.AlmacenID = A.AlmacenID " & _
                                  " Where E.ARticuloID = '" & MySqlHelper.EscapeString(Trim(txtArticuloID.Text)) & "'" & _
                                  " Group by E.ALmacenID " & _
                                  " ORder by E.ALmacenID ")
        frm.NombreDeConsulta = "Almancenes con Existencia"
        frm.ShowDialog()

        'Si hay algun retorno
        If Trim(frm.ValorDeRetorno) <> "" Then
            txtAlmacen.Text = frm.ValorDeRetorno
            txtAlmacen_Validated(sender, e)
        End If
    End Sub

    Private Sub cmdPVLocalizaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPVLocalizaciones.Click

        'Mostrar lista de Localizaciones
        Dim frm As New frmListaDePV

        'Opciones
        frm.ConsultaDeSeleccion = (" Select E.LocalizacionID, L.Descripcion, Sum(E.Existencia) as Existencia  " & _
                                  " From ExistenciasDeInventarios E " & _
                                  "       Inner Join Localizaciones L on E.AlmacenID = L.AlmacenID And E.LocalizacionID = L.LocalizacionID " & _
                                  " Where E.ArticuloID = '" & MySqlHelper.EscapeString(Trim(txtArticuloID.Text)) & "'" & _
                                  "    And E.ALmacenID = '" & MySqlHelper.EscapeString(Trim(txtAlmacen.Text)) & "'  Group by E.ALmacenID, E.LocalizacionID " & _
                                  "  ORder by E.ALmacenID, E.LocalizacionID ")
        frm.NombreDeConsulta = "Localizaciones con Existencia en Almacén"
        frm.ShowDialog()

        'Si se selecciono alguna
        If Trim(frm.ValorDeRetorno) <> "" Then
            txtLocalizacion.Text = frm.ValorDeRetorno
            txtLocalizacion_Validated(sender, e)
        End If
    End Sub

    Private Sub txtArticuloID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArticuloID.KeyDown

        'Presionar tecla de búsqueda
        If e.KeyCode = Keys.F3 Then
            cmdClaveArticuloPV_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        ' Any key rejected by the number, letter and backspace checks sets the flag False, and
        ' txtArticuloID_KeyPress then discards the character.
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtAlmacen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAlmacen.KeyDown

        'Presionar tecla de búsqueda
        If e.KeyCode = Keys.F3 Then
            cmdPVAlmacenes_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtLocalizacion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocalizacion.KeyDown

        'Presionar tecla de búsqueda
        If e.KeyCode = Keys.F3 Then
            cmdPVLocalizaciones_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' An emptied warehouse clears the location and quantities but keeps the article and its price.
    ''' </summary>
    Private Sub txtAlmacen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlmacen.Validated

        'Verifica que se haya capturado el almacén
        If Trim(txtAlmacen.Text) = "" Then
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numExistencia.Value = 0
            numCantidad.Value = 0
            numImporte.Value = 0
            Exit Sub
        End If

        'Si se cambio el almacén, se limpian la localización y las cantidades
        If Trim(txtAlmacen.Text) <> Trim(strUltAlmacenEncontrado) Then
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            numCantidad.Value = 0
            numImporte.Value = 0
            numExistencia.Value = 0
        End If

        'Verificar que el almacén exista
        If ExisteAlmacen(txtAlmacen.Text) Then

            'Mostrar datos del almacén
            If objSql.ConectarBD = True Then
                lblNombreAlmacen.Text = objSql.ConsultarUnDato("Select Nombre as Dato From Almacenes Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(txtAlmacen.Text)) & "'")
                objSql.CerrarBD()
            End If

            strUltAlmacenEncontrado = txtAlmacen.Text
        Else

            'Mostrar mensaje de error
            MsgBox("Almacen no existe", MsgBoxStyle.Exclamation, "Aviso")

            'Posicionarse en almacén
            txtAlmacen.Text = ""
            txtAlmacen.Focus()
            ' As with the article, the box is restored to the last warehouse found, after
            ' dependents were already cleared.
            txtAlmacen.Text = strUltAlmacenEncontrado
        End If
    End Sub

    ''' <summary>
    ''' A location is valid only within the current warehouse, so both values are passed to the
    ''' existence check and used in every query.
    ''' </summary>
    Private Sub txtLocalizacion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalizacion.Validated

        'Verifica que se haya capturado la localización
        If Trim(txtLocalizacion.Text) = "" Then
            numExistencia.Value = 0
            numCantidad.Value = 0
            numImporte.Value = 0
            Exit Sub
        End If

        'Si se cambio la localización, se limpian las cantidades
        If Trim(txtLocalizacion.Text) <> Trim(strUltLocalizacionEncontrada) Then
            numCantidad.Value = 0
            numImporte.Value = 0
            numExistencia.Value = 0
        End If

        'Verificar que la localización exista
        If ExisteLocalizacion(txtAlmacen.Text, txtLocalizacion.Text) Then

            'Mostrar datos de la localización
            If objSql.ConectarBD = True Then
                lblNombreLocalizacion.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From Localizaciones Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(txtAlmacen.Text)) & "' And LocalizacionID = '" & MySqlHelper.EscapeString(Trim(txtLocalizacion.Text)) & "'")
                ' Existence is read for the exact article, warehouse and location, cast to text by
                ' the query and turned back into a number with Val. For example, 12 units there
                ' allow a quantity of up to 12 in numCantidad_Validated.
                numExistencia.Value = Val(objSql.ConsultarUnDato("Select Cast(Existencia as char(20)) as Dato From ExistenciasDeInventarios Where ArticuloID = '" & MySqlHelper.EscapeString(Trim(txtArticuloID.Text)) & "' And AlmacenID = '" & MySqlHelper.EscapeString(Trim(txtAlmacen.Text)) & "'  And LocalizacionID = '" & MySqlHelper.EscapeString(Trim(txtLocalizacion.Text)) & "'"))
                'Guardamos el precio original para hacerle saber al usuario de un cambio de precio
                'sólo si este ha modificado el precio unitario
                dblPrecioUnitarioOriginal = numPrecioUntario.Value
                objSql.CerrarBD()
            End If

            strUltLocalizacionEncontrada = txtLocalizacion.Text
        Else

            'Mostrar mensaje de error
            MsgBox("Localiación no existe", MsgBoxStyle.Exclamation, "Aviso")

            'Posicionarse en localización
            txtLocalizacion.Text = ""
            txtLocalizacion.Focus()
            txtLocalizacion.Text = strUltLocalizacionEncontrada
        End If
    End Sub

    ''' <summary>
    ''' Quantity is checked against the existence loaded for the location. For example, existence 5
    ''' and quantity 7 shows a warning and resets quantity and amount to 0. Quantity 3 at price
    ''' 12.50 gives an amount of 37.50.
    ''' </summary>
    Private Sub numCantidad_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCantidad.Validated

        'Verifica que la cantidad no sea mayor a la existencia
        If numCantidad.Value > numExistencia.Value Then
            MsgBox("Existencia insuficiente, revisar", MsgBoxStyle.Exclamation, "Aviso")
            numCantidad.Value = 0
            numImporte.Value = 0
            numCantidad.Focus()
        ElseIf numCantidad.Value * numPrecioUntario.Value > numImporte.Maximum Then
            ' A product above the 999,999,999 Maximum is refused and the quantity is reset to zero.
            MsgBox("El importe excede el máximo permitido", MsgBoxStyle.Exclamation, "Aviso")
            numCantidad.Value = 0
            numImporte.Value = 0
            numCantidad.Focus()
        Else
            numImporte.Value = numCantidad.Value * numPrecioUntario.Value
        End If
    End Sub

    Private Sub numPrecioUntario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPrecioUntario.Validated

        ' The result starts as Yes, so a price at or above cost is kept without asking.
        Dim intResp As MsgBoxResult
        intResp = MsgBoxResult.Yes

        'Verifica que el precio unitario sea mayor o igual al costo, sino se avisa.
        If numPrecioUntario.Value < numCostoUnitario.Value Then
            intResp = MsgBox("EL precio unitario asignado es menor al costo unitario, desea continuar", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Advertencia")
        End If

        ' Answering No resets the price to cost. For example, cost 100, price 80 and answer No
        ' give price 100, and with quantity 2 the amount becomes 200.
        If intResp <> MsgBoxResult.Yes Then
            numPrecioUntario.Value = numCostoUnitario.Value
        End If

        ' A product above the 999,999,999 Maximum is refused and the quantity is reset to zero.
        If numCantidad.Value * numPrecioUntario.Value > numImporte.Maximum Then
            MsgBox("El importe excede el máximo permitido", MsgBoxStyle.Exclamation, "Aviso")
            numCantidad.Value = 0
            numImporte.Value = 0
            Exit Sub
        End If
        numImporte.Value = numCantidad.Value * numPrecioUntario.Value
    End Sub

#End Region

    ''' <summary>
    ''' Any Origen other than the two handled values leaves both header boxes in their designer
    ''' state.
    ''' </summary>
    Private Sub frmAgregarEditarRefaccionOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Revisamos si esta pantalla de detalle vienen desde una orden de servicio automáticamente agregando una refacción
        If Origen = "Orden de Servicio" Then
            ' From a service order, the reference and description come from the opener and are
            ' locked so the line cannot be moved to another document.
            txtReferencia.Text = Referencia
            txtDescripDeSalida.Text = DescripDeSalida
            txtReferencia.Enabled = False
            txtDescripDeSalida.Enabled = False
        End If

        'Revisamos si esta pantalla de detalle vienen desde una salida de refacciones automáticamente
        If Origen = "Salida de Inventario" Then
            txtReferencia.Enabled = True
            txtDescripDeSalida.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The flag is set before Close so the Closing handler lets the form close; with incomplete
    ''' data it stays False and the form remains open.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        'Verifica que los se hayan capturado los datos necesarios
        'Debe haber Referencia, Observaciones, Artículo, Unidad de Medida, Almacén, Localización y Cantidad
        'debido a que se descontará las existencias de las mismas.
        If Not DatosValidosDePartidaDeSalida() Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            blnCerrarPantalla = False
        Else
            strResultado = "Aceptar"
            blnCerrarPantalla = True
            Me.Close()
        End If

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        strResultado = "Cancelar"
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancels every close not started by Accept or Cancel, including the title-bar close button,
    ''' so any close that gets through has strResultado set by one of them.
    ''' </summary>
    Private Sub frmAgregarEditarRefaccionOS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not blnCerrarPantalla Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Reference accepts only keys passed by the number, letter or backspace checks;
    ''' txtReferencia_KeyPress discards the rest.
    ''' </summary>
    Private Sub txtReferencia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReferencia.KeyDown
        'Limita la teclas que puede introducir
        blnEsCaracterPermitido = True
        If CaracterEsNumero(sender, e) = False And CaracterEsLetra(sender, e) = False And CaracterEsBackSpace(sender, e) = False Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtReferencia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReferencia.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripDeSalida_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripDeSalida.KeyDown
        'Limita la teclas que puede introducir
        blnEsCaracterPermitido = True
        ' The description box accepts any key except a single quote.
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtDescripDeSalida_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripDeSalida.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtArticuloID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticuloID.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtAlmacen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlmacen.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtLocalizacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalizacion.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub

    Private Sub numCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCantidad.GotFocus
        ' Selecting the whole text on focus makes typing replace the value instead of appending
        ' digits to it.
        numCantidad.Select(0, numCantidad.Text.Length)
    End Sub

    Private Sub numPrecioUntario_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPrecioUntario.GotFocus
        numPrecioUntario.Select(0, numPrecioUntario.Text.Length)
    End Sub
End Class
