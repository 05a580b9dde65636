''' <summary>
''' Reports: each report of the main window's menus through modReportes.MostrarReporte, the report
''' screen (frmReporteador: fields, filter, selection formula, templates) and the viewer
''' (frmVisorDeReportes on the Crystal stand-in, which shows the report's data and formula). Boxes
''' and dialogs are answered from a timer on the UI thread.
''' </summary>
Public Class ReportesTests

    ''' <summary>
    ''' Runs accion while a timer answers each message box with Yes and hands each other modal form to
    ''' alAbrir (posted). Returns the boxes' texts.
    ''' </summary>
    Private Shared Function Responder(accion As Action, Optional alAbrir As Action(Of Form) = Nothing) As List(Of String)
        ' The texts are collected in the order the boxes are found.
        Dim vistos As New List(Of String)
        ' A form is handled only once. A dialog still being driven by alAbrir stays open across
        ' later ticks and must not be handed over again.
        Dim atendidas As New HashSet(Of Form)
        ' This is a Windows Forms timer, so Tick runs on the UI thread while accion's modal loop
        ' is pumping messages.
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   ' ToList takes a snapshot, because closing forms changes
                                   ' Application.OpenForms during the loop.
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not atendidas.Contains(x)).ToList
                                       atendidas.Add(f)
                                       ' Message boxes are recognised by a non-public instance
                                       ' field named msgbox_text. Setting DialogResult on them
                                       ' closes the modal box with Yes.
                                       Dim texto = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If texto IsNot Nothing Then
                                           vistos.Add(texto.GetValue(f))
                                           f.DialogResult = DialogResult.Yes
                                       ElseIf alAbrir Is Nothing Then
                                           ' With no alAbrir, any other modal form is simply
                                           ' closed.
                                           f.Close()
                                       Else
                                           ' The callback is posted rather than run inside Tick.
                                           ' This lets it open dialogs of its own and call
                                           ' Responder again with a timer of its own.
                                           f.BeginInvoke(Sub() alAbrir(f))
                                       End If
                                   Next
                               End Sub
        ' The timer starts just before accion, so only forms opened during accion are answered.
        reloj.Start()
        Try
            accion()
        Finally
            ' The timer is disposed even when accion throws, so it cannot answer forms from later
            ' code.
            reloj.Dispose()
        End Try
        Return vistos
    End Function

    ''' <summary>
    ''' What the viewer showed: its data table and the selection formula, and the report's ID.
    ''' </summary>
    Private Class Visto
        ''' <summary>
        ''' These fields are filled by the viewer callback and stay Nothing if no viewer opened.
        ''' </summary>
        Public Tabla As DataTable
        Public Formula As String
        Public ReporteID As String
    End Class

    ''' <summary>
    ''' "Ver Reporte en Pantalla" on the report screen; returns what the viewer showed.
    ''' </summary>
    Private Shared Function VerEnPantalla(r As frmReporteador) As Visto
        ' The report ID is taken before the screen is shown, while the screen still holds it.
        Dim v As New Visto With {.ReporteID = r.ReporteIDActual}
        ' The second argument is alAbrir. Only the viewer is read, and any other modal form is
        ' left as it is.
        Responder(Sub() r.cmdVerRepEnPant.PerformClick(), Sub(f)
                                                              If TypeOf f IsNot frmVisorDeReportes Then Exit Sub
                                                              Dim visor = DirectCast(f, frmVisorDeReportes).CrystalReportViewer1
                                                              ' The viewer's first grid holds the data and its
                                                              ' first label holds the selection formula. An empty
                                                              ' formula means no filter was applied.
                                                              v.Tabla = visor.Controls.OfType(Of DataGridView).First.DataSource
                                                              v.Formula = visor.Controls.OfType(Of Label).First.Text
                                                              ' Closing the viewer ends its modal loop, so the
                                                              ' button click can return.
                                                              f.Close()
                                                          End Sub)
        Return v
    End Function

    ''' <summary>
    ''' Opens a report from its menu item and shows it with no filter.
    ''' </summary>
    Private Shared Function Ver(menu As ToolStripMenuItem) As Visto
        ' v is set only when a report screen opens. If none opens, Nothing is returned.
        Dim v As Visto = Nothing
        Responder(Sub() menu.PerformClick(), Sub(f)
                                                 If TypeOf f IsNot frmReporteador Then Exit Sub
                                                 ' A Responder nested inside a posted callback works,
                                                 ' because each call has its own timer and its own
                                                 ' set of handled forms.
                                                 v = VerEnPantalla(f)
                                                 ' The report screen is closed so that the menu click
                                                 ' returns.
                                                 f.Close()
                                             End Sub)
        Return v
    End Function

    ''' <summary>
    ''' DataTable.Select takes a filter expression. Single throws unless exactly one row matches.
    ''' </summary>
    Private Shared Function Fila(v As Visto, strFiltro As String) As DataRow
        Return v.Tabla.Select(strFiltro).Single
    End Function

    ''' <summary>
    ''' The columns are converted to Decimal in the given order, so the result lines up with an
    ''' expected array.
    ''' </summary>
    Private Shared Function Cifras(fila As DataRow, ParamArray columnas() As String) As Decimal()
        Return columnas.Select(Function(c) CDec(fila(c))).ToArray
    End Function

    ''' <summary>
    ''' A small set of documents (IDs starting with c), left as the program's modules and procedures leave them:
    ''' articles 1 (cost 10, price 25) and 2 (cost 40, price 100) in warehouses A and B; a supplier
    ''' invoice of 10 x 1 and 5 x 2, due 40 days ago, paid 148; order O1 of client C1 (10% off) with
    ''' 4 x 1 and labour 2 x 150, closed; order O2 of client C2 with 3 x 2, one returned, invoiced and
    ''' paid 50 from an advance of 100; invoice F1 of C1 with 2 x 1 for 58, due 100 days ago, paid 30;
    ''' a transfer of 2 x 1 from A to B; an exit of 1 x 2 not applied; other income 15, a supplier
    ''' advance 50 and another expense 20.
    ''' </summary>
    Private Shared Sub Documentos(c As String)
        ' Every ID starts with c, and the reports are filtered by that prefix.
        Dim objSql = Conexion()
        objSql.ConectarBD()
        ' Each § becomes c. The supplier invoice is 10 x 10 = 100 plus 5 x 40 = 200, a 300
        ' subtotal, plus 48 tax, for 348. Applying it puts the 15 units into warehouse A.
        objSql.AgregarModifElimDatos("
INSERT INTO Clientes (ClienteID, Nombre, Email, RegContribuyente, SetupID, Status, Contacto, Direccion1, Direccion2, Ciudad, Estado, CodigoPostal, Pais, Telefono1, Telefono2, PctjeDescuento, DiasDeCredito, LimiteDeCredito, CreditoDisponible, Comentarios)
 VALUES ('§C1', 'Uno §', '', '', 'CSM', 'Activo', '', '', '', '', '', '', '', '', '', 10, 30, 0, 0, ''), ('§C2', 'Dos §', '', '', 'CSM', 'Activo', '', '', '', '', '', '', '', '', '', 0, 0, 0, 0, '');
INSERT INTO Proveedores (ProveedorID, Nombre, Email, RegContribuyente, Status, Contacto, Direccion1, Direccion2, Ciudad, Estado, CodigoPostal, Pais, Telefono1, Telefono2, PctjeDescuento, DiasDeCredito, LimiteDeCredito, CreditoDisponible, Comentarios)
 VALUES ('§P', 'Proveedor §', '', '', 'Activo', '', '', '', '', '', '', '', '', '', 0, 30, 0, 0, '');
INSERT INTO Marcas (MarcaID, Marca, Status) VALUES ('§', 'Marca §', 'A');
INSERT INTO Modelos (MarcaID, ModeloID, Modelo, AnoInicial, AnoFinal, Status) VALUES ('§', '§', 'Modelo §', '2000', '2030', 'A');
INSERT INTO Vehiculos (VehiculoID, Placas, MarcaID, ModeloID, Ano, Color, VIN, SetupID) VALUES ('§V', '§PL', '§', '§', '2020', 'Rojo', '', 'CSM');
INSERT INTO Almacenes (AlmacenID, Nombre, Status, SetupID) VALUES ('§A', 'Principal', 'Activo', 'CSM'), ('§B', 'Otro', 'Activo', 'CSM');
INSERT INTO Localizaciones (AlmacenID, LocalizacionID, Descripcion) VALUES ('§A', 'L', 'Estante'), ('§B', 'L', 'Anaquel');
INSERT INTO Articulos (ArticuloID, Descripcion, CategoriaID, UnidadDeMedidaID, AlmacenDefault, LocalizacionDefault, CodigoDeBarras, CodigoDeFabrica, Costo, AplicarPctjeUtil, PctjeDeUtilidad, Precio, Minimo, Maximo, Status, SetupID)
 VALUES ('§1', 'Balata', 'REF', 'PZA', '§A', 'L', '', '', 10, 'False', 0, 25, 1, 50, 'Activo', 'CSM'), ('§2', 'Disco', 'REF', 'PZA', '§A', 'L', '', '', 40, 'False', 0, 100, 1, 50, 'Activo', 'CSM');
CALL spIngresaDatosPasivoNuevo('§PA', '', '', '§P', CURDATE() - INTERVAL 70 DAY, CURDATE() - INTERVAL 40 DAY, 'F-100', '', 30, 300, 48, 16, 0, 0, 300, 300, 348, 0, 348, 'En Captura');
CALL spIngresaTransaccionPasivo('§PA', 0, '§1', 'Balata', '§A', 'L', 10, 'PZA', 10, 100);
CALL spIngresaTransaccionPasivo('§PA', 0, '§2', 'Disco', '§A', 'L', 5, 'PZA', 40, 200);
CALL spRegistrarPasivoAplicado('§PA');".Replace("§", c))
        ' The connection is closed around AgregarOrdenDeServicio, which is called without it.
        objSql.CerrarBD()
        ' O1 is entered 21 days ago and closed 20 days ago. O2 is entered and closed today.
        For Each orden In {New clsOrdenServicio With {.OrdendeServicioID = c & "O1", .FechaIngreso = Today.AddDays(-21), .FechaCierre = Today.AddDays(-20), .ClienteID = c & "C1", .PctjeDescuento = 10},
                           New clsOrdenServicio With {.OrdendeServicioID = c & "O2", .FechaIngreso = Today, .FechaCierre = Today, .ClienteID = c & "C2"}}
            ' Both orders share the one vehicle, make and model.
            orden.VehiculoID = c & "V"
            orden.Placas = c & "PL"
            orden.MarcaID = c
            orden.ModeloID = c
            AgregarOrdenDeServicio(orden)
        Next
        objSql.ConectarBD()
        ' O1 takes 4 x 25 = 100 of parts and 2 x 150 = 300 of labour. O2 takes 3 discs, one goes
        ' back at cost 40, leaving 2 x 100 = 200, and it is invoiced. F1 is 50 + 8 = 58, and 30 is
        ' paid on it. Advance N of 100 pays 50 of O2's invoice, which is found through the order.
        ' H pays 148 of the 348. The transfer moves 2 from A to B, and exit S9 stays held.
        objSql.AgregarModifElimDatos("
CALL spCrearSalidaDeInventario('§S1', '§O1', '§O1', '§1', 'PZA', 'Balata', '§A', 'L', 4, 10, 25, 100);
CALL spAplicarSalidaDeInventario('§S1');
CALL spAgregarRecursoAOrdenDeServicio('§O1', 'Refacción', '§1', 'PZA', 'Balata', '§A', 'L', 0, 4, 10, 25, 100);
CALL spAgregarRecursoAOrdenDeServicio('§O1', 'Mano de Obra', 'MO', 'HR', 'Afinación', 'N/A', 'N/A', 0, 2, 150, 150, 300);
CALL spCalcularTotalesDeOS('§O1');
UPDATE OrdenesDeServicioHdr SET Status = 'Cerrada' WHERE OrdenDeServicioID = '§O1';
CALL spCrearSalidaDeInventario('§S2', '§O2', '§O2', '§2', 'PZA', 'Disco', '§A', 'L', 3, 40, 100, 300);
CALL spAplicarSalidaDeInventario('§S2');
CALL spAgregarRecursoAOrdenDeServicio('§O2', 'Refacción', '§2', 'PZA', 'Disco', '§A', 'L', 0, 3, 40, 100, 300);
UPDATE OrdenesDeServicioDet SET CantidadUtilizada = CantidadUtilizada - 1, Importe = Importe - (1 * PrecioUnitario) WHERE OrdenDeServicioID = '§O2';
CALL spCrearEntradaDeInventario('§E2', '§O2', '§O2', '§2', 'PZA', 'Regreso de Refacción a Almacén', '§A', 'L', 1, 40, 40);
CALL spAplicarEntradaDeInventario('§E2');
CALL spCalcularTotalesDeOS('§O2');
CALL spCrearFacturaDeOrdenDeServicio('§O2');
UPDATE OrdenesDeServicioHdr SET Status = 'Facturada' WHERE OrdenDeServicioID = '§O2';
CALL spIngresaDatosFacturaNueva('§F1', '', '', '§C1', CURDATE() - INTERVAL 130 DAY, CURDATE() - INTERVAL 100 DAY, 'R1', '', 30, 50, 8, 16, 0, 0, 50, 50, 58, 0, 58, 'En Captura');
CALL spIngresaTransaccionFactura('§F1', '§1', 'Balata', '§A', 'L', 2, 'PZA', 10, 25, 50);
CALL spRegistrarFacturaAplicada('§F1');
INSERT INTO AnticiposDeCtes (AnticipoID, FechaDeRegistro, ClienteID, FormaDePago, Referencia, Importe, Saldo, Status, SetupID) VALUES ('§N', CURDATE() - INTERVAL 3 DAY, '§C2', 'Efectivo', '', 100, 0, 'En Captura', 'CSM');
CALL spRegistrarAnticipoACliente('§N');
INSERT INTO AplicPagosHdr (AplDePagoID, FechaDeAplic, ClienteID, TipoDeAplic, AnticipoID, FechaAnticipo, ImpAnticipo, SaldoAnticipo, FormaDePago, Referencia, ImpPorAplicar, TotalAplicado, Status, SetupID)
 VALUES ('§G1', CURDATE() - INTERVAL 10 DAY, '§C1', 'Pago', '', CURDATE(), 0, 0, 'Efectivo', '', 30, 30, 'En Captura', 'CSM'),
        ('§G2', CURDATE(), '§C2', 'Anticipo', '§N', CURDATE() - INTERVAL 3 DAY, 100, 100, '', '', 50, 50, 'En Captura', 'CSM');
CALL spIngresaTransaccionPago('§G1', '§F1', 'R1', CURDATE() - INTERVAL 130 DAY, 58, 58, 30);
CALL spAplicarPagoACliente('§G1');
CALL spIngresaTransaccionPago('§G2', (SELECT FacturaID FROM OrdenesDeServicioHdr WHERE OrdenDeServicioID = '§O2'), '§O2', CURDATE(), 0, 0, 50);
CALL spAplicarPagoACliente('§G2');
INSERT INTO OtrosIngresos (OtroIngresoID, Fecha, Status, ClienteID, Concepto, FormaDePago, Referencia, Observaciones, Importe, SetupID) VALUES ('§I', CURDATE(), 'En Captura', '§C1', 'Chatarra', 'Efectivo', '', '', 15, 'CSM');
CALL spRegistrarOtrosIngresos('§I');
INSERT INTO AplicPagosProvHdr (AplDePagoID, FechaDeAplic, ProveedorID, TipoDeAplic, AnticipoID, FechaAnticipo, ImpAnticipo, SaldoAnticipo, FormaDePago, Referencia, ImpPorAplicar, TotalAplicado, Status, SetupID)
 VALUES ('§H', CURDATE() - INTERVAL 8 DAY, '§P', 'Pago', '', CURDATE(), 0, 0, 'Transferencia', '', 148, 148, 'En Captura', 'CSM');
CALL spIngresaTransaccionPagoProveedor('§H', '§PA', 'F-100', CURDATE() - INTERVAL 70 DAY, 348, 348, 148);
CALL spAplicarPagoAProveedor('§H');
INSERT INTO AnticiposDeProv (AnticipoID, FechaDeRegistro, ProveedorID, FormaDePago, Referencia, Importe, Saldo, Status, SetupID) VALUES ('§M', CURDATE() - INTERVAL 4 DAY, '§P', 'Efectivo', '', 50, 0, 'En Captura', 'CSM');
CALL spRegistrarAnticipoAProveedor('§M');
INSERT INTO OtrosEgresos (OtroEgresoID, Fecha, Status, ProveedorID, Concepto, FormaDePago, Referencia, Observaciones, Importe, SetupID) VALUES ('§X', CURDATE(), 'En Captura', '§P', 'Luz', 'Efectivo', '', '', 20, 'CSM');
CALL spRegistrarOtrosEgresos('§X');
INSERT INTO TransInventarioHdr (LoteID, TipoDeLote, Fecha, Status, Manejo, DeAlmacen, AAlmacen, TotalCantidad, TotalImporte, FechaCreacion, SetupID, Observaciones)
 VALUES ('§T', 'TR', CURDATE(), 'Retenido', '', '§A', '§B', 2, 20, CURDATE(), 'CSM', ''), ('§S9', 'SA', CURDATE(), 'Retenido', '', '§A', '', 1, 40, CURDATE(), 'CSM', '');
INSERT INTO TransInventarioDet (LoteID, Referencia, ArticuloID, Descripcion, AlmacenID, AAlmacenID, LocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID)
 VALUES ('§T', '', '§1', 'Balata', '§A', '§B', 'L', 'L', 2, 'PZA', CURDATE(), 10, 20, 'Retenida', CURDATE(), 'Transfer_Paso1', 'CSM');
INSERT INTO TransInventarioDet (LoteID, Referencia, ArticuloID, Descripcion, AlmacenID, LocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe, Observaciones, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID)
 VALUES ('§S9', '', '§2', 'Disco', '§A', 'L', 1, 'PZA', CURDATE(), 40, 40, '', 'Retenida', CURDATE(), 'Salida', 'CSM');
CALL spCrearPartidasPasoDosDeTransferenciasDeInventario('§T');
CALL spAplicarTransferenciaDeInventarios('§T');".Replace("§", c))
        ' After this, article 1 has 4 in stock and article 2 has 3, as the report checks expect.
        objSql.CerrarBD()
    End Sub

    <Fact>
    Public Sub CadaReporteDelMenuMuestraEnElVisorLasCifrasDeLosDocumentos()
        Conexion()
        strUsuarioDeSesion = "ADMIN"
        ' Ticks \ 10000 is milliseconds. Mod 10^8 and eight digits give an R-prefixed code that is
        ' new on each run.
        Dim c = "R" & (Now.Ticks \ 10000 Mod 100000000).ToString("00000000")
        Documentos(c)
        ' The main window is shown so its menu items can be clicked.
        Dim marco As New frmMarcoDeTrabajo
        marco.Show()
        Dim ids As New List(Of String)
        ' Each report is opened without a filter: its ID is recorded and its formula must be
        ' empty.
        Dim Reporte = Function(menu As ToolStripMenuItem)
                          Dim v = Ver(menu)
                          ids.Add(v.ReporteID)
                          Assert.Equal("", v.Formula)
                          Return v
                      End Function

        ' Fila fails unless exactly one row matches the filter.
        Assert.Equal("Uno " & c, Fila(Reporte(marco.ClientesToolStripMenuItem1), "ClienteID = '" & c & "C1'")("Nombre"))
        Assert.Equal("Marca " & c, Fila(Reporte(marco.CatalogoDeVehículosToolStripMenuItem), "Placas = '" & c & "PL'")("Marca"))
        Dim orden = Reporte(marco.OrdenDeServicioToolStripMenuItem)
        ' O1 has two rows, the part and then the labour.
        Assert.Equal({"Refacción", "Mano de Obra"}, orden.Tabla.Select("OrdenDeServicioID = '" & c & "O1'").Select(Function(r) r("TipoDeRecurso").ToString))
        ' O2's total is read from the report and reused below for the receivable checks.
        Dim decTotalO2 = CDec(Fila(orden, "OrdenDeServicioID = '" & c & "O2'")("TotalOrdDeServicio"))

        ' Stock: 10 in, 4 + 2 out, 2 moved to B; 5 in, 3 out, 1 back.
        Dim articulos = Reporte(marco.CatálogoDeArtículosToolStripMenuItem)
        ' Article 1: 10 - 4 - 2 = 4, and the transfer does not change the total. Article 2: 5 - 3
        ' + 1 = 3.
        Assert.Equal({4D, 3D}, {CDec(Fila(articulos, "ArticuloID = '" & c & "1'")("Existencia")), CDec(Fila(articulos, "ArticuloID = '" & c & "2'")("Existencia"))})
        Dim existencias = Reporte(marco.ExistenciasDeInventariosToolStripMenuItem)
        ' Warehouse B holds the 2 moved units at cost 10, worth 20.
        Assert.Equal({2D, 20D}, Cifras(Fila(existencias, "ArticuloID = '" & c & "1' And AlmacenID = '" & c & "B'"), "Existencia", "ValorInventario"))
        ' Article 2 is only in A, so there is one row: 3 x 40 = 120.
        Assert.Equal({3D, 120D}, Cifras(Fila(existencias, "ArticuloID = '" & c & "2'"), "Existencia", "ValorInventario"))
        ' 16 = 10 + 5 bought plus the 1 returned. The transfer's 2 are not counted as entries.
        Assert.Equal(16D, CDec(Reporte(marco.EntradasAInventarioToolStripMenuItem).Tabla.Compute("Sum(Cantidad)", "ArticuloID Like '" & c & "%'")))
        Dim salidas = Reporte(marco.SalidasDeInventarioToolStripMenuItem)
        ' Sorted by status, three exits are applied and the one never applied stays held.
        Assert.Equal({"Aplicado", "Aplicado", "Aplicado", "Retenido"}, salidas.Tabla.Select("ArticuloID Like '" & c & "%'", "Status").Select(Function(r) r("Status").ToString))
        ' The transfer has one row, with source and destination warehouse.
        Dim transferencia = Fila(Reporte(marco.TransferenciasDeInventarioToolStripMenuItem), "LoteID = '" & c & "T'")
        Assert.Equal({c & "A", c & "B"}, {transferencia("AlmacenID"), transferencia("AAlmacenID")})
        Assert.Equal(2D, CDec(transferencia("Cantidad")))
        ' Consumption: 4 + 2 of article 1; 3 of article 2 less the 1 returned.
        Dim consumo = Reporte(marco.ConsumoDeRefaccionesToolStripMenuItem)
        ' Article 2's 2 units are valued at cost: 2 x 40 = 80.
        Assert.Equal({6D, 2D, 80D}, {CDec(consumo.Tabla.Compute("Sum(Cantidad)", "ArticuloID = '" & c & "1'")), CDec(consumo.Tabla.Compute("Sum(Cantidad)", "ArticuloID = '" & c & "2'")), CDec(consumo.Tabla.Compute("Sum(Importe)", "ArticuloID = '" & c & "2'"))})
        ' Article 1: 10 in, 4 + 2 out, 4 left. The transfer counts in neither column.
        Assert.Equal({10D, 6D, 4D}, Cifras(Fila(Reporte(marco.CirculaciónDeRefaccionesToolStripMenuItem), "ArticuloID = '" & c & "1'"), "Entradas", "Salidas", "Existencia"))

        ' Profit: O1 sells 400 less 10%, costs 40 of parts and 300 of labour; O2 sells 2 x 100 at 40.
        Dim utilidad = Reporte(marco.UtilidadesPorPeriodoToolStripMenuItem)
        ' O1: parts 100 + labour 300 = 400, less 10%, is 360. The cost is 4 x 10 + 300 = 340, so
        ' the profit is 20.
        Assert.Equal({360D, 340D, 20D}, Cifras(Fila(utilidad, "OrdenDeServicioID = '" & c & "O1'"), "Ventas", "CostoTotal", "Utilidad"))
        ' O2: 2 x 100 = 200 of sales against 2 x 40 = 80 of cost, so the profit is 120.
        Assert.Equal({200D, 80D, 120D}, Cifras(Fila(utilidad, "OrdenDeServicioID = '" & c & "O2'"), "Ventas", "CostoTotal", "Utilidad"))
        ' The invoice of O2 is counted once, with its order; F1 adds 50 at 20 to C1.
        Dim porCliente = Reporte(marco.RentabilidadPorClienteToolStripMenuItem)
        ' C1: 360 + 50 = 410 of sales and 340 + 20 = 360 of cost, from one order and one invoice.
        Assert.Equal({410D, 360D, 1D, 1D}, Cifras(Fila(porCliente, "ClienteID = '" & c & "C1'"), "Ventas", "Costo", "NumOrdenes", "NumFacturas"))
        ' C2's invoice comes from its order, so NumFacturas is 0.
        Assert.Equal({200D, 80D, 1D, 0D}, Cifras(Fila(porCliente, "ClienteID = '" & c & "C2'"), "Ventas", "Costo", "NumOrdenes", "NumFacturas"))
        Dim porArticulo = Reporte(marco.RentabilidadPorRefacciónToolStripMenuItem)
        ' Article 1: 4 + 2 = 6 sold for 100 + 50 = 150, at cost 6 x 10 = 60.
        Assert.Equal({6D, 150D, 60D}, Cifras(Fila(porArticulo, "ArticuloID = '" & c & "1'"), "CantidadVendida", "Ventas", "Costo"))
        Assert.Equal({2D, 200D, 80D}, Cifras(Fila(porArticulo, "ArticuloID = '" & c & "2'"), "CantidadVendida", "Ventas", "Costo"))

        ' Balances by age: F1 owes 28, 100 days past due; O2's invoice owes its total less 50, due
        ' today; the supplier invoice owes 200, 40 days past due.
        Dim antiguedad = Reporte(marco.AntiguedadDeSaldosToolStripMenuItem)
        ' 58 - 30 = 28, 100 days late, so it falls in the over-90 column.
        Assert.Equal({28D, 100D, 28D, 0D}, Cifras(Fila(antiguedad, "ClienteID = '" & c & "C1'"), "Saldo", "DiasVencidos", "MasDe90", "PorVencer"))
        ' The balance equals the not-yet-due column, so none of it is late.
        Assert.Equal({decTotalO2 - 50D, decTotalO2 - 50D}, Cifras(Fila(antiguedad, "ClienteID = '" & c & "C2'"), "Saldo", "PorVencer"))
        ' 348 - 148 = 200, 40 days late, so it falls in the 31-60 column.
        Assert.Equal({200D, 40D, 200D}, Cifras(Fila(Reporte(marco.AntiguedadDeSaldosToolStripMenuItem1), "ProveedorID = '" & c & "P'"), "Saldo", "DiasVencidos", "De31a60"))

        ' Statements: charges less payments and advances received, as a running balance.
        Dim cuentaClientes = Reporte(marco.EstadoDeCuentaDeClientesToolStripMenuItem)
        ' C1 has one invoice row and then one payment row.
        Assert.Equal({"Factura", "Pago"}, cuentaClientes.Tabla.Select("ClienteID = '" & c & "C1'").Select(Function(r) r("Movimiento").ToString))
        ' C2's balance subtracts the whole 100 advance. Applying 50 of it to the invoice is not
        ' subtracted again.
        Assert.Equal({28D, decTotalO2 - 100D}, {CDec(cuentaClientes.Tabla.Select("ClienteID = '" & c & "C1'").Last()("Saldo")), CDec(cuentaClientes.Tabla.Select("ClienteID = '" & c & "C2'").Last()("Saldo"))})
        ' 348 - 148 paid - 50 advance = 150.
        Assert.Equal(150D, CDec(Reporte(marco.EstadoDeCuentaDeProveedoresToolStripMenuItem).Tabla.Select("ProveedorID = '" & c & "P'").Last()("Saldo")))
        ' Money in: payment 30, advance 100, other 15 (applying the advance moves none); out: 148, 50, 20.
        Dim dinero = Reporte(marco.IngreosVsEgresosToolStripMenuItem)
        ' In: 30 + 100 + 15 = 145. Out: 148 + 50 + 20 = 218.
        Assert.Equal({145D, 218D}, {CDec(dinero.Tabla.Compute("Sum(Ingreso)", "ClienteProveedorID Like '" & c & "%'")), CDec(dinero.Tabla.Compute("Sum(Egreso)", "ClienteProveedorID Like '" & c & "%'"))})

        ' Each report keeps its own filter templates.
        Assert.Equal({"1", "2", "3", "5", "9", "6", "7", "8", "10", "11", "4", "14", "12", "13", "16", "17", "18", "15"}, ids)
        marco.Dispose()
    End Sub

    ''' <summary>
    ''' The report screen as modReportes.MostrarReporte sets it up, shown (not modal).
    ''' </summary>
    Private Shared Function Reporteador(strReporteID As String, reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument, strTabla As String, Optional strVista As String = Nothing) As frmReporteador
        ' The report ID and the report object are set before the screen is shown.
        Dim r As New frmReporteador With {.ReporteIDActual = strReporteID, .ReporteActual = reporte}
        r.SetNombreReporte(strTabla)
        ' The query reads strVista when one is given, but the criteria and the table name stay
        ' strTabla.
        r.SetQueryReporte("Select * From " & If(strVista, strTabla))
        r.Show()
        ' DoEvents lets the screen finish loading its fields and templates before the test drives
        ' it.
        Application.DoEvents()
        Return r
    End Function

    ''' <summary>
    ''' Picks a field, an operator and its values as the user would, and adds the criterion. Returns the
    ''' criterion the screen showed before it was added.
    ''' </summary>
    Private Shared Function Criterio(r As frmReporteador, strCampo As String, strOperador As String, fijar As Action) As String
        ' Matching the ending after a dot selects only the field named exactly strCampo, whatever
        ' its table prefix. Every other field is deselected.
        For Each campo As ListViewItem In r.lvCamposDeTablas.Items
            campo.Selected = campo.Text.EndsWith("." & strCampo)
        Next
        r.cboOperadoRelacional.Text = strOperador
        ' The values are set after the operator, because the operator decides which inputs apply.
        fijar()
        ' The preview criterion is read before the add button is clicked.
        Dim strCriterio = r.txtCriterio.Text
        r.cmdAgregarFiltro.PerformClick()
        Return strCriterio
    End Function

    <Fact>
    Public Sub FiltroDeCadaTipoDeCampoYOperadorLlegaAlReporteComoFormula()
        Conexion()
        ' Report 13 reads a view whose name differs from the table name used in the criteria.
        Dim r = Reporteador("13", New rptAntigSaldosCliente, "vwrptAntigSaldosClientes", "vwrptantiguedadsaldosclientes")
        r.TabControl1.SelectedIndex = 1
        ' In the preview a string has no quotes. In the formula it is quoted, as checked below.
        Assert.Equal("vwrptAntigSaldosClientes.Nombre = Uno", Criterio(r, "Nombre", "Igual a", Sub() r.txtString.Text = "Uno"))
        Assert.Equal("vwrptAntigSaldosClientes.Saldo >= 12.5", Criterio(r, "Saldo", "Mayor o igual que ", Sub() r.txtNumero.Value = 12.5D))
        ' The time of day on the first date is dropped. Entre becomes >= and <= joined with And.
        Assert.Equal("vwrptAntigSaldosClientes.FechaVencimiento >= DateTime(2026, 1, 5) And vwrptAntigSaldosClientes.FechaVencimiento <= DateTime(2026, 2, 1)",
                     Criterio(r, "FechaVencimiento", "Entre", Sub()
                                                                  r.dtpFecha.Value = #1/5/2026 10:30:00 AM#
                                                                  r.dtpAFecha.Value = #2/1/2026#
                                                              End Sub))
        Assert.Equal("vwrptAntigSaldosClientes.DiasVencidos <> 30", Criterio(r, "DiasVencidos", "Diferente a", Sub() r.txtNumero.Value = 30))
        ' A negative number keeps its sign in the criterion.
        Assert.Equal("vwrptAntigSaldosClientes.De1a30 < -1", Criterio(r, "De1a30", "Menor que", Sub() r.txtNumero.Value = -1))

        ' The last criterion is taken out again; the rest reach the report joined with And.
        r.lvFiltro.Items(5).Selected = True
        ' Index 5 is the De1a30 row. Entre fills two rows, so the five criteria make six.
        r.cmEliminarFiltro.PerformClick()
        Dim v = VerEnPantalla(r)
        ' In the formula, fields are in braces, strings are in single quotes, and criteria are
        ' joined by And.
        Assert.Equal("{vwrptAntigSaldosClientes.Nombre} = 'Uno' And {vwrptAntigSaldosClientes.Saldo} >= 12.5 And " &
                     "{vwrptAntigSaldosClientes.FechaVencimiento} >= DateTime(2026, 1, 5) And {vwrptAntigSaldosClientes.FechaVencimiento} <= DateTime(2026, 2, 1) And " &
                     "{vwrptAntigSaldosClientes.DiasVencidos} <> 30", v.Formula)
        ' The table name comes from SetNombreReporte, not from the view used in the query.
        Assert.Equal("vwrptAntigSaldosClientes", v.Tabla.TableName)
        r.Close()
    End Sub

    <Fact>
    Public Sub PlantillaSeGrabaSeCargaSeRegrabaYSeBorra()
        Conexion()
        ' This ID is new on each run, so the templates start empty for this report.
        Dim id = "P" & (Now.Ticks \ 10000 Mod 100000000).ToString("00000000")
        ' Column 0 of the template grid holds the template name.
        Dim Plantillas = Function(forma As frmReporteador) forma.dgvSelPlantilla.Rows.Cast(Of DataGridViewRow).Select(Function(f) f.Cells(0).Value.ToString)
        Dim r = Reporteador(id, New rptClientes, "vwrptClientes")
        r.TabControl1.SelectedIndex = 1
        ' Saving is refused with one box while there are no criteria.
        Assert.Equal({"Deben definirse criterios de filtro para grabar la plantilla"}, Responder(Sub() r.cmdGrabarPlantilla.PerformClick()))
        Criterio(r, "ClienteID", "Igual a", Sub() r.txtString.Text = "C1")
        ' Entre on a number uses both number boxes, giving >= 10 and <= 30.
        Criterio(r, "DiasDeCredito", "Entre", Sub()
                                                  r.txtNumero.Value = 10
                                                  r.txtANumero.Value = 30
                                              End Sub)
        ' Cancelled name: nothing is saved.
        Assert.Empty(Responder(Sub() r.cmdGrabarPlantilla.PerformClick(), Sub(f) DirectCast(f, frmNombrePlantilla).cmdCancelar.PerformClick()))
        ' Cancelling the name dialog saves nothing.
        Assert.Empty(Plantillas(r))
        ' Builds a callback that types the given name into the name dialog and accepts it.
        Dim Nombrar = Function(strNombre As String) Sub(f As Form)
                                                            Dim nombre As frmNombrePlantilla = f
                                                            nombre.txtNombreDePlantilla.Text = strNombre
                                                            nombre.cmdAceptar.PerformClick()
                                                        End Sub
        ' The name dialog opens first, and then one confirmation box appears.
        Assert.Equal({"La plantilla ha sido guardada"}, Responder(Sub() r.cmdGrabarPlantilla.PerformClick(), Nombrar("Mis clientes")))
        Assert.Equal({"Mis clientes"}, Plantillas(r))
        r.Close()

        ' Opened again, the template brings its criteria back to the formula; saved without its first
        ' criterion, it keeps its name.
        r = Reporteador(id, New rptClientes, "vwrptClientes")
        ' Loading with no row chosen brings in the only template listed.
        Assert.Equal({"La plantilla ha sido cargada"}, Responder(Sub() r.cmdCargarPlantilla.PerformClick()))
        ' The name box shows the template name so that a later save can reuse it.
        Assert.Equal("Mis clientes", r.txtNombreDePlatilla.Text)
        ' The template's three criteria are restored to the formula, string first.
        Assert.Equal("{vwrptClientes.ClienteID} = 'C1' And {vwrptClientes.DiasDeCredito} >= 10 And {vwrptClientes.DiasDeCredito} <= 30", VerEnPantalla(r).Formula)
        ' Row 0 is the ClienteID criterion.
        r.lvFiltro.Items(0).Selected = True
        r.cmEliminarFiltro.PerformClick()
        ' No name dialog appears this time, because the loaded template keeps its name.
        Assert.Equal({"La plantilla ha sido guardada"}, Responder(Sub() r.cmdGrabarPlantilla.PerformClick()))
        r.Close()

        ' The screen is reopened to show that the shortened template was saved.
        r = Reporteador(id, New rptClientes, "vwrptClientes")
        Responder(Sub() r.cmdCargarPlantilla.PerformClick())
        ' Only the DiasDeCredito criteria are left.
        Assert.Equal("{vwrptClientes.DiasDeCredito} >= 10 And {vwrptClientes.DiasDeCredito} <= 30", VerEnPantalla(r).Formula)

        ' With a second template beside it, deleting the first leaves the second listed, and it loads.
        r.cmdLimpiarPlantilla.PerformClick()
        ' After clearing, one new criterion is saved under a second name.
        Criterio(r, "ClienteID", "Igual a", Sub() r.txtString.Text = "C2")
        Responder(Sub() r.cmdGrabarPlantilla.PerformClick(), Nombrar("Otros clientes"))
        ' The template list is on tab 0.
        r.TabControl1.SelectedIndex = 0
        ' Row 0 is the first template, Mis clientes.
        r.dgvSelPlantilla.CurrentCell = r.dgvSelPlantilla.Rows(0).Cells(0)
        ' The delete asks for a confirmation, which Responder answers Yes.
        Assert.Equal({"La plantilla se elimnará permantentemente, ¿desea continuar?"}, Responder(Sub() r.cmdEliminarPlantilla.PerformClick()))
        ' Only the second template is still listed.
        Assert.Equal({"Otros clientes"}, Plantillas(r))
        ' Loading now brings in the second template's one criterion.
        Responder(Sub() r.cmdCargarPlantilla.PerformClick())
        Assert.Equal("{vwrptClientes.ClienteID} = 'C2'", VerEnPantalla(r).Formula)
        r.TabControl1.SelectedIndex = 0
        ' The second delete is also confirmed Yes, which leaves the list empty.
        Responder(Sub() r.cmdEliminarPlantilla.PerformClick())
        Assert.Empty(Plantillas(r))
        r.Close()
        Dim objSql = Conexion()
        objSql.ConectarBD()
        ' Both header and detail rows must be gone for this report ID. The count is compared as
        ' text.
        Assert.Equal("0", objSql.ConsultarUnDato("Select (Select Count(*) From PlantillasRepHdr Where ReporteID = @id) + (Select Count(*) From PlantillasRepDet Where ReporteID = @id) as dato", New MySqlParameter("@id", id)))
        objSql.CerrarBD()
    End Sub

End Class
