Imports MySql.Data.MySqlClient

Module modTransInventarioHdr

    ''' <summary>
    ''' Both fields are shared by all routines in the module: objSql is the one connection object
    ''' each routine opens and closes, and listaParametros is cleared and refilled by each routine
    ''' that uses it, so two of those routines must not fill it at the same time.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos
    Private listaParametros As New List(Of MySqlParameter)

    ''' <summary>
    ''' Asks the database function SigNumDeLoteDeInv for the next lot number; returns an empty
    ''' string if the connection cannot be opened.
    ''' </summary>
    Public Function SigNumDeLoteDeTransacciónDeInv() As String

        Dim strSigNumero As String = ""
        Dim strSql As String = "Select SigNumDeLoteDeInv() as Dato"

        If objSql.ConectarBD Then
            strSigNumero = objSql.ConsultarUnDato(strSql)
            objSql.CerrarBD
        End If

        Return strSigNumero

    End Function

    ''' <summary>
    ''' Inserts one header row from the transaction object, binding each named placeholder to its
    ''' property (ID becomes LoteID, AlmacenOrigen becomes DeAlmacen, AlmacenDestino becomes
    ''' AAlmacen). Nothing is written if ConectarBD fails, and the caller is not told.
    ''' </summary>
    Public Sub AgregarTransInventarioHdr(ByRef Transaccion As clsTranssaccionesInventario)

        Dim StrSql As String = "Insert Into TransInventarioHdr (LoteID, TipoDeLote, Fecha, Status, Manejo, DeAlmacen, AAlmacen, TotalCantidad, TotalImporte, FechaCreacion, SetupID, Observaciones) " &
                                "Values (@LoteID, @TipoDeLote, @Fecha, @Status, @Manejo, @DeAlmacen, @AAlmacen, @TotalCantidad, @TotalImporte, @FechaCreacion, @SetupID, @Observaciones)"
        listaParametros.Clear()
        With Transaccion
            listaParametros.Add(New MySqlParameter("@LoteID", .ID))
            listaParametros.Add(New MySqlParameter("@TipoDeLote", .TipoTransaccion))
            listaParametros.Add(New MySqlParameter("@Fecha", .Fecha))
            listaParametros.Add(New MySqlParameter("@Status", .Status))
            listaParametros.Add(New MySqlParameter("@Manejo", .Manejo))
            listaParametros.Add(New MySqlParameter("@DeAlmacen", .AlmacenOrigen))
            listaParametros.Add(New MySqlParameter("@AAlmacen", .AlmacenDestino))
            listaParametros.Add(New MySqlParameter("@TotalCantidad", .TotalCantidad))
            listaParametros.Add(New MySqlParameter("@TotalImporte", .TotalImporte))
            listaParametros.Add(New MySqlParameter("@FechaCreacion", .FechaCreacion))
            listaParametros.Add(New MySqlParameter("@SetupID", .SetupID))
            listaParametros.Add(New MySqlParameter("@Observaciones", .Observaciones))

        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(StrSql, listaParametros)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Rewrites every header column except SetupID for the row whose LoteID equals the object's ID;
    ''' if no row matches, nothing changes.
    ''' </summary>
    Public Sub ActualizarTransInventarioHdr(ByRef transaccionInventario As clsTranssaccionesInventario)

        Dim StrSql As String = "Update TransInventarioHdr Set  TipoDeLote = @TipoDeLote, Fecha = @Fecha, Status = @Status, Manejo = @Manejo, DeAlmacen = @DeAlmacen, AAlmacen = @AAlmacen, TotalCantidad = @TotalCantidad, TotalImporte = @TotalImporte, " &
                                "FechaCreacion = @FechaCreacion, Observaciones = @Observaciones where LoteID = @LoteID"
        listaParametros.Clear()
        With transaccionInventario
            listaParametros.Add(New MySqlParameter("@TipoDeLote", .TipoTransaccion))
            listaParametros.Add(New MySqlParameter("@Fecha", .Fecha))
            listaParametros.Add(New MySqlParameter("@Status", .Status))
            listaParametros.Add(New MySqlParameter("@Manejo", .Manejo))
            listaParametros.Add(New MySqlParameter("@DeAlmacen", .AlmacenOrigen))
            listaParametros.Add(New MySqlParameter("@AAlmacen", .AlmacenDestino))
            listaParametros.Add(New MySqlParameter("@TotalCantidad", .TotalCantidad))
            listaParametros.Add(New MySqlParameter("@TotalImporte", .TotalImporte))
            listaParametros.Add(New MySqlParameter("@FechaCreacion", .FechaCreacion))
            listaParametros.Add(New MySqlParameter("@Observaciones", .Observaciones))
            listaParametros.Add(New MySqlParameter("@LoteID", .ID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(StrSql, listaParametros)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Removes only the header row; the detail lines in TransInventarioDet are removed by
    ''' BorrarDetalleDeTransInventarioHdr, so deleting a lot completely takes both calls.
    ''' </summary>
    Public Sub BorrarTransInventarioHdr(ByVal strLoteID As String)

        Dim strSql As String = "Delete From TransInventarioHdr where LoteID = @LoteID"
        Dim Parametro As New MySqlParameter("@LoteID", strLoteID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, Parametro)
            objSql.CerrarBD()
        End If

    End Sub

    Public Sub BorrarDetalleDeTransInventarioHdr(ByVal strLoteID As String)

        Dim strSql As String = "Delete From TransInventarioDet where LoteID = @LoteID"
        Dim Parametro As New MySqlParameter("@LoteID", strLoteID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, Parametro)
            objSql.CerrarBD()
        End If


    End Sub

    ''' <summary>
    ''' Loads the header for a lot into a new object. If several rows came back, each loop pass
    ''' overwrites the same fields, so the last row's values win, and SetupID is not copied. When
    ''' the lot is missing or the connection fails, an empty new object is returned instead of
    ''' Nothing, so callers must inspect its fields rather than test for Nothing.
    ''' </summary>
    Public Function ObtenerDatosDeTransInventarioHdr(ByVal strLoteID As String) As clsTranssaccionesInventario

        Dim strSql As String = "Select * From TransInventarioHdr Where LoteID = @LoteID"
        Dim Parametro As New MySqlParameter("@LoteID", strLoteID)
        Dim datos As DataTable

        If objSql.ConectarBD Then
            datos = objSql.ObtenerDatos(strSql, Parametro)
            objSql.CerrarBD()
            If datos.Rows.Count > 0 Then
                Dim encabezado As New clsTranssaccionesInventario
                With encabezado
                    For Each renglon As DataRow In datos.Rows
                        .ID = renglon.Item("LoteID")
                        .TipoTransaccion = renglon.Item("TipoDeLote")
                        .Fecha = renglon.Item("Fecha")
                        .Status = renglon.Item("Status")
                        .Manejo = renglon.Item("Manejo")
                        .AlmacenOrigen = renglon.Item("DeAlmacen")
                        .AlmacenDestino = renglon.Item("AAlmacen")
                        .TotalCantidad = renglon.Item("TotalCantidad")
                        .TotalImporte = renglon.Item("TotalImporte")
                        .FechaCreacion = renglon.Item("FechaCreacion")
                        .Observaciones = renglon.Item("Observaciones")
                    Next
                End With
                Return encabezado
            End If
        End If

        Return New clsTranssaccionesInventario

    End Function

    ''' <summary>
    ''' Counts header rows for the lot; when the connection cannot be opened intTotal stays 0 and
    ''' the lot is reported as absent.
    ''' </summary>
    Public Function ExisteTransInventarioHdr(ByVal strLoteID As String) As Boolean

        Dim strSql As String = "Select Count(LoteID) as Dato From TransInventarioHdr Where LoteID = @LoteID"
        Dim Parametro As New MySqlParameter("@LoteID", strLoteID)
        Dim intTotal As Integer
        If objSql.ConectarBD Then
            intTotal = Convert.ToInt32(objSql.ConsultarUnDato(strSql, Parametro))
            objSql.CerrarBD()
        End If

        Return intTotal > 0

    End Function

    ''' <summary>
    ''' Returns the detail rows for the lot, or an empty DataTable with no columns when the
    ''' connection fails.
    ''' </summary>
    Public Function ObtenerDetalleDeTransaccion(ByVal strLoteID As String) As DataTable

        Dim strSql As String = "Select * From TransInventarioDet Where LoteID = @LoteID"
        Dim parametro As New MySqlParameter("@LoteID", strLoteID)

        If objSql.ConectarBD Then
            Dim dt As DataTable = objSql.ObtenerDatos(strSql, parametro)
            objSql.CerrarBD()
            Return dt
        End If

        Return New DataTable

    End Function

    ''' <summary>
    ''' Replaces all detail lines of a lot: the stored lines for strIDTrans are deleted, then each
    ''' row of detalleTransaaccion is inserted under that same LoteID, whatever LoteID the row
    ''' itself carries. The table must have the columns Referencia, ArticuloID, Descripcion,
    ''' AlmacenID, LocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe,
    ''' Observaciones, StatusPartida, FechaCreacion and TipoDeTransaccion; SetupID is always written
    ''' as "CSM".
    ''' </summary>
    Public Sub GrabarDatosDetalleTransaccion(ByVal detalleTransaaccion As DataTable, ByVal strIDTrans As String)

        Dim strSqlDelete As String = "Delete From TransInventarioDet where LoteID = @LoteID"
        Dim ParametroDelete As New MySqlParameter("@LoteID", strIDTrans)

        Dim strSqlInsert As String = "Insert Into TransInventarioDet (LoteID, Referencia, ArticuloID, Descripcion, AlmacenID, LocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe, Observaciones, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID) " &
                                     "Values (@LoteID, @Referencia, @ArticuloID, @Descripcion, @AlmacenID, @LocalizacionID, @Cantidad, @UnidadDeMedidaID, @FechaTrans, @CostoUnitario, @Importe, @Observaciones, @StatusPartida, @FechaCreacion, @TipoDeTransaccion, @SetupID)"

        If objSql.ConectarBD Then

            ' The delete and the inserts go in one transaction: if a line fails, the stored lines stay.
            Dim intGrabadas As Integer = 0
            ' intGrabadas counts only the inserts that AgregarModifElimDatos reports as
            ' successful; an exception leaves it short of the row count, and that is what sends
            ' the Finally block to roll back.
            Try
                objSql.AgregarModifElimDatos("Start Transaction")
                objSql.AgregarModifElimDatos(strSqlDelete, ParametroDelete)

                For Each partida As DataRow In detalleTransaaccion.Rows

                    listaParametros.Clear()
                    listaParametros.Add(New MySqlParameter("@LoteID", strIDTrans))
                    listaParametros.Add(New MySqlParameter("@Referencia", partida.Item("Referencia")))
                    listaParametros.Add(New MySqlParameter("@ArticuloID", partida.Item("ArticuloID")))
                    listaParametros.Add(New MySqlParameter("@Descripcion", partida.Item("Descripcion")))
                    listaParametros.Add(New MySqlParameter("@AlmacenID", partida.Item("AlmacenID")))
                    listaParametros.Add(New MySqlParameter("@LocalizacionID", partida.Item("LocalizacionID")))
                    listaParametros.Add(New MySqlParameter("@Cantidad", partida.Item("Cantidad")))
                    listaParametros.Add(New MySqlParameter("@UnidadDeMedidaID", partida.Item("UnidadDeMedidaID")))
                    ' FechaTrans and FechaCreacion go through ToString and then CDate, so a cell
                    ' holding either a date or date text becomes a Date; a cell CDate cannot parse
                    ' throws and rolls the whole batch back.
                    listaParametros.Add(New MySqlParameter("@FechaTrans", CDate(partida.Item("FechaTrans").ToString)))
                    listaParametros.Add(New MySqlParameter("@CostoUnitario", partida.Item("CostoUnitario")))
                    listaParametros.Add(New MySqlParameter("@Importe", partida.Item("Importe")))
                    listaParametros.Add(New MySqlParameter("@Observaciones", partida.Item("Observaciones")))
                    listaParametros.Add(New MySqlParameter("@StatusPartida", partida.Item("StatusPartida")))
                    listaParametros.Add(New MySqlParameter("@FechaCreacion", CDate(partida.Item("FechaCreacion").ToString)))
                    listaParametros.Add(New MySqlParameter("@TipoDeTransaccion", partida.Item("TipoDeTransaccion")))
                    listaParametros.Add(New MySqlParameter("@SetupID", "CSM"))

                    ' Indexes 8 and 13 are the FechaTrans and FechaCreacion parameters, in the
                    ' order they were added above; if a parameter is inserted or moved, these
                    ' indexes must change to keep the two dates typed as DATE.
                    listaParametros(8).MySqlDbType = MySqlDbType.Date
                    listaParametros(13).MySqlDbType = MySqlDbType.Date

                    If objSql.AgregarModifElimDatos(strSqlInsert, listaParametros) Then intGrabadas += 1

                Next
            Finally
                ' Commit happens only when every row was inserted. With 3 rows and 2 successes, 2
                ' ≠ 3, so the delete and both inserts are rolled back. An empty table gives 0 = 0,
                ' so the delete commits and the lot is left with no detail lines.
                objSql.AgregarModifElimDatos(If(intGrabadas = detalleTransaaccion.Rows.Count, "Commit", "Rollback"))
                objSql.CerrarBD()
            End Try
        End If

    End Sub

End Module
