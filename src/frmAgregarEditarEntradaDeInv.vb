''' <summary>
''' Modal dialog for one receipt line. Callers read strResultado ("Aceptar" or "Cancelar") rather
''' than the DialogResult, because both buttons carry DialogResult.Cancel.
''' </summary>
Public Class frmAgregarEditarEntradaDeInv 
    'Tiene una variable publica en donde se devuelve la selección del usuario ("Cancelar","Aceptar")

    Private blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' One connection object is shared by all lookups and is opened and closed around each query.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos
    Dim strUltArticuloEncontrado As String
    Dim strUltAlmacenEncontrado As String
    Dim strUltLocalizacionEncontrada As String
    Dim blnCerrarPantalla As Boolean
    Dim blnEsCaracterPermitido As Boolean
    Public strResultado As String

    'Para escapar los valores que se insertan en las consultas
    Private Function TextoParaConsulta(ByVal strTexto As String) As String
        ' Callers wrap the result in single quotes. Backslashes are doubled and single quotes are
        ' doubled, and outer spaces are trimmed, so " A\B'C " becomes "A\\B''C".
        Return Trim(strTexto).Replace("\", "\\").Replace("'", "''")
    End Function

    '1. Para limpiar la pantalla
    Sub LimpiarPantalla()
        txtReferencia.Text = ""
        txtArticuloID.Text = ""
        lblDescripcionDeArticulo.Text = ""
        txtUnidadDeMedida.Text = ""
        lblNombreDeUnidadDeMedida.Text = ""
        txtAlmacen.Text = ""
        lblNombreAlmacen.Text = ""
        txtLocalizacion.Text = ""
        lblNombreLocalizacion.Text = ""
        ' Changing these to zero raises ValueChanged, which brings numImporte back to 0. The date
        ' is not reset.
        numCantidad.Value = 0
        numCostoUnitario.Value = 0
        txtDescripcion.Text = ""

    End Sub

    '2. Para validar los datos de la partida de entrada
    Private Function DatosValidosDePartidaDeEntrada() As Boolean
        DatosValidosDePartidaDeEntrada = True
        ' Unit of measure is a disabled field, so it is only filled by a successful article
        ' lookup. A zero quantity or a zero unit cost also rejects the line.
        If Trim(txtReferencia.Text) = "" Or Trim(txtArticuloID.Text) = "" Or Trim(txtUnidadDeMedida.Text) = "" Or _
           Trim(txtAlmacen.Text) = "" Or Trim(txtLocalizacion.Text) = "" Or (numCantidad.Value = 0) Or (numCostoUnitario.Value = 0) Then
            DatosValidosDePartidaDeEntrada = False
        End If
    End Function

    '4. Al ingresar cantidad y costo unitario se calcula el importe
    Sub CalcularImporteTotal()
        ' No rounding happens here; 1.25 × 1.25 stores 1.5625 even though two decimals are shown.
        ' A product above the 99,999,999 Maximum, such as 10,000 × 10,000, is refused and the
        ' quantity is reset to zero.
        Dim decImporte As Decimal = numCantidad.Value * numCostoUnitario.Value
        If decImporte > numImporte.Maximum Then
            MsgBox("El importe excede el máximo permitido", MsgBoxStyle.Exclamation, "Aviso")
            numCantidad.Value = 0
            Exit Sub
        End If
        numImporte.Value = decImporte
    End Sub

    '3.2. Al presionar F3 (Consulta de Punto de Venta) para sugerir codigos del Articulo
    Private Sub cmdPVArticulos_Click(sender As Object, e As EventArgs) Handles cmdPVArticulos.Click
        Dim frmPVArticulos As New frmListaDePV

        'Código de la consulta
        frmPVArticulos.ConsultaDeSeleccion = "Select  ArticuloID, Descripcion, CategoriaID, CodigoDeBarras, CodigoDeFabrica from Articulos"
        'Propiedad extra
        frmPVArticulos.NombreDeConsulta = "Artículos"
        frmPVArticulos.ShowDialog()
        'retorno el codigo del articulo
        If Trim(frmPVArticulos.ValorDeRetorno) <> "" Then
            txtArticuloID.Text = frmPVArticulos.ValorDeRetorno
            ' Setting Text does not raise Validated, so the handler is called here to fill in the
            ' dependent fields.
            txtArticuloID_Validated(sender, e)
        End If
    End Sub

    '7.1 Al presionar F3 (Consulta de PV) para obtener el codigo del almacen
    Private Sub cmdPVAlmacenes_Click(sender As Object, e As EventArgs) Handles cmdPVAlmacenes.Click
        Dim frmPVAlmacenes As New frmListaDePV

        'Código de la consulta
        frmPVAlmacenes.ConsultaDeSeleccion = "Select  AlmacenID, Nombre from Almacenes Order by AlmacenID"

        'Propiedad extra
        frmPVAlmacenes.NombreDeConsulta = "Almacenes"
        frmPVAlmacenes.ShowDialog()
        'Para asignar el codigo del almacen
        If Trim(frmPVAlmacenes.ValorDeRetorno) <> "" Then
            txtAlmacen.Text = frmPVAlmacenes.ValorDeRetorno
            lblNombreAlmacen.Text = frmPVAlmacenes.SegundoValorDeRetorno
            ' Revalidating reloads the name from the database and clears any location chosen for
            ' the previous warehouse.
            txtAlmaceDefault_Validated(sender, e)
        End If

    End Sub

    '3.2 validar si el articulo existe, para obtener informacion del articulo
    Private Sub txtArticuloID_Validated(sender As Object, e As EventArgs) Handles txtArticuloID.Validated
        Dim objArticulo As clsArticulo
        ' Emptying the article code wipes the whole line, including reference, quantity and cost.
        If Trim(txtArticuloID.Text) = "" Then
            Call LimpiarPantalla()
            Exit Sub
        Else
            If ExisteArticulo(txtArticuloID.Text) Then
                objArticulo = ObtenerDatosDeArticulo(txtArticuloID.Text)
                'Se obtiene el articulo para rellenar información
                lblDescripcionDeArticulo.Text = objArticulo.Descripcion
                ' Warehouse must be validated before location is set. Warehouse validation clears
                ' the location, and the location check depends on the current warehouse.
                txtAlmacen.Text = objArticulo.AlmacenDefault
                txtAlmaceDefault_Validated(sender, e)
                txtLocalizacion.Text = objArticulo.LocalizacionDefault
                txtLocalizacionDefault_Validated(sender, e)
                If objSql.ConectarBD() Then
                    ' This is the only place the unit of measure gets a value.
                    txtUnidadDeMedida.Text = objSql.ConsultarUnDato("Select UnidadDeMedidaID as Dato From articulos Where ArticuloID = '" + TextoParaConsulta(txtArticuloID.Text) + "' ")
                    lblNombreDeUnidadDeMedida.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From UnidadesDeMedida Where UnidadDeMedidaID = '" + TextoParaConsulta(txtUnidadDeMedida.Text) + "'")
                    objSql.CerrarBD()
                End If

                strUltArticuloEncontrado = txtArticuloID.Text
                blnHayCambiosPedientesDeGrabar = False
            Else
                MsgBox("Artículo no existe", MsgBoxStyle.Exclamation, "Aviso")
                txtArticuloID.Text = ""
                txtArticuloID.Focus()
                ' On an unknown code, the last article found is put back, or an empty string if
                ' none has been found yet.
                txtArticuloID.Text = strUltArticuloEncontrado
            End If
        End If
    End Sub

    '17.1 Al presionar F3 (Consulta de PV) para obtener el codigo de la localizacion
    Private Sub cmdPVLocalizaciones_Click(sender As Object, e As EventArgs) Handles cmdPVLocalizaciones.Click
        ' The list only offers locations of the warehouse currently in txtAlmacen.
        Dim frmPVLocalizacionDefault As New frmListaDePV

        'Código de la consulta
        frmPVLocalizacionDefault.ConsultaDeSeleccion = "Select LocalizacionID , Descripcion From localizaciones Where AlmacenID = '" + TextoParaConsulta(txtAlmacen.Text) + "' Order by LocalizacionID"

        'Propiedad extra
        frmPVLocalizacionDefault.NombreDeConsulta = "Localizaciones de Almacen"
        frmPVLocalizacionDefault.ShowDialog()
        'Para asignar el codigo de la localizacion
        If Trim(frmPVLocalizacionDefault.ValorDeRetorno) <> "" Then
            txtLocalizacion.Text = frmPVLocalizacionDefault.ValorDeRetorno
            lblNombreLocalizacion.Text = frmPVLocalizacionDefault.SegundoValorDeRetorno
            txtLocalizacionDefault_Validated(sender, e)
        End If

    End Sub

    '17 Validar si la localizacion existe
    Private Sub txtLocalizacionDefault_Validated(sender As Object, e As EventArgs) Handles txtLocalizacion.Validated
        If Trim(txtLocalizacion.Text) = "" Then
            lblNombreLocalizacion.Text = ""
            Exit Sub
        Else
            ' A location code is only valid together with the warehouse code.
            If ExisteLocalizacion(txtAlmacen.Text, txtLocalizacion.Text) Then
                strUltLocalizacionEncontrada = Trim(txtLocalizacion.Text)
                If objSql.ConectarBD() Then
                    lblNombreLocalizacion.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From localizaciones Where AlmacenID = '" + TextoParaConsulta(txtAlmacen.Text) + "' And LocalizacionID = '" + TextoParaConsulta(strUltLocalizacionEncontrada) + "'")
                    objSql.CerrarBD()
                End If

                blnHayCambiosPedientesDeGrabar = True
            Else
                MsgBox("Localización no existe", MsgBoxStyle.Exclamation, "Aviso")
                ' Restores the last location that passed validation, or an empty string if none
                ' has.
                txtLocalizacion.Text = strUltLocalizacionEncontrada
                txtLocalizacion.Focus()
            End If
        End If

    End Sub

    '8.1 Validar si el almacen existe
    Private Sub txtAlmaceDefault_Validated(sender As Object, e As EventArgs) Handles txtAlmacen.Validated
        If Trim(txtAlmacen.Text) = "" Then
            lblNombreAlmacen.Text = ""
            ' A location has no meaning without a warehouse, so both are cleared together.
            txtLocalizacion.Text = ""
            lblNombreLocalizacion.Text = ""
            Exit Sub
        Else
            If ExisteAlmacen(txtAlmacen.Text) Then
                strUltAlmacenEncontrado = Trim(txtAlmacen.Text)
                If objSql.ConectarBD() Then
                    lblNombreAlmacen.Text = objSql.ConsultarUnDato("Select Nombre as Dato From Almacenes Where AlmacenID = '" + TextoParaConsulta(strUltAlmacenEncontrado) + "'")
                    ' A newly accepted warehouse always drops the previous location.
                    txtLocalizacion.Text = ""
                    lblNombreLocalizacion.Text = ""
                    objSql.CerrarBD()
                End If
                blnHayCambiosPedientesDeGrabar = True
            Else
                MsgBox("Almacen no existe", MsgBoxStyle.Exclamation, "Aviso")
                txtAlmacen.Text = strUltAlmacenEncontrado
                txtAlmacen.Focus()
            End If
        End If
    End Sub

    '13 Accion al cancelar
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        strResultado = "Cancelar"
        blnCerrarPantalla = True
        Me.Close()
    End Sub

    '12 Accion al grabar
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Not DatosValidosDePartidaDeEntrada() Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            ' When the form is shown with ShowDialog, the button's DialogResult still asks the
            ' form to close after this handler. Leaving the flag False makes the Closing handler
            ' refuse that.
            blnCerrarPantalla = False
        Else
            strResultado = "Aceptar"
            blnCerrarPantalla = True
            Me.Close()
        End If

    End Sub


    '6 Evento cierre pantalla
    Private Sub frmAgregarEditarEntradaDeInv_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Only the two buttons set the flag, so the title-bar close is refused. Escape still works
        ' because CancelButton clicks cmdCancelar.
        If Not blnCerrarPantalla Then
            e.Cancel = True
        End If
    End Sub

    '4.1 Calcular Importe/ cuando cambiamos la cantidad
    Private Sub numCantidad_ValueChanged(sender As Object, e As EventArgs) Handles numCantidad.ValueChanged
        Call CalcularImporteTotal()
    End Sub

    '4.2 Calcular Importe/ cuando cambiamos el costo unitario
    Private Sub numCostoUnitario_ValueChanged(sender As Object, e As EventArgs) Handles numCostoUnitario.ValueChanged
        Call CalcularImporteTotal()
    End Sub

    '3 eventos al presionar teclas en el codigo del articulo
    Private Sub txtArticuloID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticuloID.KeyDown
        'Pòara sugerir el codido del recurso
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the lookup list. F3 raises no KeyPress, so the filter below never blocks
            ' it.
            cmdPVArticulos_Click(sender, e)
        End If

        'Validar que solo se permitan caracteres deseados, No aplica para F3
        blnEsCaracterPermitido = True
        ' KeyDown runs before KeyPress for the same keystroke. This flag, shared by all filtered
        ' fields, tells KeyPress whether to drop the character. Keys that raise no KeyPress, such
        ' as F3 or the arrows, are not affected.
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And _
            Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    '7 eventos al presionar teclas en el codigo del almacen
    Private Sub txtAlmacen_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAlmacen.KeyDown
        'Pòara sugerir el codido del almacen
        If e.KeyCode = Keys.F3 Then
            cmdPVAlmacenes_Click(sender, e)
        End If
        'Validar que solo se permitan caracteres deseados, No aplica para F3
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And _
            Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    '8 eventos al presionar teclas en el codigo de la localizacion
    Private Sub txtLocalizacion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLocalizacion.KeyDown
        'Pòara sugerir el codido de la localizacion
        If e.KeyCode = Keys.F3 Then
            cmdPVLocalizaciones_Click(sender, e)
        End If
        'Validar que solo se permitan caracteres deseados, No aplica para F3
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And _
            Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub


    '10 Accion al ganar el foco
    Private Sub numCantidad_GotFocus(sender As Object, e As EventArgs) Handles numCantidad.GotFocus
        ' Selecting the whole text lets typing replace the value instead of adding to it.
        numCantidad.Select(0, numCantidad.Text.Length)
    End Sub

    Private Sub numCostoUnitario_GotFocus(sender As Object, e As EventArgs) Handles numCostoUnitario.GotFocus
        numCostoUnitario.Select(0, numCostoUnitario.Text.Length)
    End Sub


    '4 Para los campos que aceptan letras y numeros
    Private Sub txtReferencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReferencia.KeyDown
        blnEsCaracterPermitido = True
        If Not modFuncionesDeUsoGeneral.CaracterEsNumero(sender, e) And Not modFuncionesDeUsoGeneral.CaracterEsLetra(sender, e) And _
           Not modFuncionesDeUsoGeneral.CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    '5 Para permitir digitar solo los caracteres validos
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

    '5 Para que no se permita "comilla sencilla" en las observaciones
    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        blnEsCaracterPermitido = True
        ' Observaciones are not passed through TextoParaConsulta here, so single quotes are
        ' dropped while typing.
        If modFuncionesDeUsoGeneral.CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        If Not blnEsCaracterPermitido Then
            e.Handled = True
        End If
    End Sub


End Class
