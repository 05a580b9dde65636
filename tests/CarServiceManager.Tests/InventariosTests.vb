''' <summary>
''' Inventory lots through their screens: entries, exits and transfers, the line dialogs and look-up
''' lists they open, and the stock in ExistenciasDeInventarios read by modInventarios. Boxes and
''' dialogs are answered from a timer on the UI thread (Responder).
''' </summary>
Public Class InventariosTests

    ''' <summary>
    ''' Articles c1 (cost 10) and c2 (cost 20), warehouses cA and cB with location L, and stock of c1
    ''' in cA/L.
    ''' </summary>
    Private Shared Sub Catalogo(c As String, dblExistencia As Decimal)
        ' Cleans out and rebuilds the fixture for one prefix. Like with Concat(@c, '_') matches
        ' the prefix plus exactly one character, so "INVE" removes INVE1, INVE2, INVEA and INVEB
        ' but no longer ids. Stock and article rows go before the articles, and locations before
        ' their warehouses, so each run starts from the same state.
        Dim objSql = Conexion()
        objSql.ConectarBD()
        ' One parameter object is reused by every statement in the loop, since each one needs only
        ' the prefix.
        Dim p As New MySqlParameter("@c", c)
        For Each strSql In {"Delete From ExistenciasDeInventarios Where ArticuloID Like Concat(@c, '_')",
                            "Delete From Articulos Where ArticuloID Like Concat(@c, '_')",
                            "Delete From Localizaciones Where AlmacenID Like Concat(@c, '_')",
                            "Delete From Almacenes Where AlmacenID Like Concat(@c, '_')",
                            "Insert Into Almacenes (AlmacenID, Nombre, Status, SetupID) Values (Concat(@c, 'A'), 'Origen', 'Activo', 'CSM'), (Concat(@c, 'B'), 'Destino', 'Activo', 'CSM')",
                            "Insert Into Localizaciones (AlmacenID, LocalizacionID, Descripcion) Values (Concat(@c, 'A'), 'L', 'Estante'), (Concat(@c, 'B'), 'L', 'Anaquel')",
                            "Insert Into Articulos (ArticuloID, Descripcion, CategoriaID, UnidadDeMedidaID, AlmacenDefault, LocalizacionDefault, CodigoDeBarras, CodigoDeFabrica, Costo, AplicarPctjeUtil, PctjeDeUtilidad, Precio, Minimo, Maximo, Status, SetupID) Select Concat(@c, n), Concat('Articulo ', n), 'REF', 'PZA', Concat(@c, 'A'), 'L', '', '', 10 * n, 'False', 0, 30 * n, 0, 100, 'Activo', 'CSM' From (Select 1 as n Union Select 2) x"}
            ' Each statement runs as its own call, in array order, so the deletes finish before
            ' the inserts that reuse the same ids.
            objSql.AgregarModifElimDatos(strSql, New List(Of MySqlParameter) From {p})
        Next
        objSql.CerrarBD()
        ' The stock row is written by the shared helper after the connection is closed, so both
        ' setup and later changes go through the same statement.
        FijarExistencia(c, dblExistencia)
    End Sub

    ''' <summary>
    ''' Stock of c1 in cA/L, as another lot or a service order would leave it.
    ''' </summary>
    Private Shared Sub FijarExistencia(c As String, dblExistencia As Decimal)
        Dim objSql = Conexion()
        objSql.ConectarBD()
        ' Replace Into writes an absolute count instead of adding to it. The later checks rely on
        ' this: after setting 4 over a previous 5, stock reads back as 4.
        objSql.AgregarModifElimDatos("Replace Into ExistenciasDeInventarios (ArticuloID, AlmacenID, LocalizacionID, Existencia) Values (Concat(@c, '1'), Concat(@c, 'A'), 'L', @e)", New List(Of MySqlParameter) From {New MySqlParameter("@c", c), New MySqlParameter("@e", dblExistencia)})
        objSql.CerrarBD()
    End Sub

    ''' <summary>
    ''' Fills the entry-line dialog that the Add or Modify button opened, then accepts it. The f
    ''' argument is the form that Responder hands over.
    ''' </summary>
    Private Shared Sub LineaDeEntrada(f As Form, strArticulo As String, dblCantidad As Decimal, dblCosto As Decimal)
        Dim d As frmAgregarEditarEntradaDeInv = f
        d.txtReferencia.Text = "FAC1"
        d.txtArticuloID.Text = strArticulo
        d.txtUnidadDeMedida.Text = "PZA"
        ' The warehouse is built from the article id, so the id must have a four-character prefix:
        ' "INVE1" gives "INVEA".
        d.txtAlmacen.Text = strArticulo.Substring(0, 4) & "A"
        d.txtLocalizacion.Text = "L"
        d.numCantidad.Value = dblCantidad
        d.numCostoUnitario.Value = dblCosto
        d.cmdAceptar.PerformClick()
    End Sub

    <Fact>
    Public Sub EntradaDeDosArticulosSeGuardaSeEditaYAlAplicarseSubenExistenciaYCosto()
        ' Called before the screen is built, as in every test here.
        Conexion()
        ' The session user is set before the form is created; the permission check on the next
        ' lines reads it.
        strUsuarioDeSesion = "ADMIN"
        ' Starts both articles at zero stock, so the applied quantities are the whole stock.
        Catalogo("INVE", 0)
        Dim forma As New frmEntradasDeInventario
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        ' Responder clicks the button and passes each form that opens to alAbrir; here that form
        ' is the line dialog.
        Responder(Sub() forma.cmdAgregarArticulo.PerformClick(), alAbrir:=Sub(f) LineaDeEntrada(f, "INVE1", 4, 12))
        Responder(Sub() forma.cmdAgregarArticulo.PerformClick(), alAbrir:=Sub(f) LineaDeEntrada(f, "INVE2", 6, 25))
        ' Totals come from the two lines: quantity 4 + 6 = 10, amount 4 × 12 + 6 × 25 = 48 + 150 =
        ' 198.
        Assert.Equal({10D, 198D}, {forma.numCantidadTotal.Value, forma.numImporteTotal.Value})
        ' Responder returns the text of each box shown, in order; a save shows one confirmation.
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        ' The lot number only exists once the lot is saved, so it is read here.
        Dim strLote = forma.txtNoDeLote.Text
        ' A line that can't be stored (a reference longer than its column) leaves the stored lines.
        Dim dtLineas = ObtenerDetalleDeTransaccion(strLote)
        dtLineas.Rows(1)("Referencia") = New String("X"c, 60)
        GrabarDatosDetalleTransaccion(dtLineas, strLote)
        ' The lines are read back from the database, not from the grid, so this checks what is
        ' stored.
        Assert.Equal({"FAC1", "FAC1"}, ObtenerDetalleDeTransaccion(strLote).Rows.Cast(Of DataRow).Select(Function(r) r("Referencia").ToString))

        ' Reloaded from the lot list, the second line is edited and saved again.
        forma.cmdNuevo.PerformClick()
        ' The lot is chosen from the look-up list rather than typed in. A saved lot that has not
        ' been applied reloads with status Retenido.
        Responder(Sub() forma.cmdPVNoDeLote.PerformClick(), alAbrir:=Sub(f) Elegir(f, strLote))
        Assert.Equal({strLote, "Retenido"}, {forma.txtNoDeLote.Text, forma.cboStatus.Text})
        ' Modify acts on the current row, so row 1 selects the INVE2 line.
        forma.dgvDetalleDeTrans.CurrentCell = forma.dgvDetalleDeTrans.Rows(1).Cells(0)
        Responder(Sub() forma.cmdModificarArticulo.PerformClick(), alAbrir:=Sub(f)
                                                                                 Dim d As frmAgregarEditarEntradaDeInv = f
                                                                                 ' Quantity 6 becomes 8; only this field changes, so
                                                                                 ' cost stays 25.
                                                                                 d.numCantidad.Value = 8
                                                                                 d.cmdAceptar.PerformClick()
                                                                             End Sub)
        ' Saving again stores the edited line before Aplicar runs.
        Responder(Sub() forma.cmdGuardar.PerformClick())

        ' Aplicar first asks whether to copy entry costs to the articles. Yes answers that box,
        ' and the second text confirms the apply. The strings must match the screen exactly.
        Assert.Equal({"¿Actualizar Costo de Entrada como Costo Actual de Articulos?", "La entrada de Inventarios se a aplicado correctamente"},
                     Responder(Sub() forma.cmdAplicar.PerformClick(), DialogResult.Yes))
        ' Stock rises by the saved quantities: 0 + 4 and 0 + 8, the edited value, not 6.
        Assert.Equal({4.0, 8.0}, {ExistenciaArticulos("INVEA", "L", "INVE1"), ExistenciaArticulos("INVEA", "L", "INVE2")})
        ' With Yes, each article's cost becomes its entry cost: 10 becomes 12 and 20 becomes 25.
        Assert.Equal({12.0, 25.0}, {CostoUnitarioDeArticulo("INVE1"), CostoUnitarioDeArticulo("INVE2")})
        Assert.Equal("Aplicado", forma.cboStatus.Text)
        ' Or over the flags is true if any button stays enabled, so all four must be disabled once
        ' applied.
        Assert.False(forma.cmdAplicar.Enabled Or forma.cmdGuardar.Enabled Or forma.cmdAgregarArticulo.Enabled Or forma.cmdModificarArticulo.Enabled)

        ' Applied once only, also when a service order applies the lot again.
        Responder(Sub() AplicarEntradaDeInventario(strLote))
        ' Still 4, not 8: applying an applied lot does not add the stock a second time.
        Assert.Equal(4.0, ExistenciaArticulos("INVEA", "L", "INVE1"))

        ' A saved lot whose line is edited and applied without Guardar: Aplicar saves it first, so
        ' stock and cost both follow the screen.
        forma.cmdNuevo.PerformClick()
        ' A new lot with INVE1 × 2 at 12, saved once before editing.
        Responder(Sub() forma.cmdAgregarArticulo.PerformClick(), alAbrir:=Sub(f) LineaDeEntrada(f, "INVE1", 2, 12))
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' Row 0 is the only line of this lot.
        forma.dgvDetalleDeTrans.CurrentCell = forma.dgvDetalleDeTrans.Rows(0).Cells(0)
        ' The edit to 5 at 14 is left unsaved so that Aplicar has to store it.
        Responder(Sub() forma.cmdModificarArticulo.PerformClick(), alAbrir:=Sub(f)
                                                                                 Dim d As frmAgregarEditarEntradaDeInv = f
                                                                                 d.numCantidad.Value = 5
                                                                                 d.numCostoUnitario.Value = 14
                                                                                 d.cmdAceptar.PerformClick()
                                                                             End Sub)
        ' The message order shows the question first, then the save, then the apply.
        Assert.Equal({"¿Actualizar Costo de Entrada como Costo Actual de Articulos?", "Los datos han sido guardados", "La entrada de Inventarios se a aplicado correctamente"},
                     Responder(Sub() forma.cmdAplicar.PerformClick(), DialogResult.Yes))
        ' The stock 4 from the first lot plus 5 gives 9, not 4 + 2 = 6. The cost follows the
        ' edited 14.
        Assert.Equal({9.0, 14.0}, {ExistenciaArticulos("INVEA", "L", "INVE1"), CostoUnitarioDeArticulo("INVE1")})
        ' Disposes the form so it does not stay open after the test.
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub EntradaAplicadaSinActualizarCostoConservaElCosto()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        ' Starts with 2 units of INVC1 at the catalog cost of 10.
        Catalogo("INVC", 2)
        Dim forma As New frmEntradasDeInventario
        forma.Show()
        Responder(Sub() forma.cmdAgregarArticulo.PerformClick(), alAbrir:=Sub(f) LineaDeEntrada(f, "INVC1", 3, 15))
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' Answering No to the cost question still applies the lot.
        Responder(Sub() forma.cmdAplicar.PerformClick(), DialogResult.No)
        ' 2 + 3 = 5.
        Assert.Equal(5.0, ExistenciaArticulos("INVCA", "L", "INVC1"))
        ' The catalog cost of 10 is kept, not the entry cost of 15.
        Assert.Equal(10.0, CostoUnitarioDeArticulo("INVC1"))
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub SalidaSeRechazaVaciaOSinExistenciaYAlAplicarseBajaLaExistencia()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        Catalogo("INVS", 5)
        Dim forma As New frmSalidasDeInventario
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        ' Saving a lot with no lines is refused with a single box.
        Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdGuardar.PerformClick()))

        ' Article, warehouse and location come from the lists; the last two list places with stock.
        Dim dblExistenciaVista As Decimal
        ' The handler receives every form that opens: the line dialog and each look-up list it
        ' opens in turn. The lists are told apart by their title prefix.
        Responder(Sub() forma.cmdAgregarArticulo.PerformClick(), alAbrir:=Sub(f)
                                                                               If TypeOf f Is frmListaDePV Then
                                                                                   ' A title starting with "Art" gets the article,
                                                                                   ' "Alm" gets the warehouse, and any other title gets
                                                                                   ' location L.
                                                                                   Elegir(f, If(f.Text.StartsWith("Art"), "INVS1", If(f.Text.StartsWith("Alm"), "INVSA", "L")))
                                                                                   Return
                                                                               End If
                                                                               Dim d As frmAgregarEditarSalidaDeInv = f
                                                                               d.txtReferencia.Text = "VALE1"
                                                                               d.cmdPVArticulos.PerformClick()
                                                                               d.cmdPVAlmacenes.PerformClick()
                                                                               d.cmdPVLocalizaciones.PerformClick()
                                                                               ' The available stock shown after the location is
                                                                               ' picked is kept for the assert below.
                                                                               dblExistenciaVista = d.numExistencia.Value
                                                                               ' Takes all 5 units shown, so a later drop in stock
                                                                               ' makes the exit too large.
                                                                               d.numCantidad.Value = 5
                                                                               d.numCostoUnitario.Value = 10
                                                                               d.cmdAceptar.PerformClick()
                                                                           End Sub)
        Assert.Equal(5D, dblExistenciaVista)
        ' The warehouse picked from the list reaches the lot's grid.
        Assert.Equal("INVSA", forma.dgvDetalleDeTrans.Rows(0).Cells("AlmacenID").Value)
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' Stock drops to 4 after the save, below the 5 the lot withdraws.
        FijarExistencia("INVS", 4)
        Assert.Equal({"La cantidad existente en inventarios para el artículo INVS1 en el almacen INVSA y la localización L ya es menor a la cantidad a retirar indicada en el lote, revisar "},
                     Responder(Sub() forma.cmdAplicar.PerformClick()))
        ' A refused apply leaves stock at 4 and the lot Retenido. The expected array mixes a
        ' Double and a String as Object values.
        Assert.Equal({4.0, "Retenido"}, {ExistenciaArticulos("INVSA", "L", "INVS1"), forma.cboStatus.Text})

        ' With 6 in stock the apply goes through.
        FijarExistencia("INVS", 6)
        Assert.Equal({"La Salida de Inventario ha sido aplciada"}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        ' 6 − 5 = 1.
        Assert.Equal({1.0, "Aplicado"}, {ExistenciaArticulos("INVSA", "L", "INVS1"), forma.cboStatus.Text})

        ' Called directly, without a box handler; stock stays 1, so an applied exit is not
        ' withdrawn twice.
        AplicarSalidaDeInventario(forma.txtNoDeLote.Text)
        Assert.Equal(1.0, ExistenciaArticulos("INVSA", "L", "INVS1"))

        ' Once the box is cleared, an unknown number leaves it empty, not on the lot shown before.
        forma.txtNoDeLote.Text = ""
        ' Evento raises the box's validation handling with an empty value, clearing the lot shown.
        Evento(forma.txtNoDeLote, "OnValidated")
        forma.txtNoDeLote.Text = "NOEXISTE"
        ' An unknown number shows one box.
        Assert.Equal({"Lote de Entrada no existe"}, Responder(Sub() Evento(forma.txtNoDeLote, "OnValidated")))
        ' The box is emptied rather than refilled with the earlier lot.
        Assert.Equal("", forma.txtNoDeLote.Text)
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub TransferenciaMueveLaExistenciaDelOrigenAlDestinoSiAlcanza()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        ' Source INVTA/L starts with 7 units of INVT1; destination INVTB has no stock row.
        Catalogo("INVT", 7)
        Dim forma As New frmTransferDeInventario
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        ' Source and destination warehouses are chosen from look-up lists; the labels then show
        ' their names from the catalog.
        Responder(Sub() forma.cmdPVDeAlmacen.PerformClick(), alAbrir:=Sub(f) Elegir(f, "INVTA"))
        Responder(Sub() forma.cmdPVAAlmacen.PerformClick(), alAbrir:=Sub(f) Elegir(f, "INVTB"))
        Assert.Equal({"Origen", "Destino"}, {forma.lblNombreDeAlmacen.Text, forma.lblNombreAAlmacen.Text})

        ' The article comes from the list of stock at the source location.
        Dim dblExistenciaVista As Decimal
        ' The only list opened here is the article list, so any list form gets INVT1.
        Responder(Sub() forma.cmdAgregarArticulo.PerformClick(), alAbrir:=Sub(f)
                                                                               If TypeOf f Is frmListaDePV Then
                                                                                   Elegir(f, "INVT1")
                                                                                   Return
                                                                               End If
                                                                               Dim d As frmAgregarEditarTransferDeInventario = f
                                                                               d.txtReferencia.Text = "TRAS1"
                                                                               ' The source location is set before the article list
                                                                               ' opens, since that list shows stock at the source
                                                                               ' location.
                                                                               d.txtDeLocalizacion.Text = "L"
                                                                               d.cmdPVArticulos.PerformClick()
                                                                               ' The source stock shown after picking the article,
                                                                               ' 7.
                                                                               dblExistenciaVista = d.numExistencia.Value
                                                                               d.txtALocalizacion.Text = "L"
                                                                               ' Moves 3 of the 7 units.
                                                                               d.numCantidad.Value = 3
                                                                               d.cmdAceptar.PerformClick()
                                                                           End Sub)
        Assert.Equal(7D, dblExistenciaVista)
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' Stock drops to 2 after the save, below the 3 to move.
        FijarExistencia("INVT", 2)
        ' Single requires exactly one box; only the start of its text is checked.
        Assert.StartsWith("La cantidad existente en inventarios para el artículo INVT1 en el almacen INVTA", Responder(Sub() forma.cmdAplicar.PerformClick()).Single)
        ' A refused transfer changes neither side: source stays 2, destination 0.
        Assert.Equal({2.0, 0.0}, {ExistenciaArticulos("INVTA", "L", "INVT1"), ExistenciaArticulos("INVTB", "L", "INVT1")})

        ' Stock is back to 7, enough for the move.
        FijarExistencia("INVT", 7)
        Assert.Equal({"La Transferencia de Inventarios se a aplicado correctamente"}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        ' Source 7 − 3 = 4, destination 0 + 3 = 3.
        Assert.Equal({4.0, 3.0}, {ExistenciaArticulos("INVTA", "L", "INVT1"), ExistenciaArticulos("INVTB", "L", "INVT1")})
        ' The lot shows its own lines only, not the step-two rows the apply wrote.
        Assert.Equal({"Aplicado", "1"}, {forma.cboStatus.Text, forma.dgvDetalleDeTrans.RowCount.ToString})
        ' Disposes the form so it does not stay open after the test.
        forma.Dispose()
    End Sub

End Class
