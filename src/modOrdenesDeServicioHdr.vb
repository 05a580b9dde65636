' Persists and reads the header record of service orders in the OrdenesDeServicioHdr table. That
' record holds the vehicle, client, template, follow-up scheduling, and the totals for parts,
' other costs, labour, discount, tax, payments and balance. A caller can take the next order
' number from the database function SigNumDeOrdenDeServicio, insert a clsOrdenServicio, update it
' by OrdenDeServicioID, read it back, test whether it exists, mark it closed, or list one client's
' orders. Every method opens the shared module-level connection, runs one statement and closes it
' again. When ConectarBD returns False, writes are skipped without notice and reads fall back to
' empty or default results.
Imports MySql.Data.MySqlClient

Module modOrdenesDeServicioHdr

    ''' <summary>
    ''' One connection object serves every method in this module. Each method opens and closes it
    ''' around its own statement, so no connection is held open between calls.
    ''' </summary>
    Dim objSql As clsConexionABaseDeDatos = New clsConexionABaseDeDatos

    ''' <summary>
    ''' Returns the value produced by the database function SigNumDeOrdenDeServicio as text, or an
    ''' empty string when the connection cannot be opened.
    ''' </summary>
    Public Function SigNumDeOrdenDeServicio() As String
        Dim strSql As String
        Dim strSig As String = ""

        ' The SELECT evaluates the database function and names its single result column Dato;
        ' ConsultarUnDato hands that one value back.
        strSql = "Select SigNumDeOrdenDeServicio() as Dato"
        If objSql.ConectarBD Then
            strSig = objSql.ConsultarUnDato(strSql).ToString
            objSql.CerrarBD()
        End If

        Return strSig
    End Function

    ''' <summary>
    ''' Inserts one new header row covering all 37 columns, including OrdenDeServicioID and SetupID,
    ''' which the update below never changes. The parameter list is local here, so each call starts
    ''' with an empty set.
    ''' </summary>
    Public Sub AgregarOrdenDeServicio(ordenServicion As clsOrdenServicio)
        Dim strSql As String
        Dim listaParametros As List(Of MySqlParameter) = New List(Of MySqlParameter)

        ' Each placeholder matches its column name with an @ prefix added. The extra spaces inside
        ' the strings only line the two lists up and do not change the SQL.
        strSql = "Insert Into OrdenesDeServicioHdr (OrdenDeServicioID, FechaDeIngreso,     FechaDeCierre,      FechaDeEntrega, Status, " &
                                                  "            ClienteID,          Placas,             MarcaID, ModeloID, " &
                                                  "          Ano,                Color,              PlantillaOSID, NombrePlantillaOS, " &
                                                  " DescripDeServicio,  SeguimientoCte,     SigServicioEn, TipoDeSecuenciaSeg, " &
                                                  "FechaProxServicio,  Gasolina,           Kilometraje, Observaciones, " &
                                                  "     TotalRefacciones,   TotalOtrosGastos,   TotalManoDeObra, SubTotal, " &
                                                  "          PctjeDescuento,     ImporteDeDscto,     SubTotalConDcto, PctjeDeImpuesto, " &
                                                  "   Impuestos,          TotalOrdDeServicio, TotalPagos, Saldo,              FacturaID, " &
                                                  "         VIN,                VehiculoID,      SetupID) " &
                  "Values (@OrdenDeServicioID, @FechaDeIngreso,    @FechaDeCierre,     @FechaDeEntrega, @Status, " &
                          "           @ClienteID,         @Placas,            @MarcaID, @ModeloID, " &
                          "         @Ano,               @Color,             @PlantillaOSID, @NombrePlantillaOS, " &
                          "@DescripDeServicio, @SeguimientoCte,    @SigServicioEn, @TipoDeSecuenciaSeg," &
                          "@FechaProxServicio, @Gasolina,          @Kilometraje, @Observaciones, " &
                          "    @TotalRefacciones,  @TotalOtrosGastos,  @TotalManoDeObra, @SubTotal, " &
                          "         @PctjeDescuento,    @ImporteDeDscto,    @SubTotalConDcto, @PctjeDeImpuesto, " &
                          "  @Impuestos,         @TotalOrdDeServicio,@TotalPagos, @Saldo,             @FacturaID, " &
                          "        @VIN,               @VehiculoID,     @SetupID)"

        ' Parameters are added in the same order as the column list. This order matters because
        ' the Date overrides below find their parameters by position.
        With ordenServicion
            listaParametros.Add(New MySqlParameter("@OrdenDeServicioID", .OrdendeServicioID))
            listaParametros.Add(New MySqlParameter("@FechaDeIngreso", .FechaIngreso))
            listaParametros.Add(New MySqlParameter("@FechaDeCierre", .FechaCierre))
            listaParametros.Add(New MySqlParameter("@FechaDeEntrega", .FechaEntrega))
            listaParametros.Add(New MySqlParameter("@Status", .Status))
            listaParametros.Add(New MySqlParameter("@ClienteID", .ClienteID))
            listaParametros.Add(New MySqlParameter("@Placas", .Placas))
            listaParametros.Add(New MySqlParameter("@MarcaID", .MarcaID))
            listaParametros.Add(New MySqlParameter("@ModeloID", .ModeloID))
            listaParametros.Add(New MySqlParameter("@Ano", .Ano))
            listaParametros.Add(New MySqlParameter("@Color", .Color))
            listaParametros.Add(New MySqlParameter("@PlantillaOSID", .PlantillaOSID))
            listaParametros.Add(New MySqlParameter("@NombrePlantillaOS", .NombrePlantillaOS))
            listaParametros.Add(New MySqlParameter("@DescripDeServicio", .DescripcionDeServicio))
            listaParametros.Add(New MySqlParameter("@SeguimientoCte", .SeguimientoCte))
            listaParametros.Add(New MySqlParameter("@SigServicioEn", .SiguienteServicioEn))
            listaParametros.Add(New MySqlParameter("@TipoDeSecuenciaSeg", .TipoDeSecuenciaSeg))
            listaParametros.Add(New MySqlParameter("@FechaProxServicio", .FechaProxServicio))
            listaParametros.Add(New MySqlParameter("@Gasolina", .Gasolina))
            listaParametros.Add(New MySqlParameter("@Kilometraje", .Kilometraje))
            listaParametros.Add(New MySqlParameter("@Observaciones", .Observaciones))
            listaParametros.Add(New MySqlParameter("@TotalRefacciones", .TotalRefacciones))
            listaParametros.Add(New MySqlParameter("@TotalOtrosGastos", .TotalOtrosGastos))
            listaParametros.Add(New MySqlParameter("@TotalManoDeObra", .TotalManoObra))
            listaParametros.Add(New MySqlParameter("@SubTotal", .SubTotal))
            listaParametros.Add(New MySqlParameter("@PctjeDescuento", .PctjeDescuento))
            listaParametros.Add(New MySqlParameter("@ImporteDeDscto", .ImporteDescuento))
            listaParametros.Add(New MySqlParameter("@SubTotalConDcto", .SubTotalConDescuento))
            listaParametros.Add(New MySqlParameter("@PctjeDeImpuesto", .PctjeImpuesto))
            listaParametros.Add(New MySqlParameter("@Impuestos", .Impuesto))
            listaParametros.Add(New MySqlParameter("@TotalOrdDeServicio", .TotalOrdenDeServicio))
            listaParametros.Add(New MySqlParameter("@TotalPagos", .TotalPagos))
            listaParametros.Add(New MySqlParameter("@Saldo", .Saldo))
            listaParametros.Add(New MySqlParameter("@FacturaID", .FacturaID))
            listaParametros.Add(New MySqlParameter("@VIN", .VIN))
            listaParametros.Add(New MySqlParameter("@VehiculoID", .VehiculoID))
            listaParametros.Add(New MySqlParameter("@SetupID", .SetupID))
        End With

        ' Positions 1, 2 and 3 are FechaDeIngreso, FechaDeCierre and FechaDeEntrega, and position
        ' 17 is FechaProxServicio. Typing them as Date makes the driver send only the date part of
        ' each value. Adding or removing a parameter ahead of one of these positions shifts the
        ' indexes, and the wrong parameter would then be retyped.
        listaParametros(1).MySqlDbType = MySqlDbType.Date
        listaParametros(2).MySqlDbType = MySqlDbType.Date
        listaParametros(3).MySqlDbType = MySqlDbType.Date
        listaParametros(17).MySqlDbType = MySqlDbType.Date

        ' As with the other writes, the insert is skipped without notice when the connection
        ' fails.
        If (objSql.ConectarBD) Then
            objSql.AgregarModifElimDatos(strSql, listaParametros)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Rewrites every header column except OrdenDeServicioID, which selects the row, and SetupID,
    ''' which keeps its inserted value. If no row has that ID, nothing changes.
    ''' </summary>
    Public Sub ActualizarOrdenDeServicio(ordendeServicio As clsOrdenServicio)
        Dim strSql As String
        Dim listaParametros As List(Of MySqlParameter) = New List(Of MySqlParameter)

        strSql = "Update OrdenesDeServicioHdr Set " &
            " FechaDeIngreso = @FechaDeIngreso," &
            " FechaDeCierre = @FechaDeCierre," &
            " FechaDeEntrega = @FechaDeEntrega," &
            " Status = @Status," &
            " ClienteID = @ClienteID," &
            " Placas = @Placas," &
            " MarcaID = @MarcaID," &
            " ModeloID = @ModeloID," &
            " Ano = @Ano," &
            " Color = @Color," &
            " VehiculoID = @VehiculoID," &
            " VIN = @VIN," &
            " PlantillaOSID = @PlantillaOSID," &
            " NombrePlantillaOS = @NombrePlantillaOS," &
            " DescripDeServicio = @DescripDeServicio," &
            " SeguimientoCte = @SeguimientoCte," &
            " SigServicioEn = @SigServicioEn," &
            " TipoDeSecuenciaSeg = @TipoDeSecuenciaSeg," &
            " FechaProxServicio = @FechaProxServicio," &
            " Gasolina = @Gasolina," &
            " Kilometraje = @Kilometraje," &
            " Observaciones = @Observaciones," &
            " TotalRefacciones = @TotalRefacciones," &
            " TotalOtrosGastos = @TotalOtrosGastos," &
            " TotalManoDeObra = @TotalManoDeObra," &
            " SubTotal = @SubTotal," &
            " PctjeDescuento = @PctjeDescuento," &
            " ImporteDeDscto = @ImporteDeDscto," &
            " SubTotalConDcto = @SubTotalConDcto," &
            " PctjeDeImpuesto = @PctjeDeImpuesto," &
            " Impuestos = @Impuestos," &
            " TotalOrdDeServicio = @TotalOrdDeServicio," &
            " TotalPagos = @TotalPagos," &
            " Saldo = @Saldo," &
            " FacturaID = @FacturaID " &
            " Where OrdenDeServicioID = @OrdenDeServicioID"

        ' The key parameter is added last, after the SET values, so positions 0 to 34 line up with
        ' the SET columns in their written order.
        With ordendeServicio
            listaParametros.Add(New MySqlParameter("@FechaDeIngreso", .FechaIngreso))
            listaParametros.Add(New MySqlParameter("@FechaDeCierre", .FechaCierre))
            listaParametros.Add(New MySqlParameter("@FechaDeEntrega", .FechaEntrega))
            listaParametros.Add(New MySqlParameter("@Status", .Status))
            listaParametros.Add(New MySqlParameter("@ClienteID", .ClienteID))
            listaParametros.Add(New MySqlParameter("@Placas", .Placas))
            listaParametros.Add(New MySqlParameter("@MarcaID", .MarcaID))
            listaParametros.Add(New MySqlParameter("@ModeloID", .ModeloID))
            listaParametros.Add(New MySqlParameter("@Ano", .Ano))
            listaParametros.Add(New MySqlParameter("@Color", .Color))
            listaParametros.Add(New MySqlParameter("@VehiculoID", .VehiculoID))
            listaParametros.Add(New MySqlParameter("@VIN", .VIN))
            listaParametros.Add(New MySqlParameter("@PlantillaOSID", .PlantillaOSID))
            listaParametros.Add(New MySqlParameter("@NombrePlantillaOS", .NombrePlantillaOS))
            listaParametros.Add(New MySqlParameter("@DescripDeServicio", .DescripcionDeServicio))
            listaParametros.Add(New MySqlParameter("@SeguimientoCte", .SeguimientoCte))
            listaParametros.Add(New MySqlParameter("@SigServicioEn", .SiguienteServicioEn))
            listaParametros.Add(New MySqlParameter("@TipoDeSecuenciaSeg", .TipoDeSecuenciaSeg))
            listaParametros.Add(New MySqlParameter("@FechaProxServicio", .FechaProxServicio))
            listaParametros.Add(New MySqlParameter("@Gasolina", .Gasolina))
            listaParametros.Add(New MySqlParameter("@Kilometraje", .Kilometraje))
            listaParametros.Add(New MySqlParameter("@Observaciones", .Observaciones))
            listaParametros.Add(New MySqlParameter("@TotalRefacciones", .TotalRefacciones))
            listaParametros.Add(New MySqlParameter("@TotalOtrosGastos", .TotalOtrosGastos))
            listaParametros.Add(New MySqlParameter("@TotalManoDeObra", .TotalManoObra))
            listaParametros.Add(New MySqlParameter("@SubTotal", .SubTotal))
            listaParametros.Add(New MySqlParameter("@PctjeDescuento", .PctjeDescuento))
            listaParametros.Add(New MySqlParameter("@ImporteDeDscto", .ImporteDescuento))
            listaParametros.Add(New MySqlParameter("@SubTotalConDcto", .SubTotalConDescuento))
            listaParametros.Add(New MySqlParameter("@PctjeDeImpuesto", .PctjeImpuesto))
            listaParametros.Add(New MySqlParameter("@Impuestos", .Impuesto))
            listaParametros.Add(New MySqlParameter("@TotalOrdDeServicio", .TotalOrdenDeServicio))
            listaParametros.Add(New MySqlParameter("@TotalPagos", .TotalPagos))
            listaParametros.Add(New MySqlParameter("@Saldo", .Saldo))
            listaParametros.Add(New MySqlParameter("@FacturaID", .FacturaID))

            listaParametros.Add(New MySqlParameter("@OrdenDeServicioID", .OrdendeServicioID))
        End With

        ' The date positions differ from AgregarOrdenDeServicio. The three dates start at 0
        ' instead of 1 because the key is not first here. FechaProxServicio sits at 18 instead of
        ' 17 because VehiculoID and VIN are added ahead of it in this list.
        listaParametros(0).MySqlDbType = MySqlDbType.Date
        listaParametros(1).MySqlDbType = MySqlDbType.Date
        listaParametros(2).MySqlDbType = MySqlDbType.Date
        listaParametros(18).MySqlDbType = MySqlDbType.Date


        If (objSql.ConectarBD) Then
            objSql.AgregarModifElimDatos(strSql, listaParametros)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Loads the header with the given OrdenDeServicioID into a new clsOrdenServicio. When the
    ''' connection fails or no row matches, a fresh clsOrdenServicio with default values is returned
    ''' instead of Nothing. Callers that must tell these cases apart can call
    ''' ExisteOrdenDeServicioHdr first.
    ''' </summary>
    Public Function ObtenerDatosDeOrdenDeServicioHdr(strOrdenDeServicioID As String) As clsOrdenServicio
        Dim strSql As String
        Dim paramOrdenDeServicioID As MySqlParameter
        Dim dt As DataTable

        ' The ID is passed as a parameter, so its text never becomes part of the SQL string.
        strSql = "Select * From OrdenesDeServicioHdr Where OrdenDeServicioID = @OrdenDeServicioID"
        paramOrdenDeServicioID = New MySqlParameter("@OrdenDeServicioID", strOrdenDeServicioID)
        If objSql.ConectarBD Then
            dt = objSql.ObtenerDatos(strSql, paramOrdenDeServicioID)
            ' Closing here is fine because the DataTable already holds the returned rows.
            objSql.CerrarBD()
            If dt.Rows.Count > 0 Then
                Dim ordenDeServicio As clsOrdenServicio = New clsOrdenServicio

                With ordenDeServicio
                    ' The ID is matched by equality, so one row is expected; if several came back,
                    ' the values of the last one would remain in the object.
                    For Each RegistroActual As DataRow In dt.Rows
                        .OrdendeServicioID = RegistroActual.Item("OrdenDeServicioID")
                        .FechaIngreso = RegistroActual.Item("FechaDeIngreso")
                        .FechaCierre = RegistroActual.Item("FechaDeCierre")
                        .FechaEntrega = RegistroActual.Item("FechaDeEntrega")
                        .Status = RegistroActual.Item("Status")
                        .ClienteID = RegistroActual.Item("ClienteID")
                        .Placas = RegistroActual.Item("Placas")
                        .MarcaID = RegistroActual.Item("MarcaID")
                        .ModeloID = RegistroActual.Item("ModeloID")
                        .Ano = RegistroActual.Item("Ano")
                        .Color = RegistroActual.Item("Color")
                        .VIN = RegistroActual.Item("VIN")
                        .VehiculoID = RegistroActual.Item("VehiculoID")
                        .PlantillaOSID = RegistroActual.Item("PlantillaOSID")
                        .NombrePlantillaOS = RegistroActual.Item("NombrePlantillaOS")
                        .DescripcionDeServicio = RegistroActual.Item("DescripDeServicio")
                        .SeguimientoCte = RegistroActual.Item("SeguimientoCte")
                        .SiguienteServicioEn = RegistroActual.Item("SigServicioEn")
                        .TipoDeSecuenciaSeg = RegistroActual.Item("TipoDeSecuenciaSeg")
                        .FechaProxServicio = RegistroActual.Item("FechaProxServicio")
                        .Gasolina = RegistroActual.Item("Gasolina")
                        .Kilometraje = RegistroActual.Item("Kilometraje")
                        .Observaciones = RegistroActual.Item("Observaciones")
                        .TotalRefacciones = RegistroActual.Item("TotalRefacciones")
                        .TotalOtrosGastos = RegistroActual.Item("TotalOtrosGastos")
                        .TotalManoObra = RegistroActual.Item("TotalManoDeObra")
                        .SubTotal = RegistroActual.Item("SubTotal")
                        .PctjeDescuento = RegistroActual.Item("PctjeDescuento")
                        .ImporteDescuento = RegistroActual.Item("ImporteDeDscto")
                        .SubTotalConDescuento = RegistroActual.Item("SubTotalConDcto")
                        .Impuesto = RegistroActual.Item("Impuestos")
                        .PctjeImpuesto = RegistroActual.Item("PctjeDeImpuesto")
                        .TotalOrdenDeServicio = RegistroActual.Item("TotalOrdDeServicio")
                        .TotalPagos = RegistroActual.Item("TotalPagos")
                        .Saldo = RegistroActual.Item("Saldo")
                        .FacturaID = RegistroActual.Item("FacturaID")
                    Next

                End With
                Return ordenDeServicio
            End If
        End If

        Return New clsOrdenServicio
    End Function

    ''' <summary>
    ''' Counts header rows with the given ID and reports whether there is at least one. If the
    ''' connection fails, intCuantos keeps its default of 0, so the answer is False, the same as for
    ''' a missing order.
    ''' </summary>
    Public Function ExisteOrdenDeServicioHdr(strOrdenDeServicioID As String) As Boolean
        Dim strSql As String
        Dim paramOrdenDeServicioID As MySqlParameter
        Dim intCuantos As Integer

        ' Count yields 0 rather than an empty result when nothing matches, so a number always
        ' comes back once the query runs.
        strSql = "Select Count(OrdenDeServicioID) as Dato From OrdenesDeServicioHdr Where OrdenDeServicioID = @OrdenDeServicioID"

        paramOrdenDeServicioID = New MySqlParameter("@OrdenDeServicioID", strOrdenDeServicioID)

        If objSql.ConectarBD Then
            ' Convert.ToInt32 turns the count, whatever numeric type the driver returns, into an
            ' Integer.
            intCuantos = Convert.ToInt32(objSql.ConsultarUnDato(strSql, paramOrdenDeServicioID))
            objSql.CerrarBD()
        End If

        Return (intCuantos > 0)

    End Function

    ''' <summary>
    ''' Sets only Status, to the literal 'Cerrada', for the given order and leaves its dates and
    ''' totals unchanged; an unknown ID changes no rows.
    ''' </summary>
    Public Sub CambiarElStatusDeLaOrdenDeServicioACerrada(strOrdenServicio As String)
        Dim strSql As String
        Dim paramOrdenDeServicioID As MySqlParameter

        strSql = "Update ordenesdeserviciohdr Set Status = 'Cerrada' Where OrdenDeServicioID = @OrdenDeServicioID"

        paramOrdenDeServicioID = New MySqlParameter("@OrdenDeServicioID", strOrdenServicio)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, paramOrdenDeServicioID)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Returns one row per service order of the given client, ordered by OrdenDeServicioID, with
    ''' brand and model names taken from Marcas and Modelos for display.
    ''' </summary>
    Public Function ObtenerOrdenesDeServicioDeCliente(strClienteID As String) As DataTable
        Dim dt As DataTable
        Dim strSql As String
        Dim paramCliente As MySqlParameter

        paramCliente = New MySqlParameter("@ClienteID", strClienteID)
        ' Starting from an empty table means the caller receives an empty DataTable, not Nothing,
        ' when the connection cannot be opened.
        dt = New DataTable

        ' The outer joins keep orders whose MarcaID or ModeloID has no match; for those orders
        ' Marca or Modelo comes back as Null. Clientes is joined, but none of its columns are
        ' selected.
        strSql = "Select O.OrdenDeServicioID , " &
                 "       O.FechaDeIngreso, " &
                 "       O.Status, " &
                 "       MA.Marca, " &
                 "       MO.Modelo, " &
                 "       O.Ano, " &
                 "       O.Color, " &
                 "       O.Placas  " &
                 " From ordenesdeserviciohdr O " &
                 "       Left Outer join Clientes C On O.ClienteID = C.ClienteID " &
                 "       Left Outer Join Marcas MA On O.MarcaID = MA.MarcaID " &
                 "       Left Outer Join Modelos MO On O.ModeloID = MO.ModeloID " &
                 " Where O.ClienteID = @ClienteID ORder by OrdenDeServicioID"


        ' Only when the connection opens is the empty table replaced by whatever ObtenerDatos
        ' returns.
        If objSql.ConectarBD Then
            dt = objSql.ObtenerDatos(strSql, paramCliente)
            objSql.CerrarBD()
        End If

        Return dt
    End Function
End Module
