' Windows form for looking up, creating, editing and deleting an article record. It also covers
' the article's default category, unit, warehouse and location, its stock per location and its
' attached images. Typing or picking an ID runs txtArticuloID_Validated, which loads the record,
' fills the controls through MostrarDatosDeArticulo, then the stock grid and the image list.
' Almost every edit handler sets blnHayCambiosPedientesDeGrabar, which Nuevo and Closing check
' before offering a save; saving runs DatosValidosDeArticulo, then GuardarCambios. Each lookup
' button opens frmListaDePV with a SQL query, then calls the matching Validated handler, so picked
' and typed codes take the same path. Keystroke filtering is shared: each box's KeyDown sets
' blnEsCaracterPermitido and the KeyPress that follows reads it.
Imports System.ComponentModel
Imports System.IO
Public Class frmArticulos

    ''' <summary>
    ''' Dirty flag. Change handlers also fire when code writes to a control, so any routine that
    ''' fills or clears the screen must set this back to False afterwards, as Load, Nuevo, Cancelar,
    ''' Borrar and the article lookup do.
    ''' </summary>
    Dim blnHayCambiosPedientesDeGrabar As Boolean
    ''' <summary>
    ''' Connection object opened and closed around single direct queries in MostrarDatosDeArticulo
    ''' and txtUnidadDeMedida_Validated; each use checks ConectarBD before querying.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Written only after a successful lookup or cancel; Load, Nuevo and Borrar clear it. A
    ''' rejected ID is replaced by this value.
    ''' </summary>
    Dim strUltArticuloEncontrado As String              'Para ver si cambió el registro actual o buscaron el mismo en centro de busqueda
    ''' <summary>
    ''' Last accepted codes for category, unit, warehouse and location. MostrarDatosDeArticulo seeds
    ''' them from the loaded record, and each Validated handler writes one back into its box when a
    ''' typed code is rejected.
    ''' </summary>
    Dim strUltCategoriaEncontrada As String
    Dim strUltUnidadEncontrada As String
    Dim strUltAlmacenEncontrado As String
    Dim strUltLocalizacionEncontrada As String

    Dim blnEsNumero As Boolean                          'Para controlar si la tecla presionada es un número
    Dim blnEsComaSencilla As Boolean                    'para controlar si la tecla presionada es una coma simple o sea un apostrofo
    ''' <summary>
    ''' Starts True; the constructor sets it to False when the session user fails the "401" access
    ''' check. Only blnTienePermiso reads it.
    ''' </summary>
    Dim blnpermiso As Boolean = True
    ''' <summary>
    ''' The KeyDown handler of each filtered box sets this and the KeyPress of the same box reads
    ''' it. This relies on Windows Forms raising KeyDown before KeyPress for a single keystroke.
    ''' </summary>
    Dim blnEsCaracterPermitido As Boolean               'Para controlar si se aceptan en caso de tratarse de guión

    ''' <summary>
    ''' Controls are built first, then the permission is checked. The constructor only records the
    ''' result, so the code that creates the form has to ask blnTienePermiso before showing it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        If Not UsuarioTieneAccesoA(strUsuarioDeSesion, "401") Then
            blnpermiso = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the flag set in the constructor, True unless the access check failed.
    ''' </summary>
    Public Function blnTienePermiso() As Boolean
        blnTienePermiso = blnpermiso
    End Function

    ''' <summary>
    ''' Description, category, unit, warehouse and location must be non-blank after trimming, and
    ''' cost and price must be non-zero. Barcode, maker code, minimum and maximum are optional. One
    ''' generic message is shown without naming the failing field, and the caller decides whether to
    ''' abort.
    ''' </summary>
    Private Function DatosValidosDeArticulo() As Boolean
        If Trim(txtDescripcion.Text) = "" Or Trim(txtCategoriaID.Text) = "" Or Trim(txtUnidadDeMedida.Text) = "" Or Trim(txtAlmaceDefault.Text) = "" Or Trim(txtLocalizacionDefault.Text) = "" Or numCosto.Value = 0 Or numPrecio.Value = 0 Then
            MsgBox("Datos incompletos, revisar", vbExclamation, "Aviso")
            DatosValidosDeArticulo = False
        Else
            DatosValidosDeArticulo = True
        End If
    End Function

    ''' <summary>
    ''' Does not validate; callers run DatosValidosDeArticulo first. The buffer is read before the
    ''' branch, and ExisteArticulo on the current ID picks update or insert. On insert, any typed ID
    ''' is replaced by SigNumDeArticulo for the trimmed category. The new ID is written back to
    ''' txtArticuloID, so a second save of the same screen becomes an update.
    ''' </summary>
    Private Sub GuardarCambios()
        Dim bufArticulo As clsArticulo = LlenarBufferConValoresDeCampos()

        If ExisteArticulo(txtArticuloID.Text) Then
            ActualizarArticulo(bufArticulo)
            MsgBox("Los datos han sido guardados", vbInformation, "Mensaje")
        Else
            bufArticulo.ArticuloID = SigNumDeArticulo(Trim(txtCategoriaID.Text))
            AgregarArticulo(bufArticulo)
            txtArticuloID.Text = bufArticulo.ArticuloID
            MsgBox("Los datos han sido guardados", vbInformation, "Mensaje")
        End If
        blnHayCambiosPedientesDeGrabar = False
    End Sub
    ''' <summary>
    ''' Copies every editable control into a fresh clsArticulo without trimming text. Status is
    ''' taken from the combo text. The stock grid and images are not part of the buffer.
    ''' </summary>
    Private Function LlenarBufferConValoresDeCampos() As clsArticulo
        Dim bufArticulo As New clsArticulo
        bufArticulo.ArticuloID = txtArticuloID.Text
        bufArticulo.Descripcion = txtDescripcion.Text
        bufArticulo.CategoriaID = txtCategoriaID.Text
        bufArticulo.CodigoDeBarras = txtCodBarras.Text
        bufArticulo.UnidadDeMedidaID = txtUnidadDeMedida.Text
        bufArticulo.AlmacenDefault = txtAlmaceDefault.Text
        bufArticulo.LocalizacionDefault = txtLocalizacionDefault.Text
        bufArticulo.CodigoDeBarras = txtCodBarras.Text
        bufArticulo.CodigoDeFabrica = txtCodFabricante.Text
        bufArticulo.Costo = numCosto.Value
        bufArticulo.AplicarPctjeUtil = chkPctjeUtilidad.Checked
        bufArticulo.PctjeDeUtilidad = numPctjeUtilidad.Value
        bufArticulo.Precio = numPrecio.Value
        bufArticulo.Minimo = numMinimo.Value
        bufArticulo.Maximo = numMaximo.Value
        bufArticulo.Status = cboStatus.Text
        LlenarBufferConValoresDeCampos = bufArticulo
    End Function

    ''' <summary>
    ''' Resets to the defaults for a new record: status "Activo", markup checkbox ticked, all
    ''' numbers zero. Setting cost and markup to zero fires their handlers, which recompute price as
    ''' 0 + 0, and price is then zeroed anyway. These assignments set the dirty flag, so callers
    ''' needing a clean state clear it afterwards.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtArticuloID.Text = ""
        txtDescripcion.Text = ""
        txtCategoriaID.Text = ""
        txtUnidadDeMedida.Text = ""
        txtAlmaceDefault.Text = ""
        txtLocalizacionDefault.Text = ""
        lblNombreDeCategoria.Text = ""
        lblNombreUnidadDeMedida.Text = ""
        lblNombreAlmacenDefault.Text = ""
        lblNombreLocalizacionDefault.Text = ""
        txtCodBarras.Text = ""
        txtCodFabricante.Text = ""
        numCosto.Value = 0
        chkPctjeUtilidad.Checked = True
        numPctjeUtilidad.Value = 0
        numPrecio.Value = 0
        numMinimo.Value = 0
        numMaximo.Value = 0
        cboStatus.Text = "Activo"
        picImagen.Image = Nothing
        dgvExistencias.Rows.Clear()
        ' Focus goes to the description last, overriding the focus move that ticking the markup
        ' checkbox may trigger.
        txtDescripcion.Focus()
    End Sub
    ''' <summary>
    ''' Called with the article ID. Fills one row per warehouse/location with its stock and sums the
    ''' Existencia column into numExistenciasTotales. For example, rows of 5 and 2.5 give a total of
    ''' 7.5.
    ''' </summary>
    Private Sub LlenarGridDeExistencias(strLoteID As String)
        Dim datTablaDeExistencias As DataTable
        Dim x As DataRow
        Dim decExistenciasTotales As Decimal = 0
        dgvExistencias.Rows.Clear()
        datTablaDeExistencias = ObtenerExistenciasInventarioPorArticulo(strLoteID)
        ' The total is reset before the null check, so a lookup that returns no table shows an
        ' empty grid and zero.
        numExistenciasTotales.Value = 0
        If datTablaDeExistencias IsNot Nothing Then
            For Each x In datTablaDeExistencias.Rows
                dgvExistencias.Rows.Add(x.Item("AlmacenID"), x.Item("LocalizacionID"), x.Item("Existencia"))
                decExistenciasTotales = decExistenciasTotales + Convert.ToDecimal(x.Item("Existencia"))
            Next
        End If
        numExistenciasTotales.Value = decExistenciasTotales
    End Sub
    ''' <summary>
    ''' Order matters because assigning cost, checkbox and markup fires handlers that rewrite the
    ''' price; the stored price is assigned last so it wins. Example: stored cost 100, markup 20,
    ''' price 125. The markup assignment computes 120, then the price line restores 125. Clearing
    ''' the checkbox zeroes markup and price, but both are reassigned right after. The strUlt*
    ''' fields are seeded so a later rejected code falls back to the loaded one.
    ''' </summary>
    Private Sub MostrarDatosDeArticulo(bufArticulo As clsArticulo)
        With bufArticulo
            txtArticuloID.Text = .ArticuloID
            txtDescripcion.Text = .Descripcion
            txtCategoriaID.Text = .CategoriaID
            strUltCategoriaEncontrada = .CategoriaID
            txtUnidadDeMedida.Text = .UnidadDeMedidaID
            strUltUnidadEncontrada = .UnidadDeMedidaID
            txtAlmaceDefault.Text = .AlmacenDefault
            strUltAlmacenEncontrado = .AlmacenDefault
            txtLocalizacionDefault.Text = .LocalizacionDefault
            strUltLocalizacionEncontrada = .LocalizacionDefault

            ' All four description labels share one connection. If it cannot be opened, the labels
            ' keep whatever they showed before.
            If objSql.ConectarBD = True Then
                lblNombreDeCategoria.Text = ObtenerNombreCategoria(.CategoriaID)
                lblNombreUnidadDeMedida.Text = fnDescripcionDeUnidadDeMedida(Trim(.UnidadDeMedidaID))
                lblNombreAlmacenDefault.Text = fnDescripcionDeAlmacen(Trim(.AlmacenDefault))
                ' Locations are identified by warehouse plus location, so both codes are passed.
                lblNombreLocalizacionDefault.Text = fnDescripcionDeLocalizacion(Trim(.AlmacenDefault), Trim(.LocalizacionDefault))
                objSql.CerrarBD()
            End If

            txtCodBarras.Text = .CodigoDeBarras
            txtCodFabricante.Text = .CodigoDeFabrica
            numCosto.Value = .Costo
            chkPctjeUtilidad.Checked = .AplicarPctjeUtil
            numPctjeUtilidad.Value = .PctjeDeUtilidad
            numPrecio.Value = .Precio
            numMinimo.Value = .Minimo
            numMaximo.Value = .Maximo
            cboStatus.Text = .Status
        End With
    End Sub
    ''' <summary>
    ''' The displayed image is disposed and detached before the file is deleted. Any exception, such
    ''' as a missing file, is swallowed so the caller carries on. The name is trimmed and appended
    ''' to the shared article-image folder.
    ''' </summary>
    Private Sub BorrarArchivoImagen(strARchivo As String)
        Try
            If picImagen.Image IsNot Nothing Then picImagen.Image.Dispose()
            picImagen.Image = Nothing
            File.Delete("C:\Users\Public\ImagenesCSM\Articulos\" & Trim(strARchivo))
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Loads Picture.png from the Imagenes folder beside the executable. The old image is disposed
    ''' only after the new one is assigned, so the picture box never holds a disposed image. If
    ''' loading fails, the current picture stays.
    ''' </summary>
    Private Sub MostrarImagenDefault()
        Dim frmMostrarImagen As New frmVisorDeImagenes
        Dim strRutaAplicacion As String = My.Application.Info.DirectoryPath
        Try
            Dim imgAnterior As Image = picImagen.Image
            picImagen.Image = CopiaDeImagen(strRutaAplicacion & "\Imagenes\Picture.png")
            If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
        Catch objError As Exception
            'Si no hubiese imagen que mostrar, simplemente no hace nada
        End Try
    End Sub
    ''' <summary>
    ''' Recalculates only while the markup box is ticked: price = cost × markup / 100 + cost. For
    ''' cost 80 and markup 25 this gives 20 + 80 = 100. A result above numPrecio.Maximum makes the
    ''' Value setter throw ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub CalcularPrecio()
        If chkPctjeUtilidad.Checked = True Then
            numPrecio.Value = (numPctjeUtilidad.Value * numCosto.Value) / 100 + numCosto.Value
        End If
    End Sub
    ''' <summary>
    ''' Rebinds the image grid for the given ID. Passing an empty ID after clearing or deleting is
    ''' how callers empty the list.
    ''' </summary>
    Private Sub LLenarDetalleDeImagenesDeArticulo(strArticuloID As String)
        dgvImagenes.DataSource = ObtenerDetalleImagenesArticulo(strArticuloID)
        picImagen.Refresh()
    End Sub

    ''' <summary>
    ''' Takes a file name relative to the article-image folder. It loads only when the grid has rows
    ''' and otherwise clears the picture. Load errors are shown in a message box instead of
    ''' propagating.
    ''' </summary>
    Private Sub MostrarImagenDeArticulo(strarchivoImagenDeOS As String)
        Try
            If dgvImagenes.RowCount > 0 Then
                Dim imgAnterior As Image = picImagen.Image
                picImagen.Image = CopiaDeImagen("C:\Users\Public\ImagenesCSM\Articulos\" & Trim(strarchivoImagenDeOS))
                If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
            Else
                picImagen.Image = Nothing
                picImagen.Refresh()
            End If
        Catch objError As Exception
            MsgBox(objError.Message)
        End Try
    End Sub

    Private Sub cmdCerrar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    Private Sub frmArticulos_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If blnHayCambiosPedientesDeGrabar Then
            ' Yes saves when the data is valid and otherwise keeps the form open. No closes and drops the edits.
            If MsgBox("¿Desea guardar los cambios pendientes?", vbQuestion + vbYesNo, "Mensaje") = vbYes Then
                If DatosValidosDeArticulo() Then
                    GuardarCambios()
                Else
                    e.Cancel = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The flag is cleared last so that control values set during form start-up are not counted as
    ''' user edits.
    ''' </summary>
    Private Sub frmArticulos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        strUltArticuloEncontrado = ""
        cboStatus.Text = "Activo"
        txtArticuloID.Focus()
        blnHayCambiosPedientesDeGrabar = False
    End Sub

    ''' <summary>
    ''' This and the similar handlers below only mark the record dirty. They fire for programmatic
    ''' changes too.
    ''' </summary>
    Private Sub cboStatus_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtDescripcion_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDescripcion.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtCategoriaID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCategoriaID.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub txtCodBarras_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCodBarras.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtCodFabricante_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCodFabricante.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub numCosto_ValueChanged(sender As System.Object, e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Ticked means the markup is editable and the price is computed and read-only. Cleared means
    ''' the price is typed by hand. When clearing, the markup is zeroed first, and its handler sets
    ''' price = cost; the price is then forced to 0. For cost 50, the price goes 50 then 0, so the
    ''' user must re-enter it.
    ''' </summary>
    Private Sub chkPctjeUtilidad_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPctjeUtilidad.CheckedChanged
        If chkPctjeUtilidad.Checked = True Then
            numPctjeUtilidad.Enabled = True
            numPrecio.Enabled = False
            numPctjeUtilidad.Focus()
        Else
            numPctjeUtilidad.Value = 0
            numPrecio.Value = 0
            numPctjeUtilidad.Enabled = False
            numPrecio.Enabled = True
            numPrecio.Focus()
        End If
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Unlike CalcularPrecio, this ignores the checkbox, so any code that sets the markup, such as
    ''' category validation or loading, also rewrites the price. Example: cost 200 and markup 15
    ''' give 200 + 30 = 230.
    ''' </summary>
    Private Sub numPctjeUtilidad_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numPctjeUtilidad.ValueChanged
        numPrecio.Value = numCosto.Value + ((numCosto.Value * numPctjeUtilidad.Value) / 100)
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numPrecio_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numPrecio.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numMinimo_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numMinimo.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numMaximo_ValueChanged(sender As System.Object, e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True

    End Sub
    ''' <summary>
    ''' Nothing is saved when validation fails; DatosValidosDeArticulo has already shown its
    ''' warning.
    ''' </summary>
    Private Sub cmdGuardar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGuardar.Click
        If DatosValidosDeArticulo() = True Then
            GuardarCambios()
        End If
    End Sub
    ''' <summary>
    ''' With pending edits, Yes saves, or aborts the whole action if the data is incomplete; No
    ''' drops the edits. The image grid is then rebound with the now-empty ID to empty it. The flag
    ''' is cleared last because LimpiarPantalla's assignments set it.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo.Click
        If blnHayCambiosPedientesDeGrabar = True Then
            If MsgBox("¿Desea guardar los cambios pendientes?", vbYesNo + vbQuestion, "Mensaje") = vbYes Then
                If DatosValidosDeArticulo() = False Then
                    Exit Sub
                Else
                    GuardarCambios()
                End If
            End If
        End If
        LimpiarPantalla()
        LLenarDetalleDeImagenesDeArticulo(txtArticuloID.Text)
        picImagen.Image = Nothing
        strUltArticuloEncontrado = ""
        cmdBorrar.Enabled = False
        blnHayCambiosPedientesDeGrabar = False
    End Sub
    ''' <summary>
    ''' A blank return value means the dialog closed without a pick and the form is left alone. The
    ''' Validated handler is called directly because setting Text from code does not raise
    ''' Validated.
    ''' </summary>
    Private Sub cmdPVArticulos_Click(sender As System.Object, e As System.EventArgs) Handles cmdPVArticulos.Click
        Dim frmCentroBusqueda As New frmListaDePV
        frmCentroBusqueda.ConsultaDeSeleccion = "Select  ArticuloID, Descripcion, CategoriaID, CodigoDeBarras, CodigoDeFabrica from Articulos"
        frmCentroBusqueda.NombreDeConsulta = "Artículos"
        frmCentroBusqueda.ShowDialog()
        If Trim(frmCentroBusqueda.ValorDeRetorno) <> "" Then
            txtArticuloID.Text = frmCentroBusqueda.ValorDeRetorno
            txtArticuloID_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the ID box and on picks from the search dialog. A blank ID clears the
    ''' screen. A found ID loads fields, stock and images, and the flag is reset right after display
    ''' because filling the controls set it. An unknown ID warns and puts back the last found ID.
    ''' </summary>
    Private Sub txtArticuloID_Validated(sender As Object, e As System.EventArgs) Handles txtArticuloID.Validated
        Dim bufArticulo As New clsArticulo
        If Trim(txtArticuloID.Text) = "" Then
            LimpiarPantalla()
            Exit Sub
        Else
            MostrarImagenDefault()
            If ExisteArticulo(txtArticuloID.Text) Then                                  'Buscar clave tecleada en tabla COrreccta
                bufArticulo = ObtenerDatosDeArticulo(txtArticuloID.Text)
                MostrarDatosDeArticulo(bufArticulo)
                strUltArticuloEncontrado = txtArticuloID.Text
                cmdBorrar.Enabled = True
                blnHayCambiosPedientesDeGrabar = False
                LlenarGridDeExistencias(txtArticuloID.Text)
                picImagen.Image = Nothing

                LLenarDetalleDeImagenesDeArticulo(txtArticuloID.Text)
            Else
                MsgBox("Artículo no existe", vbExclamation, "Aviso")
                txtArticuloID.Text = ""
                txtArticuloID.Focus()
                txtArticuloID.Text = strUltArticuloEncontrado       'Aquí encuentra el valor, dispara evento Validated que busca la cadena
                'strUltArticuloEncontrado, si la encuentra la muestra en pantalla
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drops edits by reloading the stored record. An ID that is not stored, such as a new unsaved
    ''' one, clears the screen instead. Only the article fields are reloaded; the stock grid and
    ''' image list keep what they showed.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Dim bufArticulo As New clsArticulo
        If Trim(txtArticuloID.Text) = "" Then
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
            Exit Sub
        End If

        If ExisteArticulo(txtArticuloID.Text) Then
            bufArticulo = ObtenerDatosDeArticulo(txtArticuloID.Text)
            MostrarDatosDeArticulo(bufArticulo)
            strUltArticuloEncontrado = txtArticuloID.Text
            cmdBorrar.Enabled = True
            blnHayCambiosPedientesDeGrabar = False
        Else
            LimpiarPantalla()
            blnHayCambiosPedientesDeGrabar = False
        End If
        txtArticuloID.Focus()
    End Sub

    ''' <summary>
    ''' F3 opens the article search. After that, only keys that CaracterEsNumero, CaracterEsLetra or
    ''' CaracterEsBackSpace accept are allowed through to KeyPress.
    ''' </summary>
    Private Sub txtArticuloID_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtArticuloID.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVArticulos_Click(sender, e)
        End If

        blnEsCaracterPermitido = True                                                                                               'El clic en el botón borrar del teclado (CodeKey 8) no está disponible en el evento
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then          'KeyPress, pero sí en el evento KeyDown, por eso se captura por tal evento
            blnEsCaracterPermitido = False
        End If

    End Sub

    ''' <summary>
    ''' Setting Handled discards the character, so it never reaches the text box.
    ''' </summary>
    Private Sub txtArticuloID_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticuloID.KeyPress
        If blnEsCaracterPermitido = True Then       'Esta instruccción if hace latransferencia de información del evento keydown al keyPress
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Everything passes except keys that CaracterEsComillaSencilla flags.
    ''' </summary>
    Private Sub txtDescripcion_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then                'Si las coma simple o comilla sencilla, mandan a llamar al módulo para que despliegue el mensaje de error
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the ID box: F3 opens the category search, then only letters, digits and
    ''' backspace are allowed.
    ''' </summary>
    Private Sub txtCategoriaID_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCategoriaID.KeyDown
        blnEsCaracterPermitido = True

        If e.KeyCode = Keys.F3 Then
            cmdPVCategorias_Click(sender, e)
        End If

        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then          'KeyPress, pero sí en el evento KeyDown, por eso se captura por tal evento
            blnEsCaracterPermitido = False
        End If

    End Sub

    ''' <summary>
    ''' Barcode and maker code use the same single-quote filter as the description.
    ''' </summary>
    Private Sub txtCodBarras_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodBarras.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtCodFabricante_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodFabricante.KeyDown
        blnEsCaracterPermitido = True
        If CaracterEsComillaSencilla(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        If blnEsCaracterPermitido = True Then                                   'Recibe la información que le manda el evento keydown
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtCategoriaID_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCategoriaID.KeyPress
        If blnEsCaracterPermitido = True Then                                   'Recibe la información que le manda el evento keydown
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtCodBarras_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodBarras.KeyPress
        If blnEsCaracterPermitido = True Then                                   'Recibe la información que le manda el evento keydown
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtCodFabricante_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodFabricante.KeyPress
        If blnEsCaracterPermitido = True Then                                   'Recibe la información que le manda el evento keydown
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Articles referenced elsewhere cannot be deleted. After confirmation, only the record is
    ''' removed through BorrarArticulo, and the image files on disk are not touched here. The screen
    ''' is then reset to a clean empty state with the delete button disabled.
    ''' </summary>
    Private Sub cmdBorrar_Click(sender As System.Object, e As System.EventArgs) Handles cmdBorrar.Click
        If ArticuloReferenciadoEnOtrasTablas(txtArticuloID.Text) Then
            MsgBox("El registro no puede ser eliminado porque se utlizó " & _
                   "para crear otros registros", vbExclamation, "Avíso")
            Exit Sub
        End If

        If MsgBox("El registro se eliminará permanentemente ¿desea continuar?", vbYesNo + vbQuestion, "Mensaje") = vbYes Then
            BorrarArticulo(txtArticuloID.Text)
            LimpiarPantalla()
            LLenarDetalleDeImagenesDeArticulo(txtArticuloID.Text)
            txtDescripcion.Focus()
            blnHayCambiosPedientesDeGrabar = False
            cmdBorrar.Enabled = False
            strUltArticuloEncontrado = ""
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole ID on focus means typing replaces it rather than appending.
    ''' </summary>
    Private Sub txtArticuloID_GotFocus(sender As Object, e As System.EventArgs) Handles txtArticuloID.GotFocus
        txtArticuloID.SelectAll()
    End Sub

    ''' <summary>
    ''' The dialog's second value fills the label immediately. The Validated call then re-reads the
    ''' name and the category's default markup, which in turn recomputes the price.
    ''' </summary>
    Private Sub cmdPVCategorias_Click(sender As System.Object, e As System.EventArgs) Handles cmdPVCategorias.Click
        Dim frmCentroBusqueda As New frmListaDePV
        frmCentroBusqueda.ConsultaDeSeleccion = "Select CategoriaID, Descripcion, PctjeUtilidad from CategoriasDeArticulos"
        frmCentroBusqueda.NombreDeConsulta = "Cateogorias de Artículos"
        frmCentroBusqueda.ShowDialog()
        If Trim(frmCentroBusqueda.ValorDeRetorno) <> "" Then
            txtCategoriaID.Text = frmCentroBusqueda.ValorDeRetorno
            lblNombreDeCategoria.Text = frmCentroBusqueda.SegundoValorDeRetorno
            txtCategoriaID_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' A blank code clears only the label. A valid code loads its name and default markup. Because
    ''' the markup handler always recomputes, cost 10 with a category markup of 30 yields price 13.
    ''' An unknown code restores the last accepted one and refocuses the box.
    ''' </summary>
    Private Sub txtCategoriaID_Validated(sender As Object, e As System.EventArgs) Handles txtCategoriaID.Validated
        If Trim(txtCategoriaID.Text) = "" Then
            lblNombreDeCategoria.Text = ""
            Exit Sub
        End If
        If ExisteCategoria(txtCategoriaID.Text) Then
            strUltCategoriaEncontrada = Trim(txtCategoriaID.Text)
            lblNombreDeCategoria.Text = ObtenerNombreCategoria(Trim(txtCategoriaID.Text))
            numPctjeUtilidad.Value = obtenerPorcentajeUtilidad(Trim(txtCategoriaID.Text))
            blnHayCambiosPedientesDeGrabar = True
        Else
            MsgBox("Categoria no existe", vbExclamation, "Aviso")
            txtCategoriaID.Text = strUltCategoriaEncontrada
            txtCategoriaID.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Ticking reloads the markup from the current category's default; clearing zeroes it and locks
    ''' it.
    ''' </summary>
    Private Sub chkPctjeUtilidad_CheckedChanged_1(sender As Object, e As System.EventArgs)
        If chkPctjeUtilidad.Checked = True Then
            numPctjeUtilidad.Enabled = True
            numPctjeUtilidad.Value = obtenerPorcentajeUtilidad(Trim(txtCategoriaID.Text))
        Else
            numPctjeUtilidad.Value = 0
            numPctjeUtilidad.Enabled = False
        End If
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Same pattern as the category search, for units of measure.
    ''' </summary>
    Private Sub cmdPVUnidadDeMedida_Click(sender As System.Object, e As System.EventArgs) Handles cmdPVUnidadDeMedida.Click
        Dim frmCentroBusqueda As New frmListaDePV
        frmCentroBusqueda.ConsultaDeSeleccion = "Select  UnidadDeMedidaID, Descripcion from UnidadesDeMedida"
        frmCentroBusqueda.NombreDeConsulta = "Unidades de Medida"
        frmCentroBusqueda.ShowDialog()
        If Trim(frmCentroBusqueda.ValorDeRetorno) <> "" Then
            txtUnidadDeMedida.Text = frmCentroBusqueda.ValorDeRetorno
            lblNombreUnidadDeMedida.Text = frmCentroBusqueda.SegundoValorDeRetorno
            txtUnidadDeMedida_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same accept/reject pattern as the category. The description label is updated only if the
    ''' connection opens.
    ''' </summary>
    Private Sub txtUnidadDeMedida_Validated(sender As Object, e As System.EventArgs) Handles txtUnidadDeMedida.Validated
        If Trim(txtUnidadDeMedida.Text) = "" Then
            lblNombreUnidadDeMedida.Text = ""
            Exit Sub
        Else
            If ExisteUnidadDeMedida(txtUnidadDeMedida.Text) Then
                strUltUnidadEncontrada = Trim(txtUnidadDeMedida.Text)
                If objSql.ConectarBD Then
                    ' Backslashes and single quotes in the code are doubled before it goes between
                    ' quotes in the SQL text; for example, O'B becomes O''B.
                    lblNombreUnidadDeMedida.Text = objSql.ConsultarUnDato("Select Descripcion as Dato From UNidadesDeMedida Where UnidadDeMedidaID = '" & Replace(Replace(Trim(strUltUnidadEncontrada), "\", "\\"), "'", "''") & "'")
                    objSql.CerrarBD()
                End If
                blnHayCambiosPedientesDeGrabar = True
            Else
                MsgBox("Unidad de Medida no existe", vbExclamation, "Aviso")
                txtUnidadDeMedida.Text = strUltUnidadEncontrada
                txtUnidadDeMedida.Focus()
            End If
        End If
    End Sub

    Private Sub txtUnidadDeMedida_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtUnidadDeMedida.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtAlmaceDefault_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAlmaceDefault.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtLocalizacionDefault_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLocalizacionDefault.TextChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub cmdPVAlmacenes_Click(sender As System.Object, e As System.EventArgs) Handles cmdPVAlmacenes.Click
        Dim frmCentroBusqueda As New frmListaDePV
        frmCentroBusqueda.ConsultaDeSeleccion = "Select  AlmacenID, Nombre from Almacenes Order by AlmacenID"
        frmCentroBusqueda.NombreDeConsulta = "Almacenes"
        frmCentroBusqueda.ShowDialog()
        If Trim(frmCentroBusqueda.ValorDeRetorno) <> "" Then
            txtAlmaceDefault.Text = frmCentroBusqueda.ValorDeRetorno
            lblNombreAlmacenDefault.Text = frmCentroBusqueda.SegundoValorDeRetorno
            txtAlmaceDefault_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Any accepted or blank warehouse empties the default location, because locations are checked
    ''' against the warehouse. This runs on every validation of the box, so the location is cleared
    ''' even when the same warehouse is kept.
    ''' </summary>
    Private Sub txtAlmaceDefault_Validated(sender As Object, e As System.EventArgs) Handles txtAlmaceDefault.Validated
        If Trim(txtAlmaceDefault.Text) = "" Then
            lblNombreAlmacenDefault.Text = ""
            txtLocalizacionDefault.Text = ""
            lblNombreLocalizacionDefault.Text = ""
            Exit Sub
        Else
            If ExisteAlmacen(txtAlmaceDefault.Text) Then
                strUltAlmacenEncontrado = Trim(txtAlmaceDefault.Text)
                lblNombreAlmacenDefault.Text = fnDescripcionDeAlmacen(Trim(strUltAlmacenEncontrado))
                txtLocalizacionDefault.Text = ""
                lblNombreLocalizacionDefault.Text = ""
                blnHayCambiosPedientesDeGrabar = True
            Else
                MsgBox("Almacen no existe", vbExclamation, "Aviso")
                txtAlmaceDefault.Text = strUltAlmacenEncontrado
                txtAlmaceDefault.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The location is checked as a pair with the warehouse code currently in its box, not with the
    ''' last accepted one.
    ''' </summary>
    Private Sub txtLocalizacionDefault_Validated(sender As Object, e As System.EventArgs) Handles txtLocalizacionDefault.Validated
        If Trim(txtLocalizacionDefault.Text) = "" Then
            lblNombreLocalizacionDefault.Text = ""
            Exit Sub
        Else
            If ExisteLocalizacion(txtAlmaceDefault.Text, txtLocalizacionDefault.Text) Then
                strUltLocalizacionEncontrada = Trim(txtLocalizacionDefault.Text)
                lblNombreLocalizacionDefault.Text = fnDescripcionDeLocalizacion(Trim(txtAlmaceDefault.Text), Trim(strUltLocalizacionEncontrada))
                blnHayCambiosPedientesDeGrabar = True
            Else
                MsgBox("Localización no existe", vbExclamation, "Aviso")
                txtLocalizacionDefault.Text = strUltLocalizacionEncontrada
                txtLocalizacionDefault.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists only the locations of the warehouse currently typed, using the same quote and
    ''' backslash doubling as the unit lookup. A blank warehouse queries for an empty AlmacenID.
    ''' </summary>
    Private Sub cmdPVLocalizaciones_Click(sender As System.Object, e As System.EventArgs) Handles cmdPVLocalizaciones.Click
        Dim frmCentroBusqueda As New frmListaDePV
        frmCentroBusqueda.ConsultaDeSeleccion = "Select LocalizacionID " & _
                     ", Descripcion " & _
                     "From localizaciones " & _
                     "Where AlmacenID = '" & Replace(Replace(Trim(txtAlmaceDefault.Text), "\", "\\"), "'", "''") & "' " & _
                     "Order by LocalizacionID"

        frmCentroBusqueda.NombreDeConsulta = "Localizaciones de Almacen"
        frmCentroBusqueda.ShowDialog()
        If Trim(frmCentroBusqueda.ValorDeRetorno) <> "" Then
            txtLocalizacionDefault.Text = frmCentroBusqueda.ValorDeRetorno
            lblNombreLocalizacionDefault.Text = frmCentroBusqueda.SegundoValorDeRetorno
            txtLocalizacionDefault_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the barcode or maker-code box marks the record dirty even if nothing was typed.
    ''' </summary>
    Private Sub txtCodBarras_Validated(sender As Object, e As System.EventArgs) Handles txtCodBarras.Validated
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub txtCodFabricante_Validated(sender As Object, e As System.EventArgs) Handles txtCodFabricante.Validated
        blnHayCambiosPedientesDeGrabar = True

    End Sub
    Private Sub numCosto_Validated(sender As Object, e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True
    End Sub
    Private Sub numCosto_ValueChanged_1(sender As System.Object, e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True
        CalcularPrecio()
    End Sub

    Private Sub numPctjeUtilidad_ValueChanged_1(sender As System.Object, e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True
        CalcularPrecio()
    End Sub

    Private Sub numPrecio_ValueChanged_1(sender As System.Object, e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numMinimo_ValueChanged_1(sender As System.Object, e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numMaximo_ValueChanged_1(sender As System.Object, e As System.EventArgs)
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' F3 opens the lookup for units, warehouses or locations; after that, only letters, digits and
    ''' backspace are allowed.
    ''' </summary>
    Private Sub txtUnidadDeMedida_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtUnidadDeMedida.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVUnidadDeMedida_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtAlmaceDefault_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAlmaceDefault.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVAlmacenes_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    Private Sub txtLocalizacionDefault_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtLocalizacionDefault.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdPVLocalizaciones_Click(sender, e)
        End If
        blnEsCaracterPermitido = True
        If Not CaracterEsNumero(sender, e) And Not CaracterEsLetra(sender, e) And Not CaracterEsBackSpace(sender, e) Then
            blnEsCaracterPermitido = False
        End If
    End Sub

    ''' <summary>
    ''' Example with the box ticked: cost 40 and markup 50 give 40 + 20 = 60.
    ''' </summary>
    Private Sub numCosto_ValueChanged_2(sender As System.Object, e As System.EventArgs) Handles numCosto.ValueChanged
        If chkPctjeUtilidad.Checked = True Then
            ' Recalculates only with the markup checkbox ticked. With it clear, a cost change
            ' leaves the price untouched.
            numPrecio.Value = numCosto.Value + ((numCosto.Value * numPctjeUtilidad.Value) / 100)
        End If
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    ''' <summary>
    ''' Needs an ID in the box but does not check that it is stored. Any dialog result other than
    ''' "Cancelar" copies the file, but only "Aceptar" records it through AgregarImagenArticulo. The
    ''' next number is ObtenerSigNumImagenArticulo + 1, and the file is named ID_number plus the
    ''' source extension. Example: article A12, helper returns 3, source photo.JPG gives A12_4.JPG.
    ''' </summary>
    Private Sub cmdAgregarImagen_Click(sender As System.Object, e As System.EventArgs) Handles cmdAgregarImagen.Click
        Dim intSigNumDeImagenDeOS As Integer
        Dim strNuevoNombreArchivoFisicoDeImagen As String
        Dim strArchivoOrigen As String
        Dim strExtensionDeImagenDeOS As String
        Dim strTituloDeImagen As String = ""

        If Trim(txtArticuloID.Text) = "" Then
            MsgBox("Se debe seleccionar un artículo para poder asignar una imagen", vbExclamation, "Aviso")
            Exit Sub
        End If

        Dim frmAgregarImagenDeOS As New frmAgregarImagen
        frmAgregarImagenDeOS.ShowDialog()                   'Aquí manda a encontrar el archivo de imagen a la pantalla frmAgregarImagenDeOS

        If frmAgregarImagenDeOS.strResultado <> "Cancelar" Then
            intSigNumDeImagenDeOS = ObtenerSigNumImagenArticulo(Trim(txtArticuloID.Text))   'Obteniene el siguiente número disponible de imagen de articulo
            intSigNumDeImagenDeOS = intSigNumDeImagenDeOS + 1
            strArchivoOrigen = frmAgregarImagenDeOS.txtRutaArchivoDeImagen.Text
            strExtensionDeImagenDeOS = Path.GetExtension(frmAgregarImagenDeOS.txtRutaArchivoDeImagen.Text)
            Dim rutaCliente As String = My.Application.Info.DirectoryPath
            If Not Directory.Exists("C:\Users\Public\ImagenesCSM") Then
                System.IO.Directory.CreateDirectory("C:\Users\Public\ImagenesCSM\")
                System.IO.Directory.CreateDirectory("C:\Users\Public\ImagenesCSM\Articulos")
            End If

            If Not Directory.Exists("") Then
                System.IO.Directory.CreateDirectory("C:\Users\Public\ImagenesCSM\Articulos")
            End If

            ' Str puts a leading space before positive numbers (" 4"), which Trim removes so the
            ' name has no blank.
            strNuevoNombreArchivoFisicoDeImagen = "C:\Users\Public\ImagenesCSM\Articulos\" & Trim(txtArticuloID.Text) & "_" & Trim(Str(intSigNumDeImagenDeOS)) & Trim(strExtensionDeImagenDeOS)
            ' Overwrite is enabled, so an existing file with the same generated name is replaced.
            File.Copy(strArchivoOrigen, strNuevoNombreArchivoFisicoDeImagen, True)  'Good, copiala y retornala
            strTituloDeImagen = frmAgregarImagenDeOS.txtTituloDeImagen.Text

            If frmAgregarImagenDeOS.strResultado = "Aceptar" Then
                AgregarImagenArticulo(Trim(txtArticuloID.Text), Trim(txtArticuloID.Text) & "_" & Trim(Str(intSigNumDeImagenDeOS)) & Trim(strExtensionDeImagenDeOS), "C:\\Users\\Public\\ImagenesCSM\\Articulos\\" & Trim(strTituloDeImagen), strTituloDeImagen)
                LLenarDetalleDeImagenesDeArticulo(txtArticuloID.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the current row's file in a modal viewer; load errors are shown as a message.
    ''' </summary>
    Private Sub cmdVerImagenTamanoReal_Click(sender As System.Object, e As System.EventArgs) Handles cmdVerImagenTamanoReal.Click
        Dim frmMostrarImagen As New frmVisorDeImagenes
        Try
            If dgvImagenes.RowCount > 0 Then
                frmMostrarImagen.picImagen.Image = CopiaDeImagen("C:\Users\Public\ImagenesCSM\Articulos\" & Trim(dgvImagenes.CurrentRow.Cells("NombreDeArchivo").Value))
                frmMostrarImagen.ShowDialog()
            End If
        Catch objError As Exception
            MsgBox(objError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Cells are read by position: number, stored file name and title. The database row is removed
    ''' first and the grid rebound. Then the file is deleted, with the displayed image disposed
    ''' beforehand. Finally, the image of whatever row is now current is shown.
    ''' </summary>
    Private Sub cmdEliminarImagen_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliminarImagen.Click
        If dgvImagenes.RowCount > 0 Then
            Dim intNumeroDeImagen As String = dgvImagenes.CurrentRow.Cells(0).Value.ToString
            Dim strArchivoFisico As String = dgvImagenes.CurrentRow.Cells(1).Value.ToString
            Dim strNombreDeArchivo As String = dgvImagenes.CurrentRow.Cells(2).Value.ToString
            If MsgBox("Se eliminará La imágen " & Trim(strNombreDeArchivo) & ", ¿desea continuar?", vbQuestion + vbOKCancel, "Pregunta") = vbOK Then
                EliminarImagenDeArticulo(txtArticuloID.Text, intNumeroDeImagen)
                LLenarDetalleDeImagenesDeArticulo(txtArticuloID.Text)
                BorrarArchivoImagen(strArchivoFisico)
                If dgvImagenes.RowCount > 0 Then          'solo habilitar la opción cuando hay imágenes
                    MostrarImagenDeArticulo(dgvImagenes.CurrentRow.Cells("NombreDeArchivo").Value)
                End If
            End If
        End If
    End Sub

    Private Sub txtUnidadDeMedida_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnidadDeMedida.KeyPress
        If blnEsCaracterPermitido = True Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtAlmaceDefault_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlmaceDefault.KeyPress
        If blnEsCaracterPermitido = True Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtLocalizacionDefault_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalizacionDefault.KeyPress
        If blnEsCaracterPermitido = True Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets typing replace the number; the same is done for
    ''' price, minimum and maximum.
    ''' </summary>
    Private Sub numCosto_GotFocus(sender As Object, e As System.EventArgs) Handles numCosto.GotFocus
        numCosto.Select(0, numCosto.Text.Length)
    End Sub

    Private Sub numPctjeUtilidad_GotFocus(sender As Object, e As System.EventArgs) Handles numPctjeUtilidad.GotFocus
        numPctjeUtilidad.Select(0, numPctjeUtilidad.Text.Length)
    End Sub

    Private Sub numPrecio_GotFocus(sender As Object, e As System.EventArgs) Handles numPrecio.GotFocus
        numPrecio.Select(0, numPrecio.Text.Length)
    End Sub

    Private Sub numMinimo_GotFocus(sender As Object, e As System.EventArgs) Handles numMinimo.GotFocus
        numMinimo.Select(0, numMinimo.Text.Length)
    End Sub

    Private Sub numMaximo_ValueChanged_2(sender As System.Object, e As System.EventArgs) Handles numMaximo.ValueChanged
        blnHayCambiosPedientesDeGrabar = True
    End Sub

    Private Sub numMaximo_GotFocus(sender As Object, e As System.EventArgs) Handles numMaximo.GotFocus
        numMaximo.Select(0, numMaximo.Text.Length)
    End Sub

    ''' <summary>
    ''' A double-click follows the viewer button's enabled state.
    ''' </summary>
    Private Sub dgvImagenes_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvImagenes.DoubleClick
        If cmdVerImagenTamanoReal.Enabled = True Then
            cmdVerImagenTamanoReal_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' With no current row, an empty name is passed; MostrarImagenDeArticulo then clears the
    ''' picture if the grid has no rows.
    ''' </summary>
    Private Sub dgvImagenes_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvImagenes.SelectionChanged
        If dgvImagenes.CurrentRow Is Nothing Then
            MostrarImagenDeArticulo("")
        Else
            MostrarImagenDeArticulo(dgvImagenes.CurrentRow.Cells("NombreDeArchivo").Value)
        End If
    End Sub
End Class
