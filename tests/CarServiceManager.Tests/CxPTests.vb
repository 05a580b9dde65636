''' <summary>
''' Payables through their screens: supplier invoices (frmPasivos), payments and advances applied to
''' them (frmPagosAProveedores), advances (frmRegistrarAnticiposProveedores), other expenses
''' (frmRegOtrosEgresos) and the module's list (uctlCuentasPorPagar). Boxes and dialogs are
''' answered from a timer on the UI thread (Responder).
''' </summary>
Public Class CxPTests

    ''' <summary>
    ''' Supplier p (5% discount, 30 days of credit) without earlier documents, and article p1 (cost
    ''' 80) with its warehouse pA, location L and no stock.
    ''' </summary>
    Private Shared Sub Proveedor(p As String)
        ' Called once with its result dropped before the session user is set; the connection
        ' object used below comes from the second call.
        Conexion()
        ' Every screen in these tests checks its permission against this session user, and each
        ' test asserts blnTienePermiso is True for it.
        strUsuarioDeSesion = "ADMIN"
        Dim objSql = Conexion()
        objSql.ConectarBD()
        ' One parameter object serves every statement, and each statement gets it in a list of its
        ' own.
        Dim parametro As New MySqlParameter("@p", p)
        ' Deletes run child rows first (detail before header, stock before article, location
        ' before warehouse), so a rerun with the same code starts from the same empty state;
        ' inserts then run parent first. The article id is p & "1" and the warehouse p & "A", so
        ' "CXPF" gives CXPF1 in CXPFA. The 5 and 30 among the supplier's positional values are
        ' what the first test reads back as discount and credit days.
        For Each strSql In {"Delete D From AplicPagosProvDet D Inner Join AplicPagosProvHdr H On D.AplDePagoID = H.AplDePagoID Where H.ProveedorID = @p",
                            "Delete From AplicPagosProvHdr Where ProveedorID = @p",
                            "Delete D From PasivosDet D Inner Join PasivosHdr H On D.NoPasivo = H.NoPasivo Where H.ProveedorID = @p",
                            "Delete From PasivosHdr Where ProveedorID = @p",
                            "Delete From AnticiposDeProv Where ProveedorID = @p",
                            "Delete From OtrosEgresos Where ProveedorID = @p",
                            "Delete From Proveedores Where ProveedorID = @p",
                            "Delete From ExistenciasDeInventarios Where ArticuloID = Concat(@p, '1')",
                            "Delete From Articulos Where ArticuloID = Concat(@p, '1')",
                            "Delete From Localizaciones Where AlmacenID = Concat(@p, 'A')",
                            "Delete From Almacenes Where AlmacenID = Concat(@p, 'A')",
                            "Insert Into Proveedores Values (@p, Concat('Proveedor ', @p), '', '', 'Activo', '', '', '', '', '', '', '', '', '', 5, 30, 0, 0, '')",
                            "Insert Into Almacenes (AlmacenID, Nombre, Status, SetupID) Values (Concat(@p, 'A'), 'General', 'Activo', 'CSM')",
                            "Insert Into Localizaciones (AlmacenID, LocalizacionID, Descripcion) Values (Concat(@p, 'A'), 'L', 'Estante')",
                            "Insert Into Articulos (ArticuloID, Descripcion, CategoriaID, UnidadDeMedidaID, AlmacenDefault, LocalizacionDefault, CodigoDeBarras, CodigoDeFabrica, Costo, AplicarPctjeUtil, PctjeDeUtilidad, Precio, Minimo, Maximo, Status, SetupID) Values (Concat(@p, '1'), 'Filtro', 'REF', 'PZA', Concat(@p, 'A'), 'L', '', '', 80, 'False', 0, 100, 0, 100, 'Activo', 'CSM')"}
            ' Each statement runs on its own through the same open connection.
            objSql.AgregarModifElimDatos(strSql, New List(Of MySqlParameter) From {parametro})
        Next
        ' Closed only after the last insert, so the helper leaves no connection open.
        objSql.CerrarBD()
    End Sub

    ''' <summary>
    ''' A registered invoice of supplier p for decTotal, without lines, made by modCxP.
    ''' </summary>
    Private Shared Function Pasivo(p As String, decTotal As Decimal) As String
        ' The number comes from modCxP's own sequence. Every amount equals decTotal and Saldo
        ' starts at the full total, so a payment test sees the whole invoice open. With no lines,
        ' registering it moves no stock.
        Dim objPasivo As New clsPasivo With {.NoPAsivo = modCxP.SigNumDeLoteDePasivo(), .ProveedorID = p, .FechaPasivo = Today, .FechaVencimiento = Today.AddDays(30),
                                             .Referencia = "F" & p, .SubTotal = decTotal, .SubTotalConDesc = decTotal, .Total = decTotal, .Saldo = decTotal, .Status = "En Captura"}
        ' The header must be stored before registering, because registration is called with the
        ' number alone.
        modCxP.AgregarPasivoHdr(objPasivo)
        ' Registration moves the status from "En Captura", which the payment screens need before
        ' they accept the invoice.
        modCxP.AplicarPasivoAProveedor(objPasivo.NoPAsivo)
        Return objPasivo.NoPAsivo
    End Function

    ''' <summary>
    ''' Adds to the payment screen a line paying decImporte of strPasivo, chosen from the dialog's list.
    ''' </summary>
    Private Shared Sub PagarFactura(forma As frmPagosAProveedores, strPasivo As String, decImporte As Decimal)
        ' The click opens the payment dialog, whose own button then opens the invoice list
        ' modally. alAbrir is therefore called twice, once for each form. The list branch picks
        ' strPasivo and returns. The dialog branch resumes once the list has closed, then sets the
        ' amount and accepts.
        Responder(Sub() forma.cmdAgregarPagoAFactura.PerformClick(), alAbrir:=Sub(f)
                                                                                  If TypeOf f Is frmListaDePV Then
                                                                                      Elegir(f, strPasivo)
                                                                                      Return
                                                                                  End If
                                                                                  Dim d As frmAgregarEditarPagoFactProv = f
                                                                                  d.cmdNoDeFacturaPV.PerformClick()
                                                                                  d.numImporteAAplicar.Value = decImporte
                                                                                  d.cmdAceptar.PerformClick()
                                                                              End Sub)
    End Sub

    <Fact>
    Public Sub FacturaDeProveedorTomaSusCondicionesSeGuardaYAlRegistrarseAbreSaldoYEntraAlInventario()
        ' Supplier CXPF carries 5% discount and 30 credit days, and the screen should copy both
        ' in.
        Proveedor("CXPF")
        Dim forma As New frmPasivos
        ' True because Proveedor set the session user to ADMIN.
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        ' As a click does, the button takes the focus from the number (whose validation clears a
        ' blank screen) before the list opens.
        forma.cmdPVProveedores.Focus()
        ' Choosing the supplier fills discount and credit days from its stored row.
        Responder(Sub() forma.cmdPVProveedores.PerformClick(), alAbrir:=Sub(f) Elegir(f, "CXPF"))
        Assert.Equal({30D, 5D}, {forma.numDiasDeCredito.Value, forma.numDesc.Value})
        ' The due date is the document date plus the supplier's 30 credit days.
        Assert.Equal(forma.dtpFecha.Value.Date.AddDays(30), forma.dtpVencimiento.Value.Date)
        forma.txtReferencia.Text = "FAC1"

        ' An article line that comes into stock and a line of free text.
        Responder(Sub() forma.cmdAgregarPartida.PerformClick(), alAbrir:=Sub(f)
                                                                              ' The first line names the article and its warehouse
                                                                              ' and location, so registering must add its quantity
                                                                              ' to stock: 6 at 100 is 600.
                                                                              Dim d As frmAgregarEditarPartidaPasivo = f
                                                                              d.txtArticuloID.Text = "CXPF1"
                                                                              d.txtDescripcion.Text = "Filtro"
                                                                              d.txtUnidadDeMedida.Text = "PZA"
                                                                              d.txtAlmacen.Text = "CXPFA"
                                                                              d.txtLocalizacion.Text = "L"
                                                                              d.numCantidad.Value = 6
                                                                              d.numPrecioU.Value = 100
                                                                              d.cmdAceptar.PerformClick()
                                                                          End Sub)
        ' A line with no article id, used twice in this test: 1 at 400. With the article line, the
        ' subtotal is 600 + 400 = 1000.
        Dim flete As Action(Of Form) = Sub(f)
                                           Dim d As frmAgregarEditarPartidaPasivo = f
                                           d.txtDescripcion.Text = "Flete"
                                           d.numCantidad.Value = 1
                                           d.numPrecioU.Value = 400
                                           d.cmdAceptar.PerformClick()
                                       End Sub
        ' The balance shown equals the total (950 + 152 = 1102) while nothing has been paid.
        Responder(Sub() forma.cmdAgregarPartida.PerformClick(), alAbrir:=flete)
        ' 1000 less 5% is 950, and 16% on it is 152.
        Assert.Equal({"1000.00", "50.00", "950.00", "152.00", "1102.00", "1102.00"},
                     {forma.numSubTotal.Text, forma.lblImporteDeDesc.Text, forma.numSubtotalConDescto.Text, forma.numImpuesto.Text, forma.numTotal.Text, forma.numSaldo.Text})

        ' Saved twice, the lines are stored once.
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        ' The second save shows no message. The count below proves it did not insert the lines
        ' again: 2 rows, not 4.
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' The invoice number is assigned by the first save, so it is read only after saving.
        Dim strPasivo = forma.txtNoDePasivo.Text
        ' The check reads the stored detail, not the grid.
        Assert.Equal(2, modCxP.ObtenerDetalleDeGridPasivo(strPasivo).Rows.Count)
        ' A second line without article, saved and then deleted, leaves the first one stored.
        Responder(Sub() forma.cmdAgregarPartida.PerformClick(), alAbrir:=flete)
        ' This save stores the third line, so the stored count is 3 before the delete.
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' Rows(2) is the third line, the freight just saved; the current cell tells the delete
        ' button which line to remove.
        forma.dgvDetalleDeTrans.CurrentCell = forma.dgvDetalleDeTrans.Rows(2).Cells("Descripcion")
        ' Yes answers the delete confirmation.
        Responder(Sub() forma.cmdEliminarPartida.PerformClick(), DialogResult.Yes)
        ' Back to 2 stored lines before any further save, so deleting removes the stored row at
        ' once.
        Assert.Equal(2, modCxP.ObtenerDetalleDeGridPasivo(strPasivo).Rows.Count)
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' Saving never registers: only cmdAplicar changes the status.
        Assert.Equal("En Captura", modCxP.ObtenerDatosDePasivoHdr(strPasivo).Status)

        ' cmdAplicar registers the invoice; this is the step that moves stock.
        Assert.Equal({"El Pasivo ha sido registrado."}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        Dim objPasivo = modCxP.ObtenerDatosDePasivoHdr(strPasivo)
        ' After registration the balance still equals the total of 1102, and TotalPagos is zero.
        Assert.Equal({"Registrada", "1102.00", "1102.00", "0.00"}, {objPasivo.Status, objPasivo.Total.ToString("0.00"), objPasivo.Saldo.ToString("0.00"), objPasivo.TotalPagos.ToString("0.00")})
        ' The screen shows the reception lot created by registration.
        Assert.Equal({objPasivo.LoteRecepcion, "Registrada"}, {forma.txtLoteSalida.Text, forma.cboStatus.Text})
        ' Stock is exactly the article line's 6; the freight line has no article and adds nothing.
        Assert.Equal(6D, ConsultarExistencia("CXPFA", "L", "CXPF1"))
        ' A registered invoice can no longer be saved, registered or given lines.
        Assert.False(forma.cmdAplicar.Enabled Or forma.cmdGuardar.Enabled Or forma.cmdAgregarPartida.Enabled)

        ' Registered once only.
        modCxP.AplicarPasivoAProveedor(strPasivo)
        ' Still 6 after a second direct registration, so stock enters only once per invoice.
        Assert.Equal(6D, ConsultarExistencia("CXPFA", "L", "CXPF1"))
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub PagoSaldaUnaFacturaYAbonaOtraSinPagarDeMas()
        Proveedor("CXPP")
        ' A is 1000 and B is 1200, both for CXPP. strOtro is filed under CXPF, so CXPP's screen
        ' must not accept it.
        Dim strA = Pasivo("CXPP", 1000), strB = Pasivo("CXPP", 1200), strOtro = Pasivo("CXPF", 100)
        Dim forma As New frmPagosAProveedores
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        ' This button opens the supplier list on this screen, despite its name.
        Responder(Sub() forma.cmdPVClientes.PerformClick(), alAbrir:=Sub(f) Elegir(f, "CXPP"))
        ' A payment of 1500 covers A's 1000 and leaves 500 for B.
        forma.numImporteDePago.Value = 1500
        ' Pays A in full.
        PagarFactura(forma, strA, 1000)
        ' Another supplier's invoice, typed in, is not taken.
        Assert.Equal({"Factura no existe"}, Responder(Sub() forma.cmdAgregarPagoAFactura.PerformClick(), alAbrir:=Sub(f)
                                                                                                                  Dim d As frmAgregarEditarPagoFactProv = f
                                                                                                                  d.txtNoDeFactura.Text = strOtro
                                                                                                                  Evento(d.txtNoDeFactura, "OnValidated")
                                                                                                                  d.cmdCancelar.PerformClick()
                                                                                                              End Sub))

        ' More than the invoice's balance is refused and the amount goes back.
        Dim decQueda As Decimal
        ' The same two-form handling as PagarFactura, plus a check of an amount above the balance.
        Dim vistos = Responder(Sub() forma.cmdAgregarPagoAFactura.PerformClick(), alAbrir:=Sub(f)
                                                                                  If TypeOf f Is frmListaDePV Then
                                                                                      Elegir(f, strB)
                                                                                      Return
                                                                                  End If
                                                                                  Dim d As frmAgregarEditarPagoFactProv = f
                                                                                  d.cmdNoDeFacturaPV.PerformClick()
                                                                                  ' 1300 is above B's open balance of 1200.
                                                                                  d.numImporteAAplicar.Value = 1300
                                                                                  ' Validation runs the balance check, shows the
                                                                                  ' captured message and clears the amount.
                                                                                  d.ValidateChildren()
                                                                                  ' decQueda records what the box held after the
                                                                                  ' refusal; the test expects 0.
                                                                                  decQueda = d.numImporteAAplicar.Value
                                                                                  ' 500 is what remains of 1500 after 1000 went to A.
                                                                                  d.numImporteAAplicar.Value = 500
                                                                                  d.cmdAceptar.PerformClick()
                                                                              End Sub)
        Assert.Equal({"El importe a aplicar a la factura no puede ser mayor que su saldo, revisar"}, vistos)
        Assert.Equal(0D, decQueda)
        ' Applied total is 1000 + 500 = 1500, equal to the payment.
        Assert.Equal(1500D, forma.numTotalAplicado.Value)

        ' Applying saves first and then applies, so the two messages come in that order.
        Assert.Equal({"Los datos han sido guardados", "El Pago ha sido aplicado."}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        Assert.Equal({"Aplicado", "2"}, {forma.cboStatus.Text, forma.dgvDetalleDePagos.RowCount.ToString})
        ' A: 1000 - 1000 = 0; B: 1200 - 500 = 700.
        Assert.Equal({0D, 700D}, {SaldoDePasivo(strA), SaldoDePasivo(strB)})
        ' B has exactly one payment recorded against it.
        Assert.Equal(1, ObtenerPagosRealizadosAPasivo(strB).Rows.Count)

        ' Applied once only.
        AplicarPagoAProveedor(forma.txtLoteDePago.Text)
        ' B stays at 700 after a second direct apply of the same lot.
        Assert.Equal(700D, SaldoDePasivo(strB))
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub LoteConSaldoDeFacturaVencidoNoSeAplicaYSePuedeBorrar()
        Proveedor("CXPV")
        ' One invoice of 800, which both lots below point to.
        Dim strA = Pasivo("CXPV", 800)
        ' Two lots made while the balance was 800; the first one is applied.
        Dim lotes As New List(Of String)
        ' Both lots are built while the balance is 800, and each records that 800 as SaldoFactura.
        For Each decImporte In {300D, 600D}
            ' Each lot takes its own number and starts "En Captura".
            Dim objPago As New ClsPagosAProveedor With {.PagoID = SigNumDePagoProveedor(), .Fecha = Today, .ProveedorID = "CXPV", .TipoAplicacion = "Pago", .FechaAnticipo = Today,
                                                        .FormaDePago = "Efectivo", .ImportePorAplicar = decImporte, .TotalAplicado = decImporte, .Status = "En Captura"}
            ' SaldoFactura is the balance recorded in the lot; applying compares it with the
            ' invoice's current balance.
            objPago.DatellesPago.Add(New ClsPagosAProveedor.ClsPagosProvDet With {.NoFactura = strA, .Refer = "FCXPV", .FechaFactura = Today, .ImporteFactura = 800, .SaldoFactura = 800, .ImportePagar = decImporte})
            AgregarPagoProveedor(objPago)
            lotes.Add(objPago.PagoID)
        Next
        ' After applying the first lot, 800 - 300 leaves 500, so the second lot's recorded 800 no
        ' longer matches.
        AplicarPagoAProveedor(lotes(0))
        Assert.Equal(500D, SaldoDePasivo(strA))

        Dim forma As New frmPagosAProveedores
        forma.Show()
        ' Loads the stored second lot into the screen.
        Responder(Sub() forma.cmdPVLotePago.PerformClick(), alAbrir:=Sub(f) Elegir(f, lotes(1)))
        ' Passing through the supplier box without changing it keeps the lot's line and amount.
        forma.txtProveedorID.Focus()
        ' Moving the focus away runs the supplier box's validation.
        forma.numImporteDePago.Focus()
        ' After that pass the lot still holds 1 line and 600.
        Assert.Equal({1D, 600D}, {CDec(forma.dgvDetalleDePagos.RowCount), forma.numImporteDePago.Value})
        ' Saving succeeds, but applying is refused because the lot's recorded 800 differs from the
        ' current 500. The message text, spacing included, must match exactly.
        Assert.Equal({"Los datos han sido guardados", "El Saldo registrado en el lote para la factura " & strA & "   ya no corresponde con su saldo actual, revisar "},
                     Responder(Sub() forma.cmdAplicar.PerformClick()))
        ' The refused lot changes nothing: the balance stays 500 and the lot stays in capture.
        Assert.Equal(500D, SaldoDePasivo(strA))
        Assert.Equal("En Captura", ObtenerDatosDePagoProveedor(lotes(1)).Status)

        ' Yes confirms the delete; only an unapplied lot is deleted here.
        Responder(Sub() forma.cmdBorrar.PerformClick(), DialogResult.Yes)
        Assert.False(ExistePagoProveedor(lotes(1)))
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub AnticipoSeRegistraYSeAplicaAUnaFacturaHastaSuSaldo()
        Proveedor("CXPA")
        ' Invoice of 1000 that the advance will partly pay.
        Dim strA = Pasivo("CXPA", 1000)
        Dim registro As New frmRegistrarAnticiposProveedores
        Assert.True(registro.blnTienePermiso)
        registro.Show()
        ' The advance is tied to the chosen supplier; the payment screen later lists it for the
        ' same supplier.
        Responder(Sub() registro.cmdPVProveedores.PerformClick(), alAbrir:=Sub(f) Elegir(f, "CXPA"))
        registro.cboFormaEgreso.Text = "Cheque"
        registro.txtReferencia.Text = "CH1"
        registro.numImporteAnticipo.Value = 300
        ' The advance number exists only after saving.
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() registro.cmdGuardar.PerformClick()))
        Dim strAnticipo = registro.txtLoteDeAnticipo.Text
        Assert.Equal({"El Anticipo ha sido registrado."}, Responder(Sub() registro.cmdRegistrar.PerformClick()))
        ' On registration the advance's balance starts equal to its amount, 300.
        Assert.Equal({"Registrado", "300"}, {ObtenerDatosDeAnticipoProveedor(strAnticipo).Status, ObtenerDatosDeAnticipoProveedor(strAnticipo).Saldo.ToString("0")})
        ' Edits still on screen are saved when registering: saved with 300, registered with 500.
        Responder(Sub() registro.cmdNuevo.PerformClick())
        ' A fresh advance for the same supplier, used only to check that registering saves the
        ' screen.
        Responder(Sub() registro.cmdPVProveedores.PerformClick(), alAbrir:=Sub(f) Elegir(f, "CXPA"))
        registro.numImporteAnticipo.Value = 300
        Responder(Sub() registro.cmdGuardar.PerformClick())
        ' Changed after saving and not saved again.
        registro.numImporteAnticipo.Value = 500
        Responder(Sub() registro.cmdRegistrar.PerformClick())
        Dim objOtro = ObtenerDatosDeAnticipoProveedor(registro.txtLoteDeAnticipo.Text)
        ' Importe is 500, so registering stored the value on screen, not the one last saved.
        Assert.Equal({"Registrado", "500"}, {objOtro.Status, objOtro.Importe.ToString("0")})
        registro.Dispose()

        Dim forma As New frmPagosAProveedores
        forma.Show()
        Responder(Sub() forma.cmdPVClientes.PerformClick(), alAbrir:=Sub(f) Elegir(f, "CXPA"))
        ' Setting the type to Anticipo makes the payment draw on an advance lot chosen next.
        forma.cboTipo.Text = "Anticipo"
        ' Picks the first advance, whose balance is 300; the second one is not used here.
        Responder(Sub() forma.cmdPVLoteAnticipo.PerformClick(), alAbrir:=Sub(f) Elegir(f, strAnticipo))
        Assert.Equal(300D, forma.numSaldoDeAnticipo.Value)
        ' More than the advance's balance is refused.
        forma.numImporteDePago.Value = 400
        ' 400 is above the advance's 300, so validation refuses it.
        Assert.Equal({"El importe a aplicar no puede ser mayor que el saldo del Anticipo, revisar"}, Responder(Sub() forma.ValidateChildren()))
        ' 300 uses the whole advance.
        forma.numImporteDePago.Value = 300
        ' The 300 goes to A.
        PagarFactura(forma, strA, 300)
        Assert.Equal({"Los datos han sido guardados", "El Pago ha sido aplicado."}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        ' A drops from 1000 - 300 to 700.
        Assert.Equal(700D, SaldoDePasivo(strA))
        ' The advance falls from 300 - 300 to 0.
        Assert.Equal(0D, ObtenerDatosDeAnticipoProveedor(strAnticipo).Saldo)
        ' The applied lot passes validation again (as Mono validates every field when it closes).
        Assert.Empty(Responder(Sub() forma.ValidateChildren()))
        ' The advance screen was disposed earlier; this disposes the payment screen.
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub OtroEgresoSinConceptoSeRechazaYConElSeRegistra()
        Proveedor("CXPE")
        Dim forma As New frmRegOtrosEgresos
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        ' The supplier is typed in rather than picked from the list.
        forma.txtProveedorID.Text = "CXPE"
        ' The concept is still empty, so the first save must be refused.
        forma.numImporte.Value = 250
        ' A missing concept gives the incomplete-data message, and nothing is saved.
        Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        forma.txtConcepto.Text = "Renta de bodega"
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' The expense number is assigned by the successful save.
        Dim strEgreso = forma.txtLoteOtrosEg.Text
        Assert.Equal({"El Egreso ha sido registrado."}, Responder(Sub() forma.cmdRegistrar.PerformClick()))
        Assert.Equal({"Registrado", "250"}, {ObtenerDatosDeOtrosEgresos(strEgreso).Status, ObtenerDatosDeOtrosEgresos(strEgreso).Importe.ToString("0")})
        ' A registered expense can no longer be saved or registered.
        Assert.False(forma.cmdGuardar.Enabled Or forma.cmdRegistrar.Enabled)

        ' Edits still on screen are saved when registering: saved with 250, registered with 400.
        Responder(Sub() forma.cmdNuevo.PerformClick())
        forma.txtProveedorID.Text = "CXPE"
        forma.txtConcepto.Text = "Luz"
        forma.numImporte.Value = 250
        Responder(Sub() forma.cmdGuardar.PerformClick())
        ' Changed after saving: registering must store 400, not the 250 already saved.
        forma.numImporte.Value = 400
        Responder(Sub() forma.cmdRegistrar.PerformClick())
        Dim objOtro = ObtenerDatosDeOtrosEgresos(forma.txtLoteOtrosEg.Text)
        Assert.Equal({"Registrado", "400"}, {objOtro.Status, objOtro.Importe.ToString("0")})
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub ListaDelModuloFiltraPorProveedorStatusYFechaYAbreElPasivo()
        Proveedor("CXPL")
        ' Two invoices for CXPL: one to be paid in full, one partly.
        Dim strPagado = Pasivo("CXPL", 400), strAbierto = Pasivo("CXPL", 600)
        ' One lot of 550: 400 pays strPagado in full and 150 goes to strAbierto, leaving 600 - 150
        ' = 450.
        Dim objPago As New ClsPagosAProveedor With {.PagoID = SigNumDePagoProveedor(), .Fecha = Today, .ProveedorID = "CXPL", .TipoAplicacion = "Pago", .FechaAnticipo = Today,
                                                    .FormaDePago = "Efectivo", .ImportePorAplicar = 550, .TotalAplicado = 550, .Status = "En Captura"}
        objPago.DatellesPago.Add(New ClsPagosAProveedor.ClsPagosProvDet With {.NoFactura = strPagado, .FechaFactura = Today, .ImporteFactura = 400, .SaldoFactura = 400, .ImportePagar = 400})
        objPago.DatellesPago.Add(New ClsPagosAProveedor.ClsPagosProvDet With {.NoFactura = strAbierto, .FechaFactura = Today, .ImporteFactura = 600, .SaldoFactura = 600, .ImportePagar = 150})
        AgregarPagoProveedor(objPago)
        ' Applying the lot sets both balances before the list is read.
        AplicarPagoAProveedor(objPago.PagoID)

        ' The user control is hosted in a plain form so it can be shown and its controls can
        ' react.
        Dim marco As New Form
        Dim modulo As New uctlCuentasPorPagar
        marco.Controls.Add(modulo)
        marco.Show()
        modulo.cboFiltrarPor.Text = "Filtrar"
        modulo.cboConceptoDeFiltro.Text = "Clave de Proveedor"
        ' Supplier key filter, so only CXPL's invoices show.
        modulo.txtValorABuscar.Text = "CXPL"
        ' The function reads the first cell of every row, and is called again after each change so
        ' it sees the refreshed grid.
        Dim folios = Function() modulo.dgvPasivos.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString).ToArray
        ' Changing the status box refreshes the list at once.
        modulo.cboStatusDePasivos.Text = "Con Saldo"
        Assert.Equal({strAbierto}, folios())
        ' Totals cover only the listed invoice: total 600, balance 450, and 450 / 600 × 100 =
        ' 75.00.
        Assert.Equal({"600.00", "450.00", "75.00"}, {modulo.numTotal.Text, modulo.numSaldo.Text, modulo.numPctjePendDeCobro.Text})
        ' strPagado's balance is 0, so it is the only invoice listed here.
        modulo.cboStatusDePasivos.Text = "Pagadas"
        Assert.Equal({strPagado}, folios())
        modulo.cboStatusDePasivos.Text = "Todas"
        ' Both invoices, in the order they were created.
        Assert.Equal({strPagado, strAbierto}, folios())
        ' Both invoices are dated today, so a start date of tomorrow leaves the list empty.
        modulo.txtDeFecha.Text = Today.AddDays(1).ToShortDateString
        Assert.Empty(folios())
        ' Back to today, so both rows return for the selection below.
        modulo.txtDeFecha.Text = Today.ToShortDateString

        Dim strAbierta As String = ""
        ' With "Todas" listed, Rows(1) is strAbierto.
        modulo.dgvPasivos.CurrentCell = modulo.dgvPasivos.Rows(1).Cells(0)
        ' Opening the selected row shows frmPasivos. The handler reads its number and balance,
        ' then closes it so the call can return.
        Responder(Sub() modulo.VerPasivoSeleccionada(), alAbrir:=Sub(f)
                                                                     strAbierta = CType(f, frmPasivos).txtNoDePasivo.Text & " " & CType(f, frmPasivos).numSaldo.Text
                                                                     f.Close()
                                                                 End Sub)
        ' The opened screen shows strAbierto with its remaining 450.
        Assert.Equal(strAbierto & " 450.00", strAbierta)
        marco.Dispose()
    End Sub

End Class
