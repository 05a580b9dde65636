' Stores, reads, checks and applies payment applications kept as one header row in AplicPagosHdr
' plus detail rows in aplicpagosdet, all through one shared connection object and one module-level
' parameter list. Inserting or updating writes the header first, then GuardarDetallePagos deletes
' every stored detail of that payment ID and re-inserts each in-memory detail through a stored
' procedure, so stored details end up matching the list passed in. Each operation opens the
' connection, runs its statement and closes it again; when opening fails the step is skipped
' without an error. Reading returns a filled object, or a new empty ClsPagos when nothing is
' found.
Imports MySql.Data.MySqlClient

Module modPagos

    'Objeto que conecta a la base de datos
    Dim objSql As New clsConexionABaseDeDatos

    'Lista que almacena los parametros que seran enviados a la consulta sql 
    Private ListaParametros As New List(Of MySqlParameter)

    'Funcion que devuelve el siguiente numero de pagoID 
    Friend Function SigNumDePago() As String

        'Inicializando valones de la funcion 
        SigNumDePago = ""

        'Confirmando conexion con la base de datos
        If objSql.ConectarBD Then

            'Obteniendo siguiente numero de id 
            SigNumDePago = objSql.ConsultarUnDato("Select SigIDDePago() as Dato")

            'Cerrar la conexion a la base de datos
            objSql.CerrarBD()

        End If
    End Function

    'Guarda los datos de un pago 
    Friend Sub AgregarPago(ByRef buferPago As ClsPagos)

        'Declaracion de cuerpo de la consulta 
        Dim sqlConsultaAgregar As String = "Insert Into AplicPagosHdr (AplDePagoID, FechaDeAplic, ClienteID, TipoDeAplic, AnticipoID, FechaAnticipo, ImpAnticipo, " &
                                           "SaldoAnticipo, FormaDePago, Referencia, ImpPorAplicar, TotalAplicado, Status, SetupID) " &
                                           "Values (@AplDePagoID, @FechaDeAplic, @ClienteID, @TipoDeAplic, @AnticipoID, @FechaAnticipo, @ImpAnticipo, @SaldoAnticipo, " &
                                           "@FormaDePago, @Referencia, @ImpPorAplicar, @TotalAplicado, @Status, @SetupID)"

        ' ListaParametros is shared by every routine in the module, and GuardarDetallePagos clears
        ' and refills it too, so it must be cleared here before the header values are added.
        ListaParametros.Clear()

        'Agregando los valores de cada parametro a la lista de parametros 
        With buferPago

            ListaParametros.Add(New MySqlParameter("@AplDePagoID", .PagoID))
            ' Dates are sent as text in year-month-day form, so a month of 3 and a day of 5 end in
            ' "-03-05", whatever the machine's regional date format.
            ListaParametros.Add(New MySqlParameter("@FechaDeAplic", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@ClienteID", .ClienteID))
            ListaParametros.Add(New MySqlParameter("@TipoDeAplic", .TipoAplicacion))
            ListaParametros.Add(New MySqlParameter("@AnticipoID", .AnticipoID))
            ' FechaAnticipo is formatted the same way whatever TipoAplicacion holds, so it needs a
            ' usable date value even when no advance is involved.
            ListaParametros.Add(New MySqlParameter("@FechaAnticipo", .FechaAnticipo.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@ImpAnticipo", .ImporteAnticipo))
            ListaParametros.Add(New MySqlParameter("@SaldoAnticipo", .SaldoAnticipo))
            ListaParametros.Add(New MySqlParameter("@FormaDePago", .FormaDePago))
            ListaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParametros.Add(New MySqlParameter("@ImpPorAplicar", .ImportePorAplicar))
            ListaParametros.Add(New MySqlParameter("@TotalAplicado", .TotalAplicado))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@SetupID", .SetupID))

        End With

        'Ejecutando la consula en la base de datos
        If objSql.ConectarBD = True Then

            ' If the connection fails, no header is written, but the detail step below still runs.
            objSql.AgregarModifElimDatos(sqlConsultaAgregar, ListaParametros)
            objSql.CerrarBD()

        End If

        ' Runs after the header connection is closed and outside the If, so details are rewritten
        ' even when the header insert was skipped.
        GuardarDetallePagos(buferPago.PagoID, buferPago.DatellesPago)

    End Sub

    ''' <summary>
    ''' Replaces the payment's details in two phases: BorrarDetalles removes all stored rows, then
    ''' each item in listaDetalles is inserted through the stored procedure on one connection.
    ''' </summary>
    Private Sub GuardarDetallePagos(strPagoID As String, listaDetalles As List(Of ClsPagos.ClsPagosDet))

        'Borrar detalles anteriores del movimiento 
        BorrarDetalles(strPagoID)

        ' Arguments are positional in the CALL, so their order here must match the procedure's
        ' parameter order; the names must match those added in the loop.
        Dim stConsulta As String = "Call spIngresaTransaccionPago (@PagoId, @Factura, @Referencia, @FechaFactura, @ImporteFactura, @Saldo, @ImporteAPagar)"

        ' BorrarDetalles has already opened and closed its own connection, so this reopens objSql
        ' for the inserts.
        If objSql.ConectarBD Then

            For Each detalle As ClsPagos.ClsPagosDet In listaDetalles

                ' Cleared on each pass because the list is reused; without it the second detail
                ' would send fourteen parameters with duplicate names.
                ListaParametros.Clear()

                ListaParametros.Add(New MySqlParameter("@PagoId", strPagoID))
                ListaParametros.Add(New MySqlParameter("@Factura", detalle.NoFactura))
                ListaParametros.Add(New MySqlParameter("@Referencia", detalle.Refer))
                ListaParametros.Add(New MySqlParameter("@FechaFactura", detalle.FechaFactura.ToString("yyyy-MM-dd")))
                ListaParametros.Add(New MySqlParameter("@ImporteFactura", detalle.ImporteFactura))
                ListaParametros.Add(New MySqlParameter("@Saldo", detalle.SaldoFactura))
                ListaParametros.Add(New MySqlParameter("@ImporteAPagar", detalle.ImportePagar))

                ' One procedure call per detail. With an empty list only the deletion happens, so
                ' saving with no details leaves the payment with none stored.
                objSql.AgregarModifElimDatos(stConsulta, ListaParametros)

            Next

            objSql.CerrarBD()
        End If
    End Sub

    'Borra el registro de un pago 
    Friend Sub BorrarPago(ststrAplDePagoID As String)
        ' Deletes only the header row; detail rows are removed only by BorrarDetalles, which this
        ' routine does not call.
        Dim paramStrAplDePagoID As New MySqlParameter("@AplDePagoID", ststrAplDePagoID)
        Dim sqlConsultaBorrar As String = "Delete From AplicPagosHdr where AplDePagoID = @AplDePagoID"

        If objSql.ConectarBD = True Then

            objSql.AgregarModifElimDatos(sqlConsultaBorrar, paramStrAplDePagoID)
            objSql.CerrarBD()

        End If
    End Sub

    'Borra los detalles de un pago 
    Private Sub BorrarDetalles(strPagoID As String)

        ' Removes every detail of the payment; matching zero rows, as for a new payment, is not an
        ' error.
        Dim sqlConsultaBorrar As String = "Delete From aplicpagosdet where AplDePagoID = @AplDePagoID"
        Dim paramStrAplDePagoID As New MySqlParameter("@AplDePagoID", strPagoID)

        If objSql.ConectarBD Then

            objSql.AgregarModifElimDatos(sqlConsultaBorrar, paramStrAplDePagoID)
            objSql.CerrarBD()

        End If
    End Sub


    'Consulta los datos y el detalle de un pago 
    Friend Function ObtenerDatosDePago(strAplDePagoID As String) As ClsPagos

        'Declaracion de objetos locales 
        Dim tblPagos As New DataTable
        ' Filled in the same connection as the header, but only used when the header query returns
        ' a row.
        Dim tblDetallesPagos As New DataTable


        'Consuta los datos del encabezado 
        Dim sqlConsultaEncabezado As String = "Select * From AplicPagosHdr Where AplDePagoID = @AplDePagoID"
        'Consulta los detalles del pago
        Dim sqlConsultaDetalles As String = "Select * From aplicpagosdet Where AplDePagoID = @AplDePagoID"

        'Declaracion de los parametros de la consulta 
        Dim paramStrAplDePagoID As New MySqlParameter("@AplDePagoID", strAplDePagoID)

        If objSql.ConectarBD Then

            tblPagos = objSql.ObtenerDatos(sqlConsultaEncabezado, paramStrAplDePagoID)
            ' Both reads share one parameter object and run before the connection is closed, so
            ' the table copies are used afterwards without a live connection.
            tblDetallesPagos = objSql.ObtenerDatos(sqlConsultaDetalles, paramStrAplDePagoID)


            'Cerrando conexion con base de datos 
            objSql.CerrarBD()

            'Agregando los datos del encabezado del pago a un objeto 
            If tblPagos.Rows.Count > 0 Then

                ' Built only when a header row exists; otherwise the function falls through and
                ' returns a new empty ClsPagos, which callers see the same way whether the ID is
                ' missing or the connection failed.
                Dim oPago As ClsPagos = New ClsPagos

                With oPago

                    ' AplDePagoID is expected to match at most one row; if several did, the last
                    ' row's values would remain.
                    For Each DtRow As DataRow In tblPagos.Rows

                        ' Header column names differ from property names, for example FechaDeAplic
                        ' fills Fecha and ImpPorAplicar fills ImportePorAplicar.
                        .PagoID = DtRow("AplDePagoID")
                        .Fecha = DtRow("FechaDeAplic")
                        .ClienteID = DtRow("ClienteID")
                        .TipoAplicacion = DtRow("TipoDeAplic")
                        .AnticipoID = DtRow("AnticipoID")
                        .FechaAnticipo = DtRow("FechaAnticipo")
                        .ImporteAnticipo = DtRow("ImpAnticipo")
                        .SaldoAnticipo = DtRow("SaldoAnticipo")
                        .FormaDePago = DtRow("FormaDePago")
                        .Referencia = DtRow("Referencia")
                        .ImportePorAplicar = DtRow("ImpPorAplicar")
                        .TotalAplicado = DtRow("TotalAplicado")
                        .Status = DtRow("Status")

                    Next

                    'Agrega los detalles del pagos 
                    If tblDetallesPagos.Rows.Count > 0 Then

                        ' Each detail row becomes a new ClsPagosDet appended to DatellesPago,
                        ' which must already be an instantiated list on the new ClsPagos.
                        For Each detalle As DataRow In tblDetallesPagos.Rows

                            Dim obDetalle As New ClsPagos.ClsPagosDet

                            obDetalle.PagoID = detalle("AplDePagoID")
                            ' Detail columns are NoFactura, Referencia, ImporteDeFactura and
                            ' SaldoDeFactura here, while the stored procedure receives them as
                            ' @Factura, @Referencia, @ImporteFactura and @Saldo.
                            obDetalle.NoFactura = detalle("NoFactura")
                            obDetalle.FechaFactura = detalle("FechaFactura")
                            obDetalle.Refer = detalle("Referencia")
                            obDetalle.ImporteFactura = detalle("ImporteDeFactura")
                            obDetalle.SaldoFactura = detalle("SaldoDeFactura")
                            obDetalle.ImportePagar = detalle("ImporteAPagar")

                            .DatellesPago.Add(obDetalle)

                        Next

                    End If



                End With


                ' Returned from inside the If so the empty-object return below is reached only
                ' when no header was found or the connection failed.
                Return oPago

            End If


        End If

        'Si se ejecuta esta parte es porque no hubo datos 
        Return New ClsPagos

    End Function

    'Determina si existe o no un pago  
    Friend Function ExistePago(strAplDePagoID As String) As Boolean

        'Declaracion de varibales locales
        Dim sqlConsulta As String = "Select Count(AplDePagoID) as Dato From AplicPagosHdr Where AplDePagoID = @AplDePagoID"
        ' The parameter keeps the name paramNumEmpleado; it carries the payment ID for the count
        ' query.
        Dim paramNumEmpleado As New MySqlParameter("@AplDePagoID", strAplDePagoID)
        ' Stays 0 when the connection fails, so the function then returns False instead of raising
        ' an error.
        Dim intRegistros As Integer = 0

        'Conectar base de datos 
        If objSql.ConectarBD Then

            'Obtiene el numero de registros con parametros
            intRegistros = Convert.ToInt32(objSql.ConsultarUnDato(sqlConsulta, paramNumEmpleado))

            'Cerrar conexion a la base de datos
            objSql.CerrarBD()

        End If

        'Devolviendo valores de la funcion
        Return intRegistros > 0

    End Function

    'actualiza un pago
    Friend Sub ActualizarPago(ByRef buferPago As ClsPagos)

        'Declaracion de cuerpo de la consulta 
        Dim sqlConsultaActualizar As String = "Update AplicPagosHdr Set" &
                                                " FechaDeAplic = @FechaDeAplic," &
                                                " ClienteID = @ClienteID," &
                                                " TipoDeAplic = @TipoDeAplic," &
                                                " AnticipoID = @AnticipoID," &
                                                " FechaAnticipo = @FechaAnticipo," &
                                                " ImpAnticipo = @ImpAnticipo," &
                                                " SaldoAnticipo = @SaldoAnticipo," &
                                                " FormaDePago = @FormaDePago," &
                                                " Referencia = @Referencia," &
                                                " ImpPorAplicar = @ImpPorAplicar," &
                                                " TotalAplicado = @TotalAplicado," &
                                                " Status = @Status," &
                                                " SetupID = @SetupID" &
                                                " where AplDePagoID = @AplDePagoID"

        ' Cleared first for the same reason as in AgregarPago, since the list still holds whatever
        ' the last call left in it.
        ListaParametros.Clear()

        'Agregando los valores de cada parametro a la lista de parametros 
        With buferPago

            ' Unlike the insert, the payment ID is not among the SET values; it only selects the
            ' row in the WHERE clause.
            ListaParametros.Add(New MySqlParameter("@FechaDeAplic", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@ClienteID", .ClienteID))
            ListaParametros.Add(New MySqlParameter("@TipoDeAplic", .TipoAplicacion))
            ListaParametros.Add(New MySqlParameter("@AnticipoID", .AnticipoID))
            ListaParametros.Add(New MySqlParameter("@FechaAnticipo", .FechaAnticipo.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@ImpAnticipo", .ImporteAnticipo))
            ListaParametros.Add(New MySqlParameter("@SaldoAnticipo", .SaldoAnticipo))
            ListaParametros.Add(New MySqlParameter("@FormaDePago", .FormaDePago))
            ListaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParametros.Add(New MySqlParameter("@ImpPorAplicar", .ImportePorAplicar))
            ListaParametros.Add(New MySqlParameter("@TotalAplicado", .TotalAplicado))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ' SetupID is rewritten on update, so the caller's object must carry the current value
            ' or the stored one is overwritten.
            ListaParametros.Add(New MySqlParameter("@SetupID", .SetupID))
            ' Added last because it is used only in the WHERE clause; MySQL parameters bind by
            ' name, so their position in the list does not matter.
            ListaParametros.Add(New MySqlParameter("@AplDePagoID", .PagoID))

        End With

        'Ejecutando la consula en la base de datos
        If objSql.ConectarBD = True Then

            ' Updates zero rows without error when no header has this ID.
            objSql.AgregarModifElimDatos(sqlConsultaActualizar, ListaParametros)
            objSql.CerrarBD()

        End If

        ' As in AgregarPago, details are deleted and re-inserted after the header, even when the
        ' header update was skipped.
        GuardarDetallePagos(buferPago.PagoID, buferPago.DatellesPago)

    End Sub

    ''' <summary>
    ''' Passes only the payment ID to spAplicarPagoACliente; this code does not check that the
    ''' payment exists or has been saved first.
    ''' </summary>
    Friend Sub AplicarPagoACliente(strAplDePagoID As String)


        Dim stQuery As String = "Call spAplicarPagoACliente(@PagoID)"
        Dim param As New MySqlParameter("@PagoID", strAplDePagoID)

        'Realizar la consulta 
        If objSql.ConectarBD Then
            ' A failed connection skips the procedure call with no error reported back to the
            ' caller.
            objSql.AgregarModifElimDatos(stQuery, param)
            objSql.CerrarBD()

        End If


    End Sub

End Module
