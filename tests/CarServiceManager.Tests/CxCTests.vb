''' <summary>
''' Receivables through their screens: invoices (frmFactura), payments and advances applied to them
''' (frmPagos), advances (frmRegAnticipos), other income (frmRegOtrosIngresos) and the module's list
''' (uctlCuentasPorCobrar). Boxes and dialogs are answered from a timer on the UI thread.
''' </summary>
Public Class CxCTests

    ''' <summary>
    ''' Runs accion while a timer answers each message box with OK and hands each other modal form to
    ''' alAbrir (posted, so that a list the dialog opens is answered too). Returns the boxes' texts.
    ''' </summary>
    Private Shared Function Responder(accion As Action, Optional alAbrir As Action(Of Form) = Nothing) As List(Of String)
        ' Texts of the message boxes answered, in the order the timer met them.
        Dim vistos As New List(Of String)
        ' Forms already handled, so a dialog still open on a later tick is neither answered nor
        ' handed to alAbrir a second time.
        Dim atendidas As New HashSet(Of Form)
        ' The Windows Forms timer ticks on the UI thread, between the messages of the modal loop
        ' that accion enters, so it can act while accion is blocked inside a dialog.
        Dim reloj As New Timer With {.Interval = 150}
        AddHandler reloj.Tick, Sub()
                                   ' ToList takes a snapshot first, because answering or closing
                                   ' forms changes Application.OpenForms while the loop runs.
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not atendidas.Contains(x)).ToList
                                       atendidas.Add(f)
                                       ' The private field msgbox_text marks the form as the
                                       ' program's message box, and its value is the text shown.
                                       Dim texto = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If texto IsNot Nothing Then
                                           vistos.Add(texto.GetValue(f))
                                           ' Setting DialogResult on a modal form ends its dialog
                                           ' with OK.
                                           f.DialogResult = DialogResult.OK
                                       ElseIf alAbrir Is Nothing Then
                                           ' With no handler given, any other modal form is closed
                                           ' unanswered.
                                           f.Close()
                                       Else
                                           ' Each form reaches alAbrir once, since it was already
                                           ' added to atendidas, so a handler that opens further
                                           ' forms must tell them apart by type.
                                           f.BeginInvoke(Sub() alAbrir(f))
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            ' Disposing in Finally stops the timer even when accion throws, so it cannot answer
            ' forms of a later test.
            reloj.Dispose()
        End Try
        Return vistos
    End Function

    ''' <summary>
    ''' Client c (10% discount, 30 days of credit) without earlier documents, and article c1 (cost
    ''' 60) with 10 in stock at warehouse cA, location L.
    ''' </summary>
    Private Shared Sub Cliente(c As String)
        Conexion()
        ' The tests assert blnTienePermiso on each form, and those checks run under this session
        ' user.
        strUsuarioDeSesion = "ADMIN"
        Dim objSql = Conexion()
        objSql.ConectarBD()
        ' Keys derive from c: article c & "1" and warehouse c & "A", so CXCF gives CXCF1 and
        ' CXCFA, the values the invoice test types into its line.
        Dim parametro As New MySqlParameter("@c", c)
        ' Children are deleted before their parents (payment and invoice lines before headers,
        ' stock before the article, locations before the warehouse), so a rerun starts from a
        ' client with no documents.
        For Each strSql In {"Delete D From AplicPagosDet D Inner Join AplicPagosHdr H On D.AplDePagoID = H.AplDePagoID Where H.ClienteID = @c",
                            "Delete From AplicPagosHdr Where ClienteID = @c",
                            "Delete D From DatosEnFacturaDet D Inner Join DatosEnFacturaHdr H On D.NoFactura = H.NoFactura Where H.ClienteID = @c",
                            "Delete From DatosEnFacturaHdr Where ClienteID = @c",
                            "Delete From AnticiposDeCtes Where ClienteID = @c",
                            "Delete From OtrosIngresos Where ClienteID = @c",
                            "Delete From Clientes Where ClienteID = @c",
                            "Delete From ExistenciasDeInventarios Where ArticuloID = Concat(@c, '1')",
                            "Delete From Articulos Where ArticuloID = Concat(@c, '1')",
                            "Delete From Localizaciones Where AlmacenID = Concat(@c, 'A')",
                            "Delete From Almacenes Where AlmacenID = Concat(@c, 'A')",
                            "Insert Into Clientes Values (@c, Concat('Cliente ', @c), '', '', 'CSM', 'Activo', '', '', '', '', '', '', '', '', '', 10, 30, 0, 0, '')",
                            "Insert Into Almacenes (AlmacenID, Nombre, Status, SetupID) Values (Concat(@c, 'A'), 'General', 'Activo', 'CSM')",
                            "Insert Into Localizaciones (AlmacenID, LocalizacionID, Descripcion) Values (Concat(@c, 'A'), 'L', 'Estante')",
                            "Insert Into Articulos (ArticuloID, Descripcion, CategoriaID, UnidadDeMedidaID, AlmacenDefault, LocalizacionDefault, CodigoDeBarras, CodigoDeFabrica, Costo, AplicarPctjeUtil, PctjeDeUtilidad, Precio, Minimo, Maximo, Status, SetupID) Values (Concat(@c, '1'), 'Filtro', 'REF', 'PZA', Concat(@c, 'A'), 'L', '', '', 60, 'False', 0, 100, 0, 100, 'Activo', 'CSM')",
                            "Insert Into ExistenciasDeInventarios Values (Concat(@c, '1'), Concat(@c, 'A'), 'L', 10)"}
            objSql.AgregarModifElimDatos(strSql, New List(Of MySqlParameter) From {parametro})
        Next
        objSql.CerrarBD()
    End Sub

    ''' <summary>
    ''' A registered invoice of client c for decTotal, without lines, made by modCxC.
    ''' </summary>
    Private Shared Function Factura(c As String, decTotal As Decimal) As String
        ' Saved with Saldo equal to Total and then registered, so each payment test starts from an
        ' open balance of exactly decTotal.
        Dim objFactura As New clsFactura With {.FacturaID = modCxC.SigNumDeLoteDeFactura(), .ClienteID = c, .Fecha = Today, .FechaVencimiento = Today.AddDays(30),
                                               .Referencia = "F" & c, .SubTotal = decTotal, .SubTotalConDesc = decTotal, .Total = decTotal, .Saldo = decTotal, .Status = "En Captura"}
        modCxC.AgregarFacturaHdr(objFactura)
        modCxC.AplicarFacturaACliente(objFactura.FacturaID)
        Return objFactura.FacturaID
    End Function

    ''' <summary>
    ''' Adds to the payment screen a line paying decImporte of strFactura, chosen from the dialog's
    ''' list; with decRechazado, that amount is tried first and the dialog's validation runs on it.
    ''' Returns the boxes' texts, then what the amount was left at after decRechazado.
    ''' </summary>
    Private Shared Function PagarFactura(forma As frmPagos, strFactura As String, decImporte As Decimal, Optional decRechazado As Decimal = 0) As List(Of String)
        ' Set inside the handler while Responder's accion is blocked on the dialog, and read only
        ' after that dialog has closed.
        Dim decQueda As Decimal
        Dim vistos = Responder(Sub() forma.cmdAgregarPagoAFactura.PerformClick(), Sub(f)
                                                                                ' The dialog's invoice list comes through this same
                                                                                ' handler, so it is recognised by type and answered
                                                                                ' with strFactura.
                                                                                If TypeOf f Is frmListaDePV Then
                                                                                    Elegir(f, strFactura)
                                                                                    Return
                                                                                End If
                                                                                Dim d As frmAgregarEditarPagoAFactura = f
                                                                                ' This click opens that list as a dialog and returns
                                                                                ' only after the timer has passed it to Elegir and
                                                                                ' it has closed.
                                                                                d.cmdNoDeFacturaPV.PerformClick()
                                                                                If decRechazado > 0 Then
                                                                                    d.numImporteAAplicar.Value = decRechazado
                                                                                    ' ValidateChildren runs the amount's validation,
                                                                                    ' whose box the timer answers and which may change
                                                                                    ' the value, so decQueda records what remained.
                                                                                    d.ValidateChildren()
                                                                                    decQueda = d.numImporteAAplicar.Value
                                                                                End If
                                                                                d.numImporteAAplicar.Value = decImporte
                                                                                d.cmdAceptar.PerformClick()
                                                                            End Sub)
        ' The remaining amount is appended as a whole number after the box texts, so the caller
        ' checks both in one list.
        If decRechazado > 0 Then vistos.Add(decQueda.ToString("0"))
        Return vistos
    End Function

    <Fact>
    Public Sub FacturaTomaLasCondicionesDelClienteYAlRegistrarseAbreSaldoYSacaDelInventario()
        Cliente("CXCF")
        Dim forma As New frmFactura
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        ' As a click does, the button takes the focus from the number (whose validation clears a
        ' blank screen) before the list opens.
        forma.cmdPVClientes.Focus()
        ' Elegir answers the client list with CXCF, and the screen then takes the 30 days of
        ' credit and 10% discount inserted by Cliente.
        Responder(Sub() forma.cmdPVClientes.PerformClick(), Sub(f) Elegir(f, "CXCF"))
        Assert.Equal({30D, 10D}, {forma.numDiasDeCredito.Value, forma.numDesc.Value})
        ' The due date is the invoice date plus those 30 days of credit.
        Assert.Equal(forma.dtpFecha.Value.Date.AddDays(30), forma.dtpVencimiento.Value.Date)
        forma.txtReferencia.Text = "REF1"

        ' An article line that leaves stock and a line of free text.
        For Each strArticulo In {"CXCF1", ""}
            Responder(Sub() forma.cmdAgregarPartida.PerformClick(), Sub(f)
                                                                        Dim d As frmAgregarEditarPartidaFactura = f
                                                                        d.txtArticuloID.Text = strArticulo
                                                                        d.txtDescripcion.Text = If(strArticulo = "", "Afinación", "Filtro")
                                                                        If strArticulo <> "" Then
                                                                            d.txtUnidadDeMedida.Text = "PZA"
                                                                            d.txtAlmacen.Text = "CXCFA"
                                                                            d.txtLocalizacion.Text = "L"
                                                                            d.numCostoUnitario.Value = 60
                                                                        End If
                                                                        ' Article line: 4 × 100 = 400, taking 4 of the 10 in
                                                                        ' stock; text line: 1 × 500 = 500; together they
                                                                        ' make the 900 subtotal.
                                                                        d.numCantidad.Value = If(strArticulo = "", 1, 4)
                                                                        d.numPrecioU.Value = If(strArticulo = "", 500, 100)
                                                                        d.cmdAceptar.PerformClick()
                                                                    End Sub)
        Next
        ' 900 less 10% is 810, and the options' 16% on it is 129.60.
        Assert.Equal({"900.00", "90.00", "810.00", "16.00", "129.60", "939.60", "939.60"},
                     {forma.numSubTotal.Text, forma.lblImporteDeDesc.Text, forma.numSubtotalConDescto.Text, forma.numPctjeImpuesto.Text, forma.numImpuesto.Text, forma.numTotal.Text, forma.numSaldo.Text})

        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        Dim strFactura = forma.txtNoDeFactura.Text
        ' Saving alone leaves the status at En Captura, and the header stores the discount amount,
        ' 10% of 900.
        Assert.Equal({"En Captura", "90.00"}, {ObtenerDatosDeFacturaHdr(strFactura).Status, ObtenerDatosDeFacturaHdr(strFactura).ImporteDescuento.ToString("0.00")})

        ' Registering reloads the invoice with its two lines.
        Assert.Equal({"La Factura ha sido registrada."}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        Dim objFactura = ObtenerDatosDeFacturaHdr(strFactura)
        Assert.Equal({"Registrada", "939.60", "0.00"}, {objFactura.Status, objFactura.Saldo.ToString("0.00"), objFactura.TotalPagos.ToString("0.00")})
        Assert.Equal({objFactura.LoteSalida, "Registrada", "2"}, {forma.txtLoteSalida.Text, forma.cboStatus.Text, forma.dgvDetalleDeTrans.RowCount.ToString})
        Assert.NotEqual("", objFactura.LoteSalida)
        ' Registering took the article line's 4 from stock: 10 − 4 = 6.
        Assert.Equal(6D, ConsultarExistencia("CXCFA", "L", "CXCF1"))
        ' Once registered, the invoice's save, register and add-line buttons are all disabled.
        Assert.False(forma.cmdAplicar.Enabled Or forma.cmdGuardar.Enabled Or forma.cmdAgregarPartida.Enabled)

        ' Registered once only.
        AplicarFacturaACliente(strFactura)
        ' Stock is still 6, so the second registration did not take the article out again.
        Assert.Equal(6D, ConsultarExistencia("CXCFA", "L", "CXCF1"))

        ' A line added after Guardar is saved before the invoice is registered.
        forma.cmdNuevo.PerformClick()
        forma.cmdPVClientes.Focus()
        Responder(Sub() forma.cmdPVClientes.PerformClick(), Sub(f) Elegir(f, "CXCF"))
        forma.txtReferencia.Text = "REF2"
        For Each blnGuardar In {True, False}
            Responder(Sub() forma.cmdAgregarPartida.PerformClick(), Sub(f)
                                                                        Dim d As frmAgregarEditarPartidaFactura = f
                                                                        d.txtDescripcion.Text = "Afinación"
                                                                        d.numCantidad.Value = 1
                                                                        d.numPrecioU.Value = 500
                                                                        d.cmdAceptar.PerformClick()
                                                                    End Sub)
            If blnGuardar Then Responder(Sub() forma.cmdGuardar.PerformClick())
        Next
        Assert.True(forma.cmdAplicar.Enabled)
        ' Aplicar saves the pending line first, hence both messages, and the invoice is registered
        ' with both lines.
        Assert.Equal({"Los datos han sido guardados", "La Factura ha sido registrada."}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        Assert.Equal({"Registrada", "2"}, {ObtenerDatosDeFacturaHdr(forma.txtNoDeFactura.Text).Status, forma.dgvDetalleDeTrans.RowCount.ToString})
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub PagoSaldaUnaFacturaYAbonaOtraSinPagarDeMas()
        Cliente("CXCP")
        ' strOtro belongs to client CXCF, not CXCP, so it serves as another client's invoice.
        Dim strA = Factura("CXCP", 1000), strB = Factura("CXCP", 1200), strOtro = Factura("CXCF", 100)
        Dim forma As New frmPagos
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        forma.txtClienteID.Focus()
        Responder(Sub() forma.cmdPVClientes.PerformClick(), Sub(f) Elegir(f, "CXCP"))
        ' 1500 pays A's 1000 in full and leaves 500 for B later.
        forma.numImporteDePago.Value = 1500
        PagarFactura(forma, strA, 1000)
        ' Another client's invoice, typed in, is not taken.
        Assert.Equal({"Factura no existe"}, Responder(Sub() forma.cmdAgregarPagoAFactura.PerformClick(), Sub(f)
                                                                                                         Dim d As frmAgregarEditarPagoAFactura = f
                                                                                                         d.txtNoDeFactura.Text = strOtro
                                                                                                         ' Running OnValidated through Evento makes the form
                                                                                                         ' look the number up, and for an invoice of another
                                                                                                         ' client it shows the box.
                                                                                                         Evento(d.txtNoDeFactura, "OnValidated")
                                                                                                         ' Cancelling leaves the payment with its single line
                                                                                                         ' for A.
                                                                                                         d.cmdCancelar.PerformClick()
                                                                                                     End Sub))
        ' Leaving the unchanged client box keeps the line and the amount.
        forma.numImporteDePago.Focus()
        Assert.Equal({1500D, 1000D, 1D}, {forma.numImporteDePago.Value, forma.numTotalAplicado.Value, forma.dgvDetalleDePagos.RowCount})
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        ' With 1000 applied out of a 1500 payment, Aplicar saves but does not apply.
        Assert.Equal({"Los datos han sido guardados", "El total aplicado no corresponde con el importe del pago, revisar"}, Responder(Sub() forma.cmdAplicar.PerformClick()))

        ' More than the invoice's balance is refused and the amount goes back to 0.
        Assert.Equal({"El importe a aplicar a la factura no puede ser mayor que su saldo, revisar", "0"}, PagarFactura(forma, strB, 500, 1300))
        Assert.Equal(1500D, forma.numTotalAplicado.Value)

        Assert.Equal({"Los datos han sido guardados", "El Pago ha sido aplicado."}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        Assert.Equal({"Aplicado", "2"}, {forma.cboStatus.Text, forma.dgvDetalleDePagos.RowCount.ToString})
        ' A: 1000 − 1000 = 0; B: 1200 − 500 = 700.
        Assert.Equal({0D, 700D}, {SaldoDeFactura(strA), SaldoDeFactura(strB)})
        Assert.Equal({"1000.00", "500.00"}, {ObtenerDatosDeFacturaHdr(strA).TotalPagos.ToString("0.00"), ObtenerDatosDeFacturaHdr(strB).TotalPagos.ToString("0.00")})
        Assert.Equal(1, ObtenerPagosRealizadosAFactura(strB).Rows.Count)

        ' Applied once only.
        AplicarPagoACliente(forma.txtLoteDePago.Text)
        ' B's balance is still 700, so the 500 was not applied a second time.
        Assert.Equal(700D, SaldoDeFactura(strB))
        forma.Dispose()

        ' An invoice read after another lists its own payments only.
        Dim vista As New frmFactura
        vista.Show()
        For Each strFactura In {strA, strB}
            vista.txtNoDeFactura.Text = strFactura
            Evento(vista.txtNoDeFactura, "OnValidated")
        Next
        ' A and B each have one payment line from the same lot, so one row shows that the grid was
        ' refilled for B rather than added to.
        Assert.Equal(1, vista.dgvPagos.RowCount)
        vista.Dispose()
    End Sub

    <Fact>
    Public Sub AnticipoSeRegistraYSeAplicaAUnaFacturaHastaSuSaldo()
        Cliente("CXCA")
        Dim strA = Factura("CXCA", 1000)
        Dim registro As New frmRegAnticipos
        Assert.True(registro.blnTienePermiso)
        registro.Show()
        Responder(Sub() registro.cmdPVClientes.PerformClick(), Sub(f) Elegir(f, "CXCA"))
        registro.cboFormaIngreso.Text = "Cheque"
        registro.txtReferencia.Text = "CH1"
        registro.numImporteAnticipo.Value = 300
        Assert.Equal({"Los datos han sido guardados"}, Responder(Sub() registro.cmdGuardar.PerformClick()))
        ' The lot number is assigned on saving and shown on the screen.
        Dim strAnticipo = registro.txtLoteDeAnticipo.Text
        Assert.Equal("En Captura", ObtenerDatosDeAnticipo(strAnticipo).Status)
        ' An edit made after saving is saved and registered without pressing Guardar.
        registro.txtReferencia.Text = "CH2"
        Assert.Equal({"Los datos han sido guardados", "El Anticipo ha sido registrado."}, Responder(Sub() registro.cmdRegistrar.PerformClick()))
        ' Registering opens a balance equal to the whole advance, 300, and keeps the CH2 edit made
        ' after saving.
        Assert.Equal({"Registrado", "300", "CH2"}, {ObtenerDatosDeAnticipo(strAnticipo).Status, ObtenerDatosDeAnticipo(strAnticipo).Saldo.ToString("0"), ObtenerDatosDeAnticipo(strAnticipo).Referencia})
        registro.Dispose()

        Dim forma As New frmPagos
        forma.Show()
        Responder(Sub() forma.cmdPVClientes.PerformClick(), Sub(f) Elegir(f, "CXCA"))
        ' As Anticipo, the payment draws on an advance lot, whose balance of 300 caps the amount.
        forma.cboTipo.Text = "Anticipo"
        Responder(Sub() forma.cmdPVLoteAnticipo.PerformClick(), Sub(f) Elegir(f, strAnticipo))
        Assert.Equal(300D, forma.numSaldoDeAnticipo.Value)
        ' More than the advance's balance is refused.
        forma.numImporteDePago.Value = 400
        ' 400 exceeds the advance's 300, and validating the form's fields shows the box.
        Assert.Equal({"El importe a aplicar no puede ser mayor que el saldo del Anticipo, revisar"}, Responder(Sub() forma.ValidateChildren()))
        forma.numImporteDePago.Value = 300
        PagarFactura(forma, strA, 300)
        Responder(Sub() forma.cmdGuardar.PerformClick())
        Assert.Equal({"Los datos han sido guardados", "El Pago ha sido aplicado."}, Responder(Sub() forma.cmdAplicar.PerformClick()))
        ' The invoice goes from 1000 − 300 = 700 and the advance from 300 − 300 = 0.
        Assert.Equal(700D, SaldoDeFactura(strA))
        Assert.Equal(0D, ObtenerDatosDeAnticipo(strAnticipo).Saldo)
        ' The applied lot passes validation again (as Mono validates every field when it closes).
        Assert.Empty(Responder(Sub() forma.ValidateChildren()))
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub OtroIngresoSinConceptoSeRechazaYConElSeRegistra()
        Cliente("CXCI")
        Dim forma As New frmRegOtrosIngresos
        Assert.True(forma.blnTienePermiso)
        forma.Show()
        forma.txtClienteID.Text = "CXCI"
        forma.numImporte.Value = 250
        ' Saving is refused while the concept is empty, even though the client and amount are set.
        Assert.Equal({"Datos incompletos, revisar"}, Responder(Sub() forma.cmdGuardar.PerformClick()))
        forma.txtConcepto.Text = "Venta de chatarra"
        Responder(Sub() forma.cmdGuardar.PerformClick())
        Dim strIngreso = forma.txtLoteOtrosIng.Text
        Assert.Equal("En Captura", ObtenerDatosDeOtrosIngresos(strIngreso).Status)
        Assert.Equal({"El Ingreso ha sido registrado."}, Responder(Sub() forma.cmdRegistrar.PerformClick()))
        Assert.Equal({"Registrado", "250"}, {ObtenerDatosDeOtrosIngresos(strIngreso).Status, ObtenerDatosDeOtrosIngresos(strIngreso).Importe.ToString("0")})
        ' Once registered, neither save nor register can be pressed again.
        Assert.False(forma.cmdGuardar.Enabled Or forma.cmdRegistrar.Enabled)
        forma.Dispose()
    End Sub

    <Fact>
    Public Sub ListaDelModuloFiltraPorClienteStatusYFechaYAbreLaFactura()
        Cliente("CXCL")
        Dim strPagada = Factura("CXCL", 400), strAbierta = Factura("CXCL", 600)
        ' A payment of 550 built without the screen: 400 pays off the first invoice and 150 goes
        ' to the second, leaving 600 − 150 = 450.
        Dim objPago As New ClsPagos With {.PagoID = SigNumDePago(), .Fecha = Today, .ClienteID = "CXCL", .TipoAplicacion = "Pago", .FechaAnticipo = Today,
                                          .FormaDePago = "Efectivo", .ImportePorAplicar = 550, .TotalAplicado = 550, .Status = "En Captura"}
        objPago.DatellesPago.Add(New ClsPagos.ClsPagosDet With {.NoFactura = strPagada, .FechaFactura = Today, .ImporteFactura = 400, .SaldoFactura = 400, .ImportePagar = 400})
        objPago.DatellesPago.Add(New ClsPagos.ClsPagosDet With {.NoFactura = strAbierta, .FechaFactura = Today, .ImporteFactura = 600, .SaldoFactura = 600, .ImportePagar = 150})
        AgregarPago(objPago)
        AplicarPagoACliente(objPago.PagoID)

        ' The user control is hosted in a plain form so that it is created and shown as it would
        ' be on screen.
        Dim marco As New Form
        Dim modulo As New uctlCuentasPorCobrar
        marco.Controls.Add(modulo)
        marco.Show()
        modulo.cboFiltrarPor.Text = "Filtrar"
        modulo.cboConceptoDeFiltro.Text = "Clave de Cliente"
        modulo.txtValorABuscar.Text = "CXCL"
        ' folios reads the first column of each row at the moment it is called, so it reflects the
        ' filter last set.
        Dim folios = Function() modulo.dgvFacturas.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString).ToArray
        ' Changing the status combo refilters the grid at once, with no button pressed.
        modulo.cboStatusDeFacturas.Text = "Con Saldo"
        Assert.Equal({strAbierta}, folios())
        ' The pending share is 450 ÷ 600 = 75%.
        Assert.Equal({"600.00", "450.00", "75.00"}, {modulo.numTotal.Text, modulo.numSaldo.Text, modulo.numPctjePendDeCobro.Text})
        modulo.cboStatusDeFacturas.Text = "Pagadas"
        Assert.Equal({strPagada}, folios())
        modulo.cboStatusDeFacturas.Text = "Todas"
        Assert.Equal({strPagada, strAbierta}, folios())
        ' Starting the range tomorrow leaves out both invoices, which are dated today, and
        ' resetting it to today brings them back for the next step.
        modulo.txtDeFecha.Text = Today.AddDays(1).ToShortDateString
        Assert.Empty(folios())
        modulo.txtDeFecha.Text = Today.ToShortDateString

        Dim strVista As String = ""
        ' Under the Todas filter, row 1 is strAbierta, the second invoice created.
        modulo.dgvFacturas.CurrentCell = modulo.dgvFacturas.Rows(1).Cells(0)
        ' The handler reads the invoice form that opens and closes it, so VerFacturaSeleccionada
        ' can return.
        Responder(Sub() modulo.VerFacturaSeleccionada(), Sub(f)
                                                            Dim factura As frmFactura = f
                                                            strVista = factura.txtNoDeFactura.Text & " " & factura.numSaldo.Text & " " & factura.dgvPagos.RowCount
                                                            f.Close()
                                                        End Sub)
        ' The balance of 450 and the single payment line show that the invoice opened together
        ' with its payments.
        Assert.Equal(strAbierta & " 450.00 1", strVista)
        marco.Dispose()
    End Sub

End Class
