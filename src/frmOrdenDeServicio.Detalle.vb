' Backs the service order screen: it fills the form's controls from a clsOrdenServicio object,
' loads the detail grids (used resources, template resources, mechanics, images) from MySQL
' tables, and writes changes back through direct statements or stored procedures. Every database
' method follows the same pattern of opening the connection with objSql.ConectarBD, running one or
' more commands, and closing it with CerrarBD before it touches the controls. Several methods take
' the order ID from txtOrdenDeServicio rather than from a parameter, so that text box must already
' hold the current order before they run. The form-level fields objDataView,
' strUltPlantillaEncontrada and blnHayCambiosPedientesDeGrabar are shared with the rest of the
' form.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class frmOrdenDeServicio
    Inherits System.Windows.Forms.Form

#Region "Controles"

#End Region

#Region "Atributos"

    'Objeto que almacenará el resultado de los cambios de los datos que se pueden hacer en el ususario

#End Region

#Region "Variables"

#End Region

#Region "Mostrar Datos de la Orden de Servicio"

    ''' <summary>
    ''' Copies every property of the order into its control, trimming text values. The vehicle
    ''' combos are filled in a fixed order because each load depends on the value selected before
    ''' it.
    ''' </summary>
    Private Sub MostrarDatosDeOrdenDeServicio(objOrdenServicio As clsOrdenServicio)

        Dim strNombreDeImpuesto As String


        With objOrdenServicio

            ' Only the exact status "En Proceso", after trimming, enables the close button; any
            ' other status, including an empty one, disables it.
            If Trim(.Status) = "En Proceso" Then
                cmdCerrarOrden.Enabled = True
            Else
                cmdCerrarOrden.Enabled = False
            End If

            'Datos generales
            txtOrdenDeServicio.Text = Trim((.OrdendeServicioID))
            ' Setting a DateTimePicker value outside its MinDate and MaxDate range throws an
            ' ArgumentOutOfRangeException, so each of these dates must fall inside the picker's
            ' range.
            dtpFechaDeIngreso.Value = (.FechaIngreso)
            dtpFechaDeCierre.Value = (.FechaCierre)
            dtpFechaDeEntrega.Value = (.FechaEntrega)
            cboStatus.Text = Trim((.Status))

            txtClienteID.Text = Trim((.ClienteID))
            ' The label shows whatever fnObtenerNombreCliente returns for the trimmed client ID.
            lblNombreDeCliente.Text = fnObtenerNombreCliente(Trim(.ClienteID))
            cboVerClientes.Text = "Cliente(s) relacionado(s) a vehículo"


            'Datos de vehículo
            txtPlacas.Text = Trim((.Placas))

            ' The brand list must be loaded and selected before the models are loaded, because
            ' CargarComboDeModelos receives cboMarca.SelectedValue; the year list in turn needs
            ' both the brand and the model.
            Call CargarComboDeMarcas()
            cboMarca.SelectedValue = Trim((.MarcaID))
            Call CargarComboDeModelos(cboMarca.SelectedValue)
            cboModelo.SelectedValue = Trim((.ModeloID))
            Call CargarComboDeAnos(cboMarca.SelectedValue, cboModelo.SelectedValue)

            ' The year is set through Text, unlike brand and model, which are matched by
            ' SelectedValue.
            cboAno.Text = Trim((.Ano))
            txtColor.Text = Trim((.Color))
            txtVehiculoID.Text = Trim((.VehiculoID))
            txtVIN.Text = Trim((.VIN))

            'Si en la orden de servicio no existe una plantilla, se permite guardarla como plantilla.

            txtPlantillaID.Text = Trim((.PlantillaOSID))
            txtNombrePlantilla.Text = Trim((.NombrePlantillaOS))

            ' An order with no template ID may be saved as a new template; once it has one, the
            ' name box and the save button are locked so it cannot be saved as a template again.
            If Trim(txtPlantillaID.Text) = "" Then
                txtNombrePlantilla.Enabled = True
                cmdGuardarServComoPlantilla.Enabled = True
            Else
                txtNombrePlantilla.Enabled = False
                cmdGuardarServComoPlantilla.Enabled = False
            End If

            txtDescripcionDeServicio.Text = Trim((.DescripcionDeServicio))
            chkSeguimientoCte.Checked = Str((.SeguimientoCte))
            cboSigServicioEn.SelectedValue = Trim((.SiguienteServicioEn))
            cboSecDeSeguimiento.SelectedValue = Trim((.TipoDeSecuenciaSeg))
            dtpFechaProxServicio.Value = (.FechaProxServicio)

            ' Keeps the template ID of the loaded order in the form field;
            ' GuardarDatosComoPlantilla updates the same field when it creates a template.
            Me.strUltPlantillaEncontrada = (.PlantillaOSID)

            ' A ProgressBar throws an ArgumentOutOfRangeException if Value is outside Minimum to
            ' Maximum, so the stored fuel level must fit the bar's range.
            prgrsGasolina.Value = Trim((.Gasolina))
            ' Percentage is the fuel level over the bar maximum; for example, a level of 6 with a
            ' maximum of 8 gives 0.75 times 100, shown as "75.00%".
            lblPctjeGasolina.Text = Format(((.Gasolina) / prgrsGasolina.Maximum) * 100, "##0.00") & "%"
            numKilometraje.Value = Trim((.Kilometraje))
            txtObservaciones.Text = Trim((.Observaciones))

            ' The pattern "#######0.00" always gives two decimals, at least one integer digit and
            ' no thousands separator: 1234.5 shows as "1234.50" and 0 as "0.00".
            lblTotalDeRefacciones.Text = Format((.TotalRefacciones), "#######0.00")
            lblTotalDeOtrosGastos.Text = Format((.TotalOtrosGastos), "#######0.00")
            lblTotalManoDeObra.Text = Format((.TotalManoObra), "#######0.00")
            lblSubtotalDeOrden.Text = Format((.SubTotal), "#######0.00")
            ' The formatted text is converted implicitly to the NumericUpDown's Decimal value,
            ' which must lie between its Minimum and Maximum.
            numPctjeDescto.Value = Format((.PctjeDescuento), "#######0.00")
            lblImpDeDscto.Text = Format((.ImporteDescuento), "#######0.00")
            lblSubTotCDescto.Text = Format((.SubTotalConDescuento), "#######0.00")

            ' Str puts a leading space before non-negative numbers, which Trim removes; with a 16
            ' percent tax and no tax name, the label reads "(16%) Impuestos".
            strNombreDeImpuesto = NombreDeImpuesto()
            If Trim(strNombreDeImpuesto) <> "" Then
                lblImpuesto.Text = "(" & Trim(Str(.PctjeImpuesto)) & "%) " & Trim(strNombreDeImpuesto)
            Else
                lblImpuesto.Text = "(" & Trim(Str(.PctjeImpuesto)) & "%) Impuestos"
            End If

            lblTotalDeImpuestos.Text = Format((.Impuesto), "#######0.00")
            lblTotalDeOrden.Text = Format((.TotalOrdenDeServicio), "#######0.00")
            lblTotalDePagos.Text = Format((.TotalPagos), "#######0.00")
            lblSaldoDeOrden.Text = Format((.Saldo), "#######0.00")

            ' The invoice ID is the only text value assigned without trimming.
            txtFacturaID.Text = .FacturaID
        End With
    End Sub

    ''' <summary>
    ''' Loads the picture from the Imagenes\Ordenes folder under the application directory, and only
    ''' when the images grid has rows. The previous image is kept in a variable and disposed only
    ''' after the new one is assigned, so the PictureBox never points at a disposed image.
    ''' Image.FromFile keeps the file locked until the image is disposed.
    ''' </summary>
    Private Sub MostrarImagenDeOrdenDeServicio(ByVal strArchivoImagenDeOS As String)
        If dgvImagenes.RowCount > 0 Then

            Dim strCarpetaApp As String
            strCarpetaApp = My.Application.Info.DirectoryPath
            Dim imgAnterior As Image = Me.picImagen.Image
            Me.picImagen.Image = Image.FromFile(strCarpetaApp & "\Imagenes\Ordenes\" & Trim(strArchivoImagenDeOS))
            If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Loads the image from the shared public folder, the same folder that BorrarArchivoImagen
    ''' deletes from, through CopiaDeImagen. Any failure, such as a missing file, is shown to the
    ''' user in a message box and the current picture is left in place.
    ''' </summary>
    Private Sub MostrarImagenDeOrdenDeServicio2(strarchivoImagenDeOS As String)

        Try
            If dgvImagenes.RowCount > 0 Then

                Dim strCarpetaApp As String
                strCarpetaApp = My.Application.Info.DirectoryPath


                Dim imgAnterior As Image = Me.picImagen.Image
                Me.picImagen.Image = CopiaDeImagen("C:\Users\Public\ImagenesCSM\Ordenes\" & Trim(strarchivoImagenDeOS))
                If imgAnterior IsNot Nothing Then imgAnterior.Dispose()

            End If
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
    End Sub

#End Region

#Region "Llenar detalle de Orden de Servicio"

    ''' <summary>
    ''' Fills dgvRecursos row by row from ordenesdeservicioDet. The values passed to Rows.Add must
    ''' follow the grid's column order. If the connection cannot be opened, the grid is left
    ''' cleared.
    ''' </summary>
    Private Sub LlenarDetalleDeOrdenDeServicio(strOrdenDeServicioID As String)

        Dim dtTabla As New DataTable
        Dim drRenglon As DataRow

        dgvRecursos.Rows.Clear()

        If objSql.ConectarBD Then

            ' EscapeString escapes the trimmed ID so that it can sit inside the quoted SQL
            ' literal.
            dtTabla = objSql.ObtenerDatos("Select * From ordenesdeservicioDet" &
                                          " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")
            ' The connection is closed before the loop because the DataTable already holds every
            ' row.
            objSql.CerrarBD()

            For Each drRenglon In dtTabla.Rows
                dgvRecursos.Rows.Add(drRenglon("TipoDeRecurso"),
                                     drRenglon("CveDeRecurso"),
                                     drRenglon("NombreRecurso"),
                                     drRenglon("CantidadRequerida"),
                                     drRenglon("CantidadUtilizada"),
                                     drRenglon("CostoUnitario"),
                                     drRenglon("UnidadDeMedidaID"),
                                     drRenglon("AlmacenID"),
                                     drRenglon("LocalizacionID"),
                                     drRenglon("PrecioUnitario"),
                                     drRenglon("Importe"))
            Next

        End If
    End Sub

    ''' <summary>
    ''' Binds dgvRecursos to the used resources of the order whose ID is in txtOrdenDeServicio,
    ''' sorted by RecursoID. The column indices below follow the order of the aliases in the SELECT:
    ''' 0 Recurso, 2 Descripcion, 3 quantity used, 5 unit cost, 8 unit price, 9 amount and 10
    ''' RecursoID. Reordering the select list would require changing those indices.
    ''' </summary>
    Private Sub LLenarDetalleDeOrdenDeServicioRecursos(strOrdenDeServicioID As String)

        Dim comando As String

        comando = "Select TipoDeRecurso as Recurso," &
                  "        CveDeRecurso As Codigo," &
                  "        NombreRecurso as Descripcion," &
                  "        CantidadUtilizada as 'Cant. Utilizada'," &
                  "        UnidadDeMedidaID as 'Unidad de Medida', " &
                  "        CostoUnitario as 'Costo Unitario'," &
                  "        AlmacenID as Almacen," &
                  "        LocalizacionID as Localización," &
                  "        PrecioUnitario as 'Precio Unitario'," &
                  "        Importe as 'Importe'," &
                  "        RecursoID as 'RecursoID'" &
                  "        From ordenesdeservicioDet " &
                  " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim((Me.txtOrdenDeServicio.Text))) & "' ORder by RecursoID"

        objSql.ConectarBD()
        ' The view is stored in the shared objDataView field, which the template loader also
        ' overwrites. The grid keeps its own reference through DataSource.
        objDataView = New DataView(objSql.ObtenerDatos(comando))


        With Me.dgvRecursos
            'Ojo .DataSource requiere de un objeto DataView, sino, marca un 
            'error de Casting
            .AutoGenerateColumns = True
            .DataSource = objDataView

            .Columns(0).Width = 100

            .Columns(2).Width = 250

            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).DefaultCellStyle.Format = "N2"

            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(5).DefaultCellStyle.Format = "N2"

            .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(8).DefaultCellStyle.Format = "N2"

            .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(9).DefaultCellStyle.Format = "N2"

            ' RecursoID stays in the bound data for row identification, but it is hidden from the
            ' user.
            .Columns(10).Visible = False

            objSql.CerrarBD()

        End With


    End Sub

    ''' <summary>
    ''' Binds the second grid to the resources the template requires, read from ordenesdeservicioPla
    ''' for the order in txtOrdenDeServicio. Here the indices are 0 Recurso, 2 Descripción, 3
    ''' quantity required and 5 RecursoID.
    ''' </summary>
    Private Sub LLenarDetalleDeOrdenDeServicioPlantilla(strOrdenDeServicioID As String)

        Dim comando As String

        comando = "Select TipoDeRecurso as Recurso," &
                  "        CveDeRecurso As Codigo," &
                  "        NombreRecurso as Descripción," &
                  "        CantidadRequerida as 'Cant. Requerida'," &
                  "        UnidadDeMedidaID as 'Unidad de Medida', " &
                  "        RecursoID as 'RecursoID'" &
                  "        From ordenesdeservicioPla " &
                  " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim((Me.txtOrdenDeServicio.Text))) & "' ORder by RecursoID"

        objSql.ConectarBD()
        objDataView = New DataView(objSql.ObtenerDatos(comando))

        With Me.dgvRecursosInidcadosEnPlantilla
            'Ojo .DataSource requiere de un objeto DataView, sino, marca un 
            'error de Casting
            .AutoGenerateColumns = True
            .DataSource = objDataView

            .Columns(0).Width = 100

            .Columns(2).Width = 250

            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).DefaultCellStyle.Format = "N2"


            ' Hides RecursoID, the last column of this select list.
            .Columns(5).Visible = False

            objSql.CerrarBD()

        End With


    End Sub


    ''' <summary>
    ''' Gets the next template number, then asks spGuardarDatosComoPlantilla to copy the current
    ''' order under that number. If the connection cannot be opened, the method returns without a
    ''' message and changes nothing on the form.
    ''' </summary>
    Private Sub GuardarDatosComoPlantilla()
        'Se van a guardar los datos de la orden de servicio en el catálogo de ordenes de servicio planilla.
        'De esta manera se podrán crear nuevas ordenes de servicio a partir de una plantilla original.

        Dim strComando As String
        Dim strNumPlantilla As String

        strNumPlantilla = SigNumDePlantillaDeOS()

        strComando = "Call spGuardarDatosComoPlantilla('" & MySqlHelper.EscapeString(Trim(Me.txtOrdenDeServicio.Text)) & "','" & MySqlHelper.EscapeString(Trim(strNumPlantilla)) & "')"

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strComando)
            objSql.CerrarBD()
        Else
            Exit Sub
        End If

        ' After a successful call, the user is told the new number, and the form links the order
        ' to that template and disables saving it again.
        MsgBox("La Orden de Servicio ha sido guardada con el No. de Plantilla " & Trim(strNumPlantilla),
               vbInformation,
               "Mensaje")

        txtPlantillaID.Text = Trim(strNumPlantilla)
        strUltPlantillaEncontrada = txtPlantillaID.Text
        cmdGuardarServComoPlantilla.Enabled = False
        ' Marks the form as having pending changes to save.
        blnHayCambiosPedientesDeGrabar = True

    End Sub

#End Region

#Region "Manejo de recursos"

    ''' <summary>
    ''' Scans every row of dgvRecursos from last to first, and the result becomes True if any cell
    ''' at index 5, read as text, is not "0". An empty cell converts to "" and therefore also
    ''' counts. An empty grid returns False.
    ''' </summary>
    Private Function OrdenTieneRecursosAsignados() As Boolean

        'Función que revisa si una OS tiene recursos asignados y que, por lo tanto, no se le
        'puede cambiar el status a "Cancelada" o "En Cotización"

        Dim srtPosicionInicial As Short
        Dim bolOrdenTieneRecursos As Boolean = False

        srtPosicionInicial = Me.dgvRecursos.RowCount - 1

        With Me.dgvRecursos
            For i As Integer = srtPosicionInicial To 0 Step -1

                If CStr(.Rows(i).Cells(5).Value) <> "0" Then
                    bolOrdenTieneRecursos = True
                End If

            Next i

        End With

        Return bolOrdenTieneRecursos

    End Function

    ''' <summary>
    ''' First runs spCalcularTotalesDeOS so the server recalculates the totals, then reads each
    ''' total back from ordenesdeserviciohdr with a separate single-value query on the same open
    ''' connection. Finally it shows the totals in the labels. The procedure uses the ID in
    ''' txtOrdenDeServicio while the reads use the parameter, so callers must pass the same order
    ''' ID.
    ''' </summary>
    Private Sub CalcularTotalesDeOrdenDeServicio(strOrdenDeServicioID As String)

        Dim TotalRefacciones As Decimal
        Dim TotalOtrosGastos As Decimal
        Dim TotalManoDeObra As Decimal
        Dim SubTotal As Decimal
        Dim PctjeDescuento As Decimal
        Dim ImporteDeDscto As Decimal
        Dim SubTotalConDcto As Decimal
        Dim Impuestos As Decimal
        Dim TotalOrdDeServicio As Decimal
        Dim TotalPagos As Decimal
        Dim Saldo As Decimal

        Dim strComando As String


        ' The stored procedure must run before the reads so that they return the freshly
        ' recalculated header values.
        strComando = "Call spCalcularTotalesDeOS('" & MySqlHelper.EscapeString(Trim(Me.txtOrdenDeServicio.Text)) & "')"

        If objSql.ConectarBD Then

            objSql.AgregarModifElimDatos(strComando)

            TotalRefacciones = objSql.ConsultarUnDatoNumerico("Select TotalRefacciones As Dato From ordenesdeserviciohdr" &
                                                              " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            TotalOtrosGastos = objSql.ConsultarUnDatoNumerico("Select TotalOtrosGastos as Dato From ordenesdeserviciohdr" &
                                                              " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            TotalManoDeObra = objSql.ConsultarUnDatoNumerico("Select TotalManoDeObra As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            SubTotal = objSql.ConsultarUnDatoNumerico("Select SubTotal As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            PctjeDescuento = objSql.ConsultarUnDatoNumerico("Select PctjeDescuento As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            ImporteDeDscto = objSql.ConsultarUnDatoNumerico("Select ImporteDeDscto As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            SubTotalConDcto = objSql.ConsultarUnDatoNumerico("Select SubTotalConDcto As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            Impuestos = objSql.ConsultarUnDatoNumerico("Select Impuestos As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            TotalOrdDeServicio = objSql.ConsultarUnDatoNumerico("Select TotalOrdDeServicio As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            TotalPagos = objSql.ConsultarUnDatoNumerico("Select TotalPagos As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            Saldo = objSql.ConsultarUnDatoNumerico("Select Saldo As Dato From ordenesdeserviciohdr" &
                                                             " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'")

            objSql.CerrarBD()

            Me.lblTotalDeRefacciones.Text = Format(TotalRefacciones, "#######0.00")
            Me.lblTotalDeOtrosGastos.Text = Format(TotalOtrosGastos, "#######0.00")
            Me.lblTotalManoDeObra.Text = Format(TotalManoDeObra, "#######0.00")
            Me.lblSubtotalDeOrden.Text = Format(SubTotal, "#######0.00")
            ' The discount percentage is assigned as a Decimal without formatting and must fit the
            ' NumericUpDown range.
            Me.numPctjeDescto.Value = PctjeDescuento
            Me.lblImpDeDscto.Text = Format(ImporteDeDscto, "#######0.00")
            Me.lblSubTotCDescto.Text = Format(SubTotalConDcto, "#######0.00")
            Me.lblTotalDeImpuestos.Text = Format(Impuestos, "#######0.00")
            Me.lblTotalDeOrden.Text = Format(TotalOrdDeServicio, "#######0.00")
            Me.lblTotalDePagos.Text = Format(TotalPagos, "#######0.00")
            Me.lblSaldoDeOrden.Text = Format(Saldo, "#######0.00")

        End If

    End Sub

    ''' <summary>
    ''' Deletes one detail row by its RecursoID; Trim turns the integer into text for the quoted
    ''' literal. Order totals are not recalculated here; CalcularTotalesDeOrdenDeServicio refreshes
    ''' them.
    ''' </summary>
    Private Sub EliminarRecursoDeOS(ByVal intRecursoID As Integer)

        Dim strQuery As String

        If objSql.ConectarBD Then

            strQuery = "Delete From ordenesdeserviciodet Where RecursoID = '" & Trim(intRecursoID) & "'"
            objSql.AgregarModifElimDatos(strQuery)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Reduces the quantity used by the given amount and reduces the amount by that quantity times
    ''' the row's unit price. For example, returning 2 units at a price of 150 lowers Importe by
    ''' 300.
    ''' </summary>
    Private Sub RestarCantidadAregresarDeRecursoAsignadoAOS(ByVal intRecursoID As Integer,
                                                            ByVal dblCantidadARegresar As Double)

        Dim strQuery As String

        If objSql.ConectarBD Then

            ' Str always writes a period as the decimal separator regardless of the regional
            ' settings, so the number stays valid in SQL; its leading space is harmless.
            strQuery = "Update ordenesdeserviciodet" &
                       " Set CantidadUtilizada = CantidadUtilizada - " & Str(dblCantidadARegresar) & "," &
                       " Importe = Importe - (" & Str(dblCantidadARegresar) & " * PrecioUnitario)" &
                       " Where RecursoID = '" & Trim(intRecursoID) & "'"
            objSql.AgregarModifElimDatos(strQuery)
            objSql.CerrarBD()
        End If

    End Sub

#End Region

#Region "Manejo de mecánicos"

    ''' <summary>
    ''' Compares the MecanicoID cell of every row with the given ID and does not stop at the first
    ''' match. An empty grid returns False. The comparison is made between an Object and a String,
    ''' relying on late binding.
    ''' </summary>
    Private Function MecanicoYaEstaAsignadoAOrdenDeServicio(ByVal strMecanicoID As String) As Boolean

        ''Recorrerá todo el datagridview  para ver si el mecanico que se quiere
        ''agregar ya está agregado
        Dim intFilas As Integer
        Dim bolEncontradoMecanico As Boolean = False
        Dim i As Integer

        If Me.dgvMecanicos.Rows.Count > 0 Then
            intFilas = Me.dgvMecanicos.Rows.Count - 1

            For i = 0 To intFilas Step 1
                If Me.dgvMecanicos.Item("MecanicoID", Me.dgvMecanicos.Rows(i).Index).Value = strMecanicoID Then
                    bolEncontradoMecanico = True
                End If
            Next
        End If

        Return bolEncontradoMecanico

    End Function

    ''' <summary>
    ''' Reloads dgvMecanicos with the mechanics of the order, ordered by MecanicosID. The grid rows
    ''' receive the ID first and the name second, and that order must match the grid's columns.
    ''' </summary>
    Private Sub LLenarDetalleDeMecanicosEnOrdenDeServicio(ByVal strOrdenDeServicioID As String)

        Dim rwRenglon As DataRow
        Dim dtTabla As New DataTable

        Dim strMecanicoID As String
        Dim strNombre As String

        dgvMecanicos.Rows.Clear()

        If objSql.ConectarBD Then

            dtTabla = objSql.ObtenerDatos("Select MecanicosID, Nombre" &
                                          " From OrdenesDeServicioMec" &
                                          " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'" &
                                          " ORder by MecanicosID")
            objSql.CerrarBD()

            For Each rwRenglon In dtTabla.Rows
                strMecanicoID = rwRenglon("MecanicosID")
                strNombre = rwRenglon("Nombre")

                Me.dgvMecanicos.Rows.Add(strMecanicoID, strNombre)

            Next
        End If

    End Sub

    ''' <summary>
    ''' Removes one mechanic from the order in txtOrdenDeServicio. Both the order ID and the
    ''' mechanic ID must match, so the same mechanic on other orders is untouched.
    ''' </summary>
    Private Sub EliminarMecanicoDeOS(ByVal strMecanicoID As String)

        Dim strComando As String

        If objSql.ConectarBD Then
            strComando = "Delete From OrdenesDeServicioMec" &
                         " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(Me.txtOrdenDeServicio.Text)) & "'" &
                         " And MecanicosID = '" & MySqlHelper.EscapeString(Trim(strMecanicoID)) & "'"

            objSql.AgregarModifElimDatos(strComando)
            objSql.CerrarBD()
        End If

    End Sub
#End Region

#Region "Manejo de imagenes"

    ''' <summary>
    ''' Reloads dgvImagenes with each image's ID, file name and description, sorted by description.
    ''' MostrarImagenDeOrdenDeServicio only shows a picture when this grid has rows.
    ''' </summary>
    Private Sub LLenarDetalleDeImagenesEnOrdenDeServicio(ByVal strOrdenDeServicioID As String)

        Dim rwRenglon As DataRow
        Dim dtTabla As New DataTable

        Dim strImagenID As String
        Dim strNombre As String
        Dim strDescripcion As String

        dgvImagenes.Rows.Clear()

        If objSql.ConectarBD Then

            dtTabla = objSql.ObtenerDatos("Select ImagenID, NombreDeArchivo, Descripcion" &
                                          " From OrdenesDeServicioImg" &
                                          " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(strOrdenDeServicioID)) & "'" &
                                          " ORder by Descripcion")
            objSql.CerrarBD()

            For Each rwRenglon In dtTabla.Rows
                strImagenID = rwRenglon("ImagenID")
                strNombre = rwRenglon("NombreDeArchivo")
                strDescripcion = rwRenglon("Descripcion")

                Me.dgvImagenes.Rows.Add(strImagenID, strNombre, strDescripcion)

            Next
        End If

    End Sub

    ''' <summary>
    ''' Deletes only the database record of the image. Str turns the numeric ImagenID into text
    ''' without quotes, for example " 5".
    ''' </summary>
    Private Sub EliminarImagenDeOS(ByVal strORdenDeServivioID As String, ByVal intImagenID As Integer)

        Dim strComando As String

        If objSql.ConectarBD Then

            strComando = "Delete From OrdenesDeServicioImg" &
                         " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim((strORdenDeServivioID))) & "'" &
                         " And ImagenID = " & Str(intImagenID)

            objSql.AgregarModifElimDatos(strComando)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Disposes and clears the displayed image first because an image loaded from a file may keep
    ''' that file locked, which would make the delete fail. Errors are swallowed without notice.
    ''' File.Delete does not throw when the file does not exist.
    ''' </summary>
    Private Sub BorrarArchivoImagen(ByVal strARchivo As String)

        Try

            If Me.picImagen.Image IsNot Nothing Then Me.picImagen.Image.Dispose()
            Me.picImagen.Image = Nothing
            Call File.Delete("C:\Users\Public\ImagenesCSM\Ordenes\" & Trim(strARchivo))

        Catch exc As Exception

        End Try
    End Sub

#End Region

#Region "Programar seguimientos a clientes"

    ''' <summary>
    ''' Passes the order ID, the closing date and the selected next-service value to
    ''' spAsignarFechaDeProximoServicio, which computes the date on the server.
    ''' </summary>
    Private Sub AsignarFechaDeProximoServicio()

        'Hay dos secuencias posibles de seguimientos:
        '1:     Una, situación en la que se sabe el próximo servicio que va a requerir un cliente.
        'Esto ocurre en todos los vehículos: Servicios de afinación y cambio de aceite.
        '2:     Las segundas: Es en las que se tiene que mandar una secuencia de correos electrónicos o
        'mensajes de whatsapp para motivar a que el cliente reciba un servicio q él no sabe que requiere.
        'Es decir, un descuido, por ejemplo de la presión de la llanta, o la limpieza de su caja de velocidades,
        'o una gripita de los abrasivos, etc., 

        'Hay que calcular la fecha de seguimiento que requiere recibir un cliente por el próximo servicio (de la primera situación).
        'la fecha de cierre de la orden de servicio + duración en días del seguimiento = fecha del próximo seguimiento
        'Utiliza el frame "Próximo servicio del vehículo"

        Dim strComando As String

        If objSql.ConectarBD Then

            ' The closing date is sent as "yyyy-MM-dd" so it does not depend on the regional
            ' settings, for example "2024-03-05".
            strComando = "Call spAsignarFechaDeProximoServicio ('" & MySqlHelper.EscapeString(Trim(Me.txtOrdenDeServicio.Text)) & "','" & Format((Me.dtpFechaDeCierre.Value), "yyyy-MM-dd") & "','" & MySqlHelper.EscapeString(Trim(cboSigServicioEn.SelectedValue)) & "')"

            objSql.AgregarModifElimDatos(strComando)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Sends only the order ID; the stored procedure creates the follow-up records.
    ''' </summary>
    Private Sub ProgramarSecuenciaDeSeguimientoDeOrdenDeServicio()

        'Hay dos secuencias posibles de seguimientos:
        '1:     Una, situación en la que se sabe el próximo servicio que va a requerir un cliente.
        'Esto ocurre en todos los vehículos: Servicios de afinación y cambio de aceite.
        '2:     Las segundas: Es en las que se tiene que mandar una secuencia de correos electrónicos o
        'mensajes de whatsapp para motivar a que el cliente reciba un servicio q él no sabe que requiere.
        'Es decir, un descuido, por ejemplo de la presión de la llanta, o la limpieza de su caja de velocidades,
        'o una gripita de los abrasivos, etc., 

        'Esta función se asegura de que existan los registros que indican los seguimientos que se enviarán
        'a los clientes y de las acciones que se ejecutarán, como sería  enviar un correo electrónico
        'o un mensaje de whatsapp.

        Dim strComando As String

        If objSql.ConectarBD Then

            strComando = "Call spProgramarSecuenciaDeSeguimientoDeOrdenDeServicio ('" & MySqlHelper.EscapeString(Trim(Me.txtOrdenDeServicio.Text)) & "')"

            objSql.AgregarModifElimDatos(strComando)
            objSql.CerrarBD()

        End If

    End Sub

#End Region

#Region "Facturación"

    ''' <summary>
    ''' Sets the status of the order in txtOrdenDeServicio directly in the header table. The form's
    ''' status combo and close button are not updated here.
    ''' </summary>
    Private Sub CambiarElStatusDeLaOrdenDeServicioAFacturada()

        If objSql.ConectarBD Then

            objSql.AgregarModifElimDatos("Update ordenesdeserviciohdr " &
                                          "Set Status = 'Facturada'" &
                                          " Where OrdenDeServicioID = '" & MySqlHelper.EscapeString(Trim(Me.txtOrdenDeServicio.Text)) & "'")


            objSql.CerrarBD()
        End If

    End Sub

#End Region

End Class
