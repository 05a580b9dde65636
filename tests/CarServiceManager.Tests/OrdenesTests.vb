''' <summary>
''' Service orders through frmOrdenDeServicio and its dialogs, the module's list and the templates:
''' resources, stock, totals with the client's discount and the options' tax, closing, invoicing,
''' printing and templates. Boxes and dialogs are answered from a timer on the UI thread.
''' </summary>
Public Class OrdenesTests

    ''' <summary>
    ''' Client c (10% discount), vehicles cP and cQ of brand and model c (2015), vehicle cR with no
    ''' make or model (the '000000' placeholders), articles c1 (cost 80, price 120) and c2 (100, 150)
    ''' with 10 of each in warehouse c, location L, labour c (350), mechanic c and follow-up period c
    ''' (30 days).
    ''' </summary>
    Private Shared Sub Catalogo(c As String)
        ' Every statement below runs through this one connection and shares the single parameter
        ' @c, so one code builds one catalogue that other codes cannot touch.
        Dim objSql = Conexion()
        objSql.ConectarBD()
        Dim p As New List(Of MySqlParameter) From {New MySqlParameter("@c", c)}
        ' Deletes come first so the catalogue can be rebuilt for the same code on every run. Like
        ' Concat(@c, '_') matches c plus exactly one character, which clears vehicles cP, cQ, cR
        ' and articles c1, c2. For articles, n = 1 gives cost 60 + 20 = 80 and price 90 + 30 =
        ' 120, and n = 2 gives 100 and 150. Each Union subquery adds two rows.
        For Each strSql In {"Delete From Clientes Where ClienteID = @c", "Delete From Vehiculos Where VehiculoID Like Concat(@c, '_')",
                            "Delete From Marcas Where MarcaID = @c", "Delete From Modelos Where MarcaID = @c", "Delete From Almacenes Where AlmacenID = @c",
                            "Delete From Localizaciones Where AlmacenID = @c", "Delete From Articulos Where ArticuloID Like Concat(@c, '_')",
                            "Delete From ExistenciasDeInventarios Where AlmacenID = @c", "Delete From ManoDeObra Where ManoDeObraID = @c",
                            "Delete From Mecanicos Where MecanicosID = @c", "Delete From PeriodosDeSeguimiento Where PeriodoID = @c",
                            "Insert Into Clientes (ClienteID, Nombre, Email, RegContribuyente, SetupID, Status, Contacto, Direccion1, Direccion2, Ciudad, Estado, CodigoPostal, Pais, Telefono1, Telefono2, PctjeDescuento, DiasDeCredito, LimiteDeCredito, CreditoDisponible, Comentarios) Values (@c, 'Cliente de orden', 'c@x.mx', '', 'CSM', 'Activo', '', '', '', '', '', '', '', '', '', 10, 15, 0, 0, '')",
                            "Insert Into Marcas Values (@c, Concat('Marca ', @c), 'A')", "Insert Into Modelos Values (@c, @c, Concat('Modelo ', @c), '2010', '2020', 'A')",
                            "Insert Into Vehiculos Select Concat(@c, x), Concat(@c, x), @c, @c, '2015', 'Rojo', '', 'CSM' From (Select 'P' as x Union Select 'Q') v",
                            "Insert Into Vehiculos Values (Concat(@c, 'R'), Concat(@c, 'R'), '000000', '000000', '', 'Rojo', '', 'CSM')",
                            "Insert Into Almacenes Values (@c, 'Almacen', 'Activo', 'CSM')", "Insert Into Localizaciones Values (@c, 'L', 'Anaquel')",
                            "Insert Into Articulos (ArticuloID, Descripcion, CategoriaID, UnidadDeMedidaID, AlmacenDefault, LocalizacionDefault, CodigoDeBarras, CodigoDeFabrica, Costo, AplicarPctjeUtil, PctjeDeUtilidad, Precio, Minimo, Maximo, Status, SetupID) Select Concat(@c, n), Concat('Pieza ', n), 'REF', 'PZA', @c, 'L', '', '', 60 + 20 * n, 'False', 0, 90 + 30 * n, 0, 100, 'Activo', 'CSM' From (Select 1 as n Union Select 2) x",
                            "Insert Into ExistenciasDeInventarios Select Concat(@c, n), @c, 'L', 10 From (Select 1 as n Union Select 2) x",
                            "Insert Into ManoDeObra Values (@c, 'Cambio de aceite', 350, 'CSM')",
                            "Insert Into Mecanicos (MecanicosID, RFC, Nombre, Estatus, SetupID) Values (@c, '', 'Mecanico', 'Activo', 'CSM')",
                            "Insert Into PeriodosDeSeguimiento Values (@c, Concat('Un mes ', @c), 30)"}
            ' Each statement runs on its own with the same parameter list. The inserts depend on
            ' the deletes having run first.
            objSql.AgregarModifElimDatos(strSql, p)
        Next
        ' The connection is closed before any form opens, so the forms use their own connections.
        objSql.CerrarBD()
    End Sub

    ''' <summary>
    ''' A new order for vehicle c & strPlaca and client c, saved from the form, which stays open.
    ''' The save answers strAviso.
    ''' </summary>
    Private Shared Function NuevaOrden(c As String, Optional strPlaca As String = "P", Optional strAviso As String = "Los datos han sido guardados") As frmOrdenDeServicio
        ' Set before the form is built, because the next assertion requires the form to grant
        ' permission to this session user.
        strUsuarioDeSesion = "ADMIN"
        Dim forma As New frmOrdenDeServicio
        Assert.True(forma.blnTienePermiso)
        ' Show is not modal, so the test keeps control and can drive the form directly. The
        ' dialogs the form opens are answered through Responder.
        forma.Show()
        ' The plates picker is answered by choosing the row for vehicle c & strPlaca, for example
        ' ORDAP, or ORDAR for the vehicle with no make.
        Responder(Sub() forma.cmdPVPLacas.PerformClick(), alAbrir:=Sub(f) Elegir(f, c & strPlaca))
        ' This is set before the client picker opens so that the picker can offer client c among
        ' all clients.
        forma.cboVerClientes.Text = "Ver todos los Clientes"
        Responder(Sub() forma.cmdPVClientes.PerformClick(), alAbrir:=Sub(f) Elegir(f, c))
        forma.txtDescripcionDeServicio.Text = "Cambio de aceite"
        ' The save must raise exactly one box, and its text must be strAviso. For vehicle R that
        ' text is the incomplete-data message, not the saved one.
        Assert.Equal({strAviso}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        Return forma
    End Function

    ''' <summary>
    ''' Article, warehouse and location come from the dialog's lists of places with stock; a
    ''' decPrecio other than 0 replaces the catalogue price.
    ''' </summary>
    Private Shared Sub Refaccion(forma As frmOrdenDeServicio, strArticulo As String, intCantidad As Integer, Optional decPrecio As Decimal = 0)
        ' The warehouse ID is the article ID without its last character, for example ORDA1 gives
        ' ORDA. This only works because every catalogue code used here has four letters.
        Dim strAlmacen = strArticulo.Substring(0, 4)
        Responder(Sub() forma.cmdAgregarRefaccion.PerformClick(), alAbrir:=Sub(f)
                                                                               ' The three pickers share one form type and are told
                                                                               ' apart by their window title. A title starting with
                                                                               ' Art gets the article, one starting with Alm gets
                                                                               ' the warehouse, and any other gets location L.
                                                                               If TypeOf f Is frmListaDePV Then
                                                                                   Elegir(f, If(f.Text.StartsWith("Art"), strArticulo, If(f.Text.StartsWith("Alm"), strAlmacen, "L")))
                                                                                   Return
                                                                               End If
                                                                               ' Any modal form other than a picker is taken to be
                                                                               ' the part dialog itself.
                                                                               Dim d As frmAgregarEditarRefaccionOS = f
                                                                               ' Article, then warehouse, then location are picked
                                                                               ' in this order. Each click opens a picker that the
                                                                               ' branch above answers.
                                                                               d.cmdClaveArticuloPV.PerformClick()
                                                                               d.cmdPVAlmacenes.PerformClick()
                                                                               d.cmdPVLocalizaciones.PerformClick()
                                                                               d.numCantidad.Value = intCantidad
                                                                               ' A zero decPrecio leaves the catalogue price that
                                                                               ' the article pick put in the dialog.
                                                                               If decPrecio <> 0 Then d.numPrecioUntario.Value = decPrecio
                                                                               ' The amount is set to quantity times unit price,
                                                                               ' for example 2 x 120 = 240, or 2 x 200 = 400 when
                                                                               ' the price is overridden.
                                                                               d.numImporte.Value = intCantidad * d.numPrecioUntario.Value
                                                                               d.cmdAceptar.PerformClick()
                                                                           End Sub)
    End Sub

    ''' <summary>
    ''' Builds one order with each kind of resource, then checks the totals, the grid, the saved
    ''' header and the stock.
    ''' </summary>
    <Fact>
    Public Sub OrdenConRefaccionesManoDeObraOtroGastoYMecanicoTotalizaYMueveExistencia()
        Conexion()
        Catalogo("ORDA")
        ' A vehicle with no real make or model is refused.
        NuevaOrden("ORDA", "R", "Datos incompletos, revisar").Dispose()
        Dim forma = NuevaOrden("ORDA")
        ' The order takes the client's 10% discount from the catalogue.
        Assert.Equal(10D, forma.numPctjeDescto.Value)
        ' 2 x 120 = 240 and 3 x 150 = 450. Stock in location L drops from 10 to 8 and to 7.
        Refaccion(forma, "ORDA1", 2)
        Refaccion(forma, "ORDA2", 3)
        ' The labour dialog is filled by hand rather than through a picker: 1 x 350.
        Responder(Sub() forma.cmdAgregarManoDeObra.PerformClick(), alAbrir:=Sub(f)
                                                                                 Dim d As frmAgregarEditarManoDeObraPOS = f
                                                                                 d.txtManoDeObraID.Text = "ORDA"
                                                                                 d.txtDescripcion.Text = "Cambio de aceite"
                                                                                 d.numCantidad.Value = 1
                                                                                 d.numCostoUnitario.Value = 350
                                                                                 d.cmdAceptar.PerformClick()
                                                                             End Sub)
        ' Other expenses: 1 x 50.
        Responder(Sub() forma.cmdAgregarOtrosGastos.PerformClick(), alAbrir:=Sub(f)
                                                                                  Dim d As frmAgregarEditarOtrosGtosPOS = f
                                                                                  d.txtDescripcion.Text = "Desecho de aceite"
                                                                                  d.numCantidad.Value = 1
                                                                                  d.numCostoUnitario.Value = 50
                                                                                  d.cmdAceptar.PerformClick()
                                                                              End Sub)
        ' The mechanic picker chooses mechanic ORDA, who then appears in the mechanics grid.
        Responder(Sub() forma.cmdAgregarMecanico.PerformClick(), alAbrir:=Sub(f) Elegir(f, "ORDA"))

        ' 240 + 450 parts, 350 labour, 50 other: 1090 less 10% is 981, plus 16% tax 156.96.
        Assert.Equal({"690.00", "350.00", "50.00", "1090.00", "109.00", "981.00", "156.96", "1137.96", "1137.96"},
                     {forma.lblTotalDeRefacciones.Text, forma.lblTotalManoDeObra.Text, forma.lblTotalDeOtrosGastos.Text, forma.lblSubtotalDeOrden.Text,
                      forma.lblImpDeDscto.Text, forma.lblSubTotCDescto.Text, forma.lblTotalDeImpuestos.Text, forma.lblTotalDeOrden.Text, forma.lblSaldoDeOrden.Text})
        ' Column 0 of the resource grid holds the resource type, listed in the order the resources
        ' were added.
        Assert.Equal({"Refacción", "Refacción", "Mano de Obra", "Otros Gastos"}, forma.dgvRecursos.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString))
        Assert.Equal("ORDA", forma.dgvMecanicos.Rows(0).Cells(0).Value)
        ' Stock left the warehouse when the parts were added, before any closing or invoicing.
        Assert.Equal({8D, 7D}, {ConsultarExistencia("ORDA", "L", "ORDA1"), ConsultarExistencia("ORDA", "L", "ORDA2")})
        ' The header in the database already holds the same total as the label, so adding
        ' resources saves the totals too.
        Assert.Equal(1137.96D, ObtenerDatosDeOrdenDeServicioHdr(forma.txtOrdenDeServicio.Text).TotalOrdenDeServicio)

        ' A lower discount saved on the order is taken by the totals.
        forma.numPctjeDescto.Value = 0
        ' The save recomputes the totals. With 0% the 1090 subtotal draws 1090 x 16% = 174.40 tax,
        ' for a total of 1264.40.
        Responder(Sub() forma.cmdGuardar.PerformClick())
        Assert.Equal({"0.00", "174.40", "1264.40"}, {forma.lblImpDeDscto.Text, forma.lblTotalDeImpuestos.Text, forma.lblTotalDeOrden.Text})

        ' A price edited in the dialog is kept when it closes.
        Refaccion(forma, "ORDA1", 2, 200)
        ' The part just added is the last row of the grid.
        Dim fila = forma.dgvRecursos.Rows(forma.dgvRecursos.RowCount - 1)
        ' Cells 8 and 9 are the unit price and the amount: 200 and 2 x 200 = 400.
        Assert.Equal({"200.00", "400.00"}, {fila.Cells(8).FormattedValue, fila.Cells(9).FormattedValue})
        forma.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the three parts of one line in two steps and checks stock, the row and the total
    ''' after each.
    ''' </summary>
    <Fact>
    Public Sub RefaccionDevueltaRegresaAlAlmacenYBajaElTotal()
        Conexion()
        Catalogo("ORDD")
        Dim forma = NuevaOrden("ORDD")
        ' 3 of 10 leave, so 7 remain.
        Refaccion(forma, "ORDD1", 3)
        Assert.Equal(7D, ConsultarExistencia("ORDD", "L", "ORDD1"))
        ' Returning 1 and then 2 gives back all 3 units.
        For Each intRegreso In {1, 2}
            ' The remove button acts on the current row, which is the only row here. It opens the
            ' return dialog, whose quantity decides how much goes back.
            Dim vistos = Responder(Sub() forma.cmdQuitarRecurso.PerformClick(), alAbrir:=Sub(f)
                                                                                              Dim d As frmQuitarRefaccionOS = f
                                                                                              d.numCantidadARegresar.Value = intRegreso
                                                                                              d.cmdAceptar.PerformClick()
                                                                                          End Sub)
            ' Single requires exactly one box per return. That box names the inventory entry
            ' created for the return.
            Assert.StartsWith("La refacción se regreso al Almacen con la Entrada de Inventarios número ", vistos.Single)
            ' After returning 1, the row keeps 2 units worth 240. 240 less 10% is 216, plus 16%
            ' tax of 34.56, gives 250.56.
            If intRegreso = 1 Then Assert.Equal({"2.00", "240.00", "250.56"}, {forma.dgvRecursos.Rows(0).Cells(3).FormattedValue, forma.dgvRecursos.Rows(0).Cells(9).FormattedValue, forma.lblTotalDeOrden.Text})
        Next
        ' Once all 3 are back, the stock returns to 10, the row is removed and the total falls to
        ' 0.
        Assert.Equal({10D, 0, "0.00"}, {ConsultarExistencia("ORDD", "L", "ORDD1"), forma.dgvRecursos.RowCount, forma.lblTotalDeOrden.Text})
        forma.Dispose()
    End Sub

    ''' <summary>
    ''' Checks the refusals for closing and cancelling, the follow-up date set on close, the lock on
    ''' a closed order, and the invoice made from it.
    ''' </summary>
    <Fact>
    Public Sub OrdenCerradaSeBloqueaYSuFacturaLlevaElTotalDeLaOrden()
        Conexion()
        Catalogo("ORDC")
        Dim forma = NuevaOrden("ORDC")
        ' Closing is refused while the order has no resources.
        Assert.Equal({"No se ha asignado ningun recurso a la Orden de Servicio, revisar"}, Responder(Sub() forma.cmdCerrarOrden.PerformClick()))
        Refaccion(forma, "ORDC1", 1)
        ' Cancelling is refused while parts are assigned. The box text is matched exactly,
        ' including its double space.
        Assert.Equal({"Para cancelar la Orden de Servicio, las refacciones asignadas se deben regresar  al Inventario"}, Responder(Sub() forma.cmdCancelarOrden.PerformClick()))
        Dim strOrden = forma.txtOrdenDeServicio.Text
        ' Follow-up uses period ORDC of 30 days, so closing sets the next service date to today
        ' plus 30.
        forma.chkSeguimientoCte.Checked = True
        forma.cboSigServicioEn.SelectedValue = "ORDC"
        forma.cboSecDeSeguimiento.SelectedValue = "NINGUNA"
        ' The close asks for a confirmation, which is answered Yes.
        Assert.Contains("La Orden de Servicio ha sido cerrada", Responder(Sub() forma.cmdCerrarOrden.PerformClick(), DialogResult.Yes))
        Assert.Equal({"Cerrada", Today.AddDays(30)}, {ObtenerDatosDeOrdenDeServicioHdr(strOrden).Status, ObtenerDatosDeOrdenDeServicioHdr(strOrden).FechaProxServicio})

        ' Opened as the module opens it; it reloads the order to show the invoice number.
        forma = New frmOrdenDeServicio With {.RegistroAConsultar = strOrden}
        ' These flags are filled inside the callback, because ShowDialog blocks until the invoice
        ' step ends.
        Dim blnBloqueada, blnFacturable As Boolean
        ' DialogResult.Yes answers the invoicing confirmation. The callback reads the form through
        ' forma, which is the same object it is handed.
        Dim vistos = Responder(Sub() forma.ShowDialog(), DialogResult.Yes, Sub(f)
                                                                           ' The order counts as locked only when save, add
                                                                           ' part, remove resource and close are all disabled.
                                                                           blnBloqueada = Not (forma.cmdGuardar.Enabled Or forma.cmdAgregarRefaccion.Enabled Or forma.cmdQuitarRecurso.Enabled Or forma.cmdCerrarOrden.Enabled)
                                                                           blnFacturable = forma.cmdFacturarOrden.Enabled
                                                                           forma.cmdFacturarOrden.PerformClick()
                                                                       End Sub)
        Assert.True(blnBloqueada And blnFacturable)
        Dim orden = ObtenerDatosDeOrdenDeServicioHdr(strOrden)
        Dim factura = modCxC.ObtenerDatosDeFacturaHdr(orden.FacturaID)
        ' The invoice points back to the order through VieneDeOS and belongs to the order's
        ' client.
        Assert.Equal({"Facturada", strOrden, "Registrada", "ORDC"}, {orden.Status, factura.VieneDeOS, factura.Status, factura.ClienteID})
        Assert.Contains("La Orden de Servicio ha sido facturada" & orden.FacturaID, vistos)
        ' One part at 120, less 10%, is 108. Tax of 16% is 17.28, for a total of 125.28. Nothing
        ' is paid yet, so the balance equals the total.
        Assert.Equal({125.28D, 125.28D, 108D, 17.28D}, {factura.Total, factura.Saldo, factura.SubTotalConDesc, factura.Impuesto})
        ' The invoice has one detail line, for the one part.
        Assert.Equal(1, LlenarDetalleDeGridFactura(orden.FacturaID).Rows.Count)
        ' The part left stock with the order, not again with the invoice.
        Assert.Equal(9D, ConsultarExistencia("ORDC", "L", "ORDC1"))
    End Sub

    <Fact>
    Public Sub ImpresionMuestraLasPartidasDeLaOrdenEnElVisor()
        Conexion()
        Catalogo("ORDI")
        Dim forma = NuevaOrden("ORDI")
        Refaccion(forma, "ORDI1", 1)
        Refaccion(forma, "ORDI2", 2)
        ' Both print types are run: reception first, then delivery.
        For Each blnRecepcion In {True, False}
            Dim filas As DataTable = Nothing
            ' The print type dialog opens first. Its accept button then opens the report viewer,
            ' which the Else branch reads and closes.
            Responder(Sub() forma.cmdImprimirOrden.PerformClick(), alAbrir:=Sub(f)
                                                                                If TypeOf f Is frmTipoImpresionOrdenServicio Then
                                                                                    ' Both radio buttons are set, so neither choice
                                                                                    ' carries over from the previous pass of the loop.
                                                                                    CType(f, frmTipoImpresionOrdenServicio).radOrdenEntrega.Checked = Not blnRecepcion
                                                                                    CType(f, frmTipoImpresionOrdenServicio).radOrdenRecepcion.Checked = blnRecepcion
                                                                                    CType(f, frmTipoImpresionOrdenServicio).cmdAceptar.PerformClick()
                                                                                Else
                                                                                    ' The viewer's grid holds the report's rows as its
                                                                                    ' DataSource.
                                                                                    filas = CType(f, frmVisorDeReportes).CrystalReportViewer1.Controls.OfType(Of DataGridView).Single.DataSource
                                                                                    f.Close()
                                                                                End If
                                                                            End Sub)
            ' Distinct must leave only this order's ID, so no other order's lines reach the
            ' report.
            Assert.Equal({forma.txtOrdenDeServicio.Text}, filas.Rows.Cast(Of DataRow).Select(Function(r) r("OrdenDeServicioID").ToString).Distinct)
            ' The lines are sorted so the check does not depend on the report's row order.
            Assert.Equal({"ORDI1", "ORDI2"}, filas.Rows.Cast(Of DataRow).Select(Function(r) r("CveDeRecurso").ToString).OrderBy(Function(s) s))
        Next
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub ImagenSeCopiaSeRegistraYSeVeEnElVisor()
        Conexion()
        Catalogo("ORDG")
        Dim forma = NuevaOrden("ORDG")
        ' The folder the order copies images into (under Mono, beside the current directory).
        IO.Directory.CreateDirectory("C:/Users/Public/ImagenesCSM/Ordenes")
        ' The image is written to the temp folder, so the order must copy it into its own folder.
        Dim strArchivo = IO.Path.Combine(IO.Path.GetTempPath, "golpe.png")
        ' The bitmap is disposed once it is saved, before the dialog reads the file.
        Using imagen As New Drawing.Bitmap(20, 10)
            imagen.Save(strArchivo, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' The image dialog gets its title and the path of the file to copy.
        Responder(Sub() forma.cmdAgregarImagen.PerformClick(), alAbrir:=Sub(f)
                                                                             Dim d As frmAgregarImagen = f
                                                                             d.txtTituloDeImagen.Text = "Golpe en puerta"
                                                                             d.txtRutaArchivoDeImagen.Text = strArchivo
                                                                             d.cmdAceptar.PerformClick()
                                                                         End Sub)
        ' The stored file name is the order ID plus _1 and the source's extension. The title is in
        ' the next cell.
        Assert.Equal({forma.txtOrdenDeServicio.Text & "_1.png", "Golpe en puerta"}, {forma.dgvImagenes.Rows(0).Cells(1).Value, forma.dgvImagenes.Rows(0).Cells(2).Value})
        Dim tamano As Drawing.Size
        ' The current cell selects which image the viewer opens.
        forma.dgvImagenes.CurrentCell = forma.dgvImagenes.Rows(0).Cells(1)
        ' No message box may appear. The viewer is a form, handled in the callback.
        Assert.Empty(Responder(Sub() forma.cmdVerImagenTamanoReal.PerformClick(), alAbrir:=Sub(f)
                                                                                   tamano = CType(f, frmVisorDeImagenes).picImagen.Image.Size
                                                                                   f.Close()
                                                                               End Sub))
        ' A 20 x 10 size shows that the viewer loaded the copied file itself.
        Assert.Equal(New Drawing.Size(20, 10), tamano)
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub ServicioGuardadoComoPlantillaSeAplicaAOtraOrden()
        Conexion()
        Catalogo("ORDP")
        Dim forma = NuevaOrden("ORDP")
        Refaccion(forma, "ORDP1", 2)
        ' The template name is taken from this box when the order is saved as a template.
        forma.txtNombrePlantilla.Text = "Plantilla ORDP"
        ' Other boxes may come before it. The template number is in the last one.
        Dim vistos = Responder(Sub() forma.cmdGuardarServComoPlantilla.PerformClick())
        Dim strPlantilla = forma.txtPlantillaID.Text
        Assert.Equal("La Orden de Servicio ha sido guardada con el No. de Plantilla " & strPlantilla, vistos.Last)
        Dim plantilla = ObtenerDatosDePlantillaOSHdr(strPlantilla)
        ' Model ORDP and year 2015 come from the order's vehicle. The description comes from the
        ' order.
        Assert.Equal({"Plantilla ORDP", "Cambio de aceite", "ORDP", "2015"}, {plantilla.Nombre, plantilla.Descripcion, plantilla.ModeloID, plantilla.Anio})
        ' Single requires exactly one detail line: the part, with its quantity of 2.
        Assert.Equal("ORDP1", plantilla.ListaDetallePlantilla.Single.ClaveRecurso)
        Assert.Equal(2D, plantilla.ListaDetallePlantilla.Single.CantidadRequerida)
        forma.Dispose()

        ' Vehicle Q has the same make, model and year as P, so the same template is offered for
        ' it.
        forma = NuevaOrden("ORDP", "Q")
        ' The description is cleared so that the check below shows the template filling it in.
        forma.txtDescripcionDeServicio.Text = ""
        Responder(Sub() forma.cmdPVPlantillas.PerformClick(), alAbrir:=Sub(f) Elegir(f, strPlantilla))
        ' Applying the template fills the description and the name, and lists the template's
        ' resources in their own grid, not in the resource grid.
        Assert.Equal({"Cambio de aceite", "Plantilla ORDP", "ORDP1"}, {forma.txtDescripcionDeServicio.Text, forma.txtNombrePlantilla.Text, forma.dgvRecursosInidcadosEnPlantilla.Rows(0).Cells(1).Value})
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' The saved header keeps the template ID.
        Assert.Equal(strPlantilla, ObtenerDatosDeOrdenDeServicioHdr(forma.txtOrdenDeServicio.Text).PlantillaOSID)
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub ListaDelModuloFiltraPorPlacasYFechaYAbreLaOrden()
        Conexion()
        Catalogo("ORDL")
        Dim forma = NuevaOrden("ORDL")
        Dim strOrden = forma.txtOrdenDeServicio.Text
        forma.Dispose()
        ' The module is a user control, so it is hosted on a plain form in order to be shown.
        Dim marco As New Form
        Dim modulo As New uctlOrdenesDeServicio
        marco.Controls.Add(modulo)
        marco.Show()
        ' Every filter box is set, which leaves plates ORDLP as the one condition that separates
        ' this order.
        modulo.cboStatusDeOrdenes.Text = "Todas"
        modulo.cboFiltrarPor.Text = "Filtrar"
        modulo.cboConceptoDeFiltro.Text = "Placas"
        modulo.txtValorABuscar.Text = "ORDLP"
        ' Exactly one row matches, and column 0 is the order ID.
        Assert.Equal({strOrden}, modulo.dgvOrdenesDeServicio.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString))

        Dim strAbierta As String = ""
        ' The order opens in its own modal form. Its ID is read and the form is closed.
        Responder(Sub() modulo.cmdVerORdenSeleccionada.PerformClick(), alAbrir:=Sub(f)
                                                                                     strAbierta = CType(f, frmOrdenDeServicio).txtOrdenDeServicio.Text
                                                                                     f.Close()
                                                                                 End Sub)
        Assert.Equal(strOrden, strAbierta)

        ' Orders entered today fall outside a range that starts tomorrow.
        Responder(Sub() modulo.cmdDeFecha.PerformClick(), alAbrir:=Sub(f)
                                                                       ' The start date is set to tomorrow, so any order
                                                                       ' entered today falls outside the range.
                                                                       CType(f, frmFecha).MonthCalendar1.SetDate(Today.AddDays(1))
                                                                       CType(f, frmFecha).cmdAceptar.PerformClick()
                                                                   End Sub)
        ' The chosen date is shown in the system's short date format.
        Assert.Equal(Today.AddDays(1).ToShortDateString, modulo.txtDeFecha.Text)
        Assert.Equal(0, modulo.dgvOrdenesDeServicio.RowCount)
        marco.Dispose()
    End Sub

End Class
