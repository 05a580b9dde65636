' Collects one inventory transfer line in a modal dialog: the article, its unit, a source and a
' destination location, the quantity, the unit cost and a description. The caller sets the source
' and destination warehouse codes through DeAlmacen and AAlmacen, and every lookup filters on
' them. Each picker button, or F3 in its box, fills a box and then calls that box's Validated
' handler, which checks the code, fills the description labels and stock, and falls back to the
' last valid code when the code is unknown. Quantity or cost changes recompute the amount, and
' quantity validation refuses more than the source location holds. The form stays open until
' Aceptar passes the completeness check or Cancelar is pressed, and the public strResultado
' records which one.
#Region "Imports"

Imports MySql.Data.MySqlClient

#End Region

Public Class frmAgregarEditarTransferDeInventario

#Region "Declaraciones"

    Private blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' One connection helper shared by every lookup in the form; each handler opens it with
    ''' ConectarBD and closes it with CerrarBD before returning.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Last article code that passed validation, restored into the box when an unknown code is
    ''' entered; it is Nothing until the first success, so an early bad entry leaves the box empty.
    ''' </summary>
    Private strUltArticuloEncontrado As String
    Private strUltAlmacenEncontrado As String
    ''' <summary>
    ''' Last valid source and destination location codes, stored trimmed and restored by the
    ''' Validated handlers when an unknown location is typed.
    ''' </summary>
    Private strUltDeLocalizacionEncontrada As String
    Private strUltALocalizacionEncontrada As String
    ''' <summary>
    ''' The Closing handler cancels every close while this is False, so the title-bar close button
    ''' does nothing until Cancelar or a valid Aceptar sets it.
    ''' </summary>
    Private blnCerrarPantalla As Boolean
    ''' <summary>
    ''' Written by each box's KeyDown handler and read by the KeyPress that follows it, which
    ''' swallows the character when it is False; KeyDown always fires first.
    ''' </summary>
    Private blnEsCaracterPermitido As Boolean
    ''' <summary>
    ''' Set to "Aceptar" after a complete entry and to "Cancelar" on cancel; it stays Nothing
    ''' otherwise.
    ''' </summary>
    Public strResultado As String

#End Region

#Region "Sobrecargas de Control de Eventos"

    ''' <summary>
    ''' Source warehouse code; the article picker, the source location picker, the stock query and
    ''' both stock checks all filter on it, so it must be set before the form is used. The backing
    ''' field is public as well, so writing either one has the same effect.
    ''' </summary>
    Public Property DeAlmacen() As String
        Get
            Return strDeAlmacen
        End Get
        Set(ByVal Value As String)
            strDeAlmacen = Value
        End Set
    End Property

    Public strDeAlmacen As String

    ''' <summary>
    ''' Destination warehouse code, used only by the destination location picker and its validation.
    ''' </summary>
    Public Property AAlmacen() As String
        Get
            Return strAAlmacen
        End Get
        Set(ByVal Value As String)
            strAAlmacen = Value
        End Set
    End Property
    Public strAAlmacen As String

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Blanks every entry box and label; setting quantity and cost to 0 raises their ValueChanged
    ''' events when the values change, so the amount is recalculated to zero as well.
    ''' </summary>
    Private Sub LimpiarPantalla()
        Me.txtReferencia.Text = ""
        Me.txtArticuloID.Text = ""
        Me.lblDescripcionDeArticulo.Text = ""
        Me.txtUnidadDeMedida.Text = ""
        Me.lblNombreDeUnidadDeMedida.Text = ""
        Me.txtDeLocalizacion.Text = ""
        Me.lblNombreDeLocalizacion.Text = ""
        Me.txtALocalizacion.Text = ""
        Me.lblNombreALocalizacion.Text = ""
        Me.numCantidad.Value = 0
        Me.numCostoUnitario.Value = 0
        Me.txtDescripcion.Text = ""
    End Sub

    ''' <summary>
    ''' Checks completeness only: the five text boxes must be non-blank after trimming, and quantity
    ''' and cost must be non-zero. Stock sufficiency is enforced separately by
    ''' numCantidad_Validating.
    ''' </summary>
    Private Function DatosValidosDePartidaDeEntrada() As Boolean
        DatosValidosDePartidaDeEntrada = True

        If Trim(Me.txtReferencia.Text) = "" Or _
            Trim(Me.txtArticuloID.Text) = "" Or _
            Trim(Me.txtUnidadDeMedida.Text) = "" Or _
            Trim(Me.txtDeLocalizacion.Text) = "" Or _
            Trim(Me.txtALocalizacion.Text) = "" Or _
            Me.numCantidad.Value = 0 Or _
            Me.numCostoUnitario.Value = 0 Then
            DatosValidosDePartidaDeEntrada = False
        End If

    End Function

    Private Sub CalcularImporteTotal()
        ' For example, 2.5 units at 40.00 give an amount of 100.00. A product above the
        ' 999,999,999 Maximum is refused and the quantity is reset to zero.
        Dim decImporte As Decimal = Me.numCantidad.Value * Me.numCostoUnitario.Value
        If decImporte > Me.numImporte.Maximum Then
            MsgBox("El importe excede el máximo permitido", MsgBoxStyle.Exclamation, "Aviso")
            ' Setting the quantity to 0 raises ValueChanged again, and that nested call computes 0
            ' times the cost and stores 0, so numImporte ends at zero rather than keeping its old
            ' value.
            Me.numCantidad.Value = 0
            Exit Sub
        End If
        Me.numImporte.Value = decImporte
    End Sub

#End Region

#Region "Eventos de Control"

    ''' <summary>
    ''' Lists only articles that have a stock row in the source warehouse at the location currently
    ''' typed in txtDeLocalizacion, so the list shown depends on choosing the source location first.
    ''' </summary>
    Private Sub cmdPVArticulos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPVArticulos.Click
        Dim frmListaDePV As New frmListaDePV

        frmListaDePV.ConsultaDeSeleccion = "Select E.ARticuloID, A.Descripcion, E.Existencia " & _
                    " From ExistenciasDeInventarios E  " & _
                    "      Inner Join Articulos A on E.ArticuloID = A.ArticuloID " & _
                    " Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(Me.DeAlmacen)) & "' " & _
                    "  And LocalizacionID = '" & MySqlHelper.EscapeString(Trim(Me.txtDeLocalizacion.Text)) & "'"
        frmListaDePV.NombreDeConsulta = "Existencia de Artículos en Almacen Origen"
        frmListaDePV.ShowDialog()

        ' A blank return means the picker closed without a choice. Assigning Text does not raise
        ' Validated, so the handler is called directly to load the article data.
        If Trim(frmListaDePV.ValorDeRetorno) <> "" Then
            Me.txtArticuloID.Text = frmListaDePV.ValorDeRetorno
            Me.txtArticuloID_Validated(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this handles the source location picker; it returns the location code plus
    ''' its description as the second value.
    ''' </summary>
    Private Sub cmdPVAlmacenes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPVDeLocalizacion.Click
        Dim frmListaDePV As New frmListaDePV

        frmListaDePV.ConsultaDeSeleccion = "Select LocalizacionID , Descripcion From localizaciones Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(Me.DeAlmacen)) & "' Order by LocalizacionID"
        frmListaDePV.NombreDeConsulta = "Localizaciones de Almacen Origen"
        frmListaDePV.ShowDialog()

        If Trim(frmListaDePV.ValorDeRetorno) <> "" Then
            Me.txtDeLocalizacion.Text = frmListaDePV.ValorDeRetorno
            Me.lblNombreDeLocalizacion.Text = frmListaDePV.SegundoValorDeRetorno
            Me.txtDeLocalizacion_Validated(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' A blank code clears the whole form. A known code loads its description, unit, unit name,
    ''' stock at the source location and unit cost. The cost assignment raises ValueChanged, which
    ''' recomputes the amount.
    ''' </summary>
    Private Sub txtArticuloID_Validated(sender As Object, e As EventArgs) Handles txtArticuloID.Validated
        '------------------------------------------------------------------------------------
        'Evento que valida el Id de articulo Para obtener informacion sobre el articulo
        '------------------------------------------------------------------------------------
        If Trim(Me.txtArticuloID.Text) = "" Then
            Me.LimpiarPantalla()

        Else
            If ExisteArticulo(Me.txtArticuloID.Text) Then
                With ObtenerDatosDeArticulo(Me.txtArticuloID.Text)
                    Me.lblDescripcionDeArticulo.Text = .Descripcion
                End With

                If objSql.ConectarBD Then
                  Try

                    Me.txtUnidadDeMedida.Text = _
                    objSql.ConsultarUnDato("Select UnidadDeMedidaID as Dato" & _
                                            " From articulos" & _
                                            " Where ArticuloID = '" & MySqlHelper.EscapeString(Trim(Me.txtArticuloID.Text)) & "' ")

                    Me.lblNombreDeUnidadDeMedida.Text = _
                    objSql.ConsultarUnDato("Select Descripcion as Dato" & _
                                            " From UnidadesDeMedida" & _
                                            " Where UnidadDeMedidaID = '" & MySqlHelper.EscapeString(Trim(Me.txtUnidadDeMedida.Text)) & "'")

                    ' Existencia is cast to text for ConsultarUnDato. Val reads it with a period
                    ' as the decimal separator whatever the culture, so for example "12.50"
                    ' becomes 12.5 before CDec.
                    Me.numExistencia.Value = CDec(Val(objSql.ConsultarUnDato("Select Cast(Existencia as char(20)) as Dato" & _
                                                                           " From ExistenciasDeInventarios" & _
                                                                           " Where ArticuloID = '" & MySqlHelper.EscapeString(Trim(Me.txtArticuloID.Text)) & "'" & _
                                                                           " And AlmacenID = '" & MySqlHelper.EscapeString(Trim(Me.DeAlmacen)) & "' " & _
                                                                           " And LocalizacionID = '" & MySqlHelper.EscapeString(Trim(Me.txtDeLocalizacion.Text)) & "'")))

                    Me.numCostoUnitario.Value = CType(CostoUnitarioDeArticulo(Me.txtArticuloID.Text), Decimal)

                  Catch ex As ArgumentOutOfRangeException
                    MsgBox("Existencia o costo fuera de rango, revisar", MsgBoxStyle.Exclamation, "Aviso")
                  Finally
                    objSql.CerrarBD()
                  End Try

                End If

                strUltArticuloEncontrado = Me.txtArticuloID.Text
                ' Loading a new article resets this flag, while the location handlers set it to
                ' True.
                blnHayCambiosPedientesDeGrabar = False
            Else
                MsgBox("Artículo no existe", MsgBoxStyle.Exclamation, "Aviso")
                ' The box is blanked, given focus and then refilled with the last valid code, so
                ' the user is left editing the previous good article.
                Me.txtArticuloID.Text = ""
                Me.txtArticuloID.Focus()
                Me.txtArticuloID.Text = strUltArticuloEncontrado
            End If
        End If
        '------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Destination location picker; it mirrors the source picker but filters on AAlmacen.
    ''' </summary>
    Private Sub cmdPVLocalizaciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPVALocalizacion.Click
        Dim frmListaDePV As New frmListaDePV

        frmListaDePV.ConsultaDeSeleccion = "Select LocalizacionID , Descripcion From localizaciones Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(Me.AAlmacen)) & "' Order by LocalizacionID"
        frmListaDePV.NombreDeConsulta = "Localizaciones de Almacen Destino"
        frmListaDePV.ShowDialog()

        If Trim(frmListaDePV.ValorDeRetorno) <> "" Then
            Me.txtALocalizacion.Text = frmListaDePV.ValorDeRetorno
            Me.lblNombreALocalizacion.Text = frmListaDePV.SegundoValorDeRetorno
            txtALocalizacion_Validated(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Marks the result and allows the close that the Closing handler would otherwise cancel.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        '------------------------------------------------------------------------------------
        strResultado = "Cancelar"
        blnCerrarPantalla = True
        Me.Close()
        '------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' On incomplete data the form stays open with blnCerrarPantalla False; only a complete entry
    ''' sets the result and closes.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        '------------------------------------------------------------------------------------
        If Not DatosValidosDePartidaDeEntrada() Then
            MsgBox("Datos incompletos, revisar", MsgBoxStyle.Exclamation, "Aviso")
            blnCerrarPantalla = False
        Else
            strResultado = "Aceptar"
            blnCerrarPantalla = True
            Me.Close()
        End If
        '------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Cancels any close not started by Cancelar or a successful Aceptar, including the title-bar
    ''' button and Alt+F4.
    ''' </summary>
    Private Sub frmAgregarEditarTransferDeInventario_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        '------------------------------------------------------------------------------------
        'Evento que controla el cierre de la pantalla
        '------------------------------------------------------------------------------------
        'Si el usuario no quiere cerrar dejar abierta la pantalla
        If Not blnCerrarPantalla Then
            e.Cancel = True
        End If
        '------------------------------------------------------------------------------------
    End Sub


#End Region


    ''' <summary>
    ''' Quantity and cost both feed the single product computed by CalcularImporteTotal.
    ''' </summary>
    Private Sub numCantidad_ValueChanged(sender As Object, e As EventArgs) Handles numCantidad.ValueChanged
        CalcularImporteTotal()
    End Sub

    Private Sub numCostoUnitario_ValueChanged(sender As Object, e As EventArgs) Handles numCostoUnitario.ValueChanged
        CalcularImporteTotal()
    End Sub

    ''' <summary>
    ''' F3 opens the article picker; the character test then decides whether the KeyPress that
    ''' follows this key is swallowed.
    ''' </summary>
    Private Sub txtArticuloID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticuloID.KeyDown

        If e.KeyCode = Keys.F3 Then
            cmdPVArticulos_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handles the source location box: F3 opens the source location picker
    ''' and the same number, letter and backspace test applies.
    ''' </summary>
    Private Sub txtAlmacen_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDeLocalizacion.KeyDown

        If e.KeyCode = Keys.F3 Then
            cmdPVAlmacenes_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' Destination location box; F3 opens the destination picker.
    ''' </summary>
    Private Sub txtLocalizacion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtALocalizacion.KeyDown

        If e.KeyCode = Keys.F3 Then
            cmdPVLocalizaciones_Click(sender, e)
        End If

        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole value on entry so that typing replaces it instead of inserting into it.
    ''' </summary>
    Private Sub numCantidad_GotFocus(sender As Object, e As EventArgs) Handles numCantidad.GotFocus
        numCantidad.Select(0, numCantidad.Text.Length)
    End Sub

    Private Sub numCostoUnitario_GotFocus(sender As Object, e As EventArgs) Handles numCostoUnitario.GotFocus
        numCostoUnitario.Select(0, numCostoUnitario.Text.Length)
    End Sub

    ''' <summary>
    ''' A blank destination only clears its label. A known code, checked within AAlmacen, loads the
    ''' description; an unknown one restores the last valid code and takes back the focus.
    ''' </summary>
    Private Sub txtALocalizacion_Validated(sender As Object, e As EventArgs) Handles txtALocalizacion.Validated
        '------------------------------------------------------------------------------------
        'Evento que valida la Clave del almacen 
        '------------------------------------------------------------------------------------
        If Trim(Me.txtALocalizacion.Text) = "" Then
            Me.lblNombreALocalizacion.Text = ""

        Else
            If ExisteLocalizacion(Me.AAlmacen, Me.txtALocalizacion.Text) Then
                strUltALocalizacionEncontrada = Trim(Me.txtALocalizacion.Text)
                If objSql.ConectarBD Then
                    lblNombreALocalizacion.Text = _
                          objSql.ConsultarUnDato("Select Descripcion as Dato" & _
                                                 " From localizaciones" & _
                                                 " Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(Me.AAlmacen)) & "'" & _
                                                 " And LocalizacionID = '" & MySqlHelper.EscapeString(Trim(strUltALocalizacionEncontrada)) & "'")

                    objSql.CerrarBD()
                End If
                Me.blnHayCambiosPedientesDeGrabar = True
            Else
                MsgBox("Localización no existe", MsgBoxStyle.Exclamation, "Aviso")
                Me.txtALocalizacion.Text = strUltALocalizacionEncontrada
                Me.txtALocalizacion.Focus()
            End If
        End If
        '------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Clearing the source location also clears the destination, since the destination is chosen
    ''' after it. A known code loads its description and rechecks the stock; an unknown one restores
    ''' the last valid code.
    ''' </summary>
    Private Sub txtDeLocalizacion_Validated(sender As Object, e As EventArgs) Handles txtDeLocalizacion.Validated
        '------------------------------------------------------------------------------------
        'Evento que valida la Clave del almacen 
        '------------------------------------------------------------------------------------
        If Trim(Me.txtDeLocalizacion.Text) = "" Then
            Me.lblNombreDeLocalizacion.Text = ""
            Me.txtALocalizacion.Text = ""
            Me.lblNombreALocalizacion.Text = ""

        Else
            If ExisteLocalizacion(Me.DeAlmacen, Me.txtDeLocalizacion.Text) Then
                strUltDeLocalizacionEncontrada = Trim(Me.txtDeLocalizacion.Text)
                If objSql.ConectarBD Then
                    lblNombreDeLocalizacion.Text = _
                          objSql.ConsultarUnDato("Select Descripcion as Dato" & _
                                                 " From Localizaciones" & _
                                                 " Where AlmacenID = '" & MySqlHelper.EscapeString(Trim(Me.DeAlmacen)) & "'" & _
                                                 " And LocalizacionID = '" & MySqlHelper.EscapeString(Trim(strUltDeLocalizacionEncontrada)) & "'")

                    objSql.CerrarBD()
                End If
                ' Stock depends on the source location, so a quantity entered for another one is
                ' checked again and reset when this location has too little.
                If HayExistenciaEnInventarios(Me.DeAlmacen, Me.txtDeLocalizacion.Text, Me.txtArticuloID.Text, Me.numCantidad.Value) = False Then
                    Me.numCantidad.Value = 0
                End If
                Me.blnHayCambiosPedientesDeGrabar = True
            Else
                MsgBox("Localización no existe", MsgBoxStyle.Exclamation, "Aviso")
                Me.txtDeLocalizacion.Text = strUltDeLocalizacionEncontrada
                Me.txtDeLocalizacion.Focus()
            End If
        End If
        '------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Setting Cancel keeps focus in the quantity box until the source warehouse and location hold
    ''' at least this amount of the article.
    ''' </summary>
    Private Sub numCantidad_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles numCantidad.Validating
        '------------------------------------------------------------------------------------
        'Validara que en el almacen, localizacion se haya la existencia disponible para ser tranferida
        '------------------------------------------------------------------------------------
        If HayExistenciaEnInventarios(Me.DeAlmacen, Me.txtDeLocalizacion.Text, Me.txtArticuloID.Text, Me.numCantidad.Value) = False Then
            'Si no hay existencia disponible
            MsgBox("Existencia insuficiente, revisar", MsgBoxStyle.Exclamation, "Aviso")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The reference accepts the same character set as the code boxes, but it has no picker.
    ''' </summary>
    Private Sub txtReferencia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReferencia.KeyDown
        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' This and the KeyPress handlers below swallow the typed character when the preceding KeyDown
    ''' marked it as not allowed.
    ''' </summary>
    Private Sub txtReferencia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReferencia.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDeLocalizacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeLocalizacion.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtArticuloID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticuloID.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtALocalizacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtALocalizacion.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The description accepts any character except the single quote.
    ''' </summary>
    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) = True Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        If blnEsCaracterPermitido = False Then
            e.Handled = True
        End If
    End Sub
End Class
