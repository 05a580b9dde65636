''' <summary>
''' Handles inventory and unit-of-measure database work for the rest of the program through the
''' shared objSql helper. Every routine follows the same order: open with ConectarBD, run one or
''' more parameterized statements or stored procedures, then close with CerrarBD, doing nothing when
''' the connection cannot be opened. Lot entries and exits are posted by stored procedures. Stock
''' and cost are read as single values converted with Val, so a failed connection leaves them at
''' zero. Unit-of-measure routines insert, update, delete and read UnidadesDeMedida rows, and can
''' check whether a unit is still used by six other tables.
''' </summary>
Module modInventarios

    ''' <summary>
    ''' Module-wide parameter list reused by the add and update routines for units; each of them
    ''' clears it before refilling it, while the other routines build their own local parameters.
    ''' </summary>
    Dim ListaParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)
    ''' <summary>
    ''' Single connection helper shared by every routine in the module; each routine closes it again
    ''' before returning, so no connection stays open between calls.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

    ''' <summary>
    ''' Posts a lot's inventory entry through a stored procedure, passing the lot ID with
    ''' surrounding spaces trimmed. The confirmation message only appears when the connection
    ''' opened; if ConectarBD fails, nothing runs and no message is shown.
    ''' </summary>
    Friend Sub AplicarEntradaDeInventario(strLoteID As String)
        Dim strQuery As String = "Call spAplicarEntradaDeInventario(@LoteID)"
        Dim Parametro As New MySql.Data.MySqlClient.MySqlParameter("@LoteID", Trim(strLoteID))

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strQuery, Parametro)
            objSql.CerrarBD()
            MsgBox("La entrada de Inventarios se a aplicado correctamente", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the entry routine but calls the exit procedure, and shows no message
    ''' afterwards.
    ''' </summary>
    Friend Sub AplicarSalidaDeInventario(strLoteID As String)
        Dim strQuery As String = "Call spAplicarSalidaDeInventario(@LoteID)"
        Dim Parametro As New MySql.Data.MySqlClient.MySqlParameter("@LoteID", Trim(strLoteID))

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strQuery, Parametro)
            objSql.CerrarBD()

        End If
    End Sub

    ''' <summary>
    ''' Reads the stock of one article at one warehouse and location and reports whether it covers
    ''' the requested quantity. All three IDs are trimmed before being bound.
    ''' </summary>
    Friend Function HayExistenciaEnInventarios(strAlmacen As String, strLocalizacion As String, strArticulo As String, dblCantidad As Double) As Boolean
        Dim strQuery As String
        Dim dblExistenciaActual As Double = 0.0
        Dim blnExistencia As Boolean = False
        Dim lstParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        strQuery = "Select Existencia as Dato From ExistenciasDeInventarios Where ArticuloID = @ArticuloID And AlmacenID = @AlmacenID And LocalizacionID = @LocalizacionID"
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ArticuloID", Trim(strArticulo)))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@AlmacenID", Trim(strAlmacen)))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@LocalizacionID", Trim(strLocalizacion)))

        If objSql.ConectarBD = True Then
            ' Val turns the single returned value into a Double; if the connection cannot be
            ' opened, dblExistenciaActual keeps its initial 0.
            dblExistenciaActual = Val(objSql.ConsultarUnDato(strQuery, lstParametros))
            objSql.CerrarBD()
        End If

        ' An equal amount counts as enough. With stock 5, asking for 5 or 3 returns True, while
        ' asking for 7 returns False. With a failed connection the stock is 0, so only a quantity
        ' of 0 or less passes.
        If dblExistenciaActual >= dblCantidad Then
            blnExistencia = True
        Else
            blnExistencia = False
        End If

        Return blnExistencia
    End Function


    ''' <summary>
    ''' Returns the Costo column of Articulos for the trimmed article ID; the result stays 0.0 when
    ''' the connection cannot be opened.
    ''' </summary>
    Friend Function CostoUnitarioDeArticulo(strArticulo As String) As Double
        Dim strQuery As String
        Dim dblCostoUnitario As Double = 0.0
        Dim Parametro As New MySql.Data.MySqlClient.MySqlParameter("@ArticuloID", Trim(strArticulo))

        strQuery = "Select Costo as Dato From Articulos Where ArticuloID = @ArticuloID"

        If objSql.ConectarBD = True Then
            dblCostoUnitario = Val(objSql.ConsultarUnDato(strQuery, Parametro))
            objSql.CerrarBD()
        End If

        Return dblCostoUnitario
    End Function

    ''' <summary>
    ''' Returns the stock amount for a warehouse, location and article, using the same lookup as
    ''' HayExistenciaEnInventarios. The IDs are bound as given, without Trim, so they must match the
    ''' stored keys exactly.
    ''' </summary>
    Friend Function ExistenciaArticulos(strAlmcacenId As String, strLocalizacionID As String, strArticuloID As String) As Double
        Dim dblCantidad As Double = 0.0
        Dim strQuery As String = "select Existencia as Dato 
                                from existenciasdeinventarios
                                Where AlmacenID = @AlmacenID and
	                            LocalizacionID = @LocalizacionID and 
                                ArticuloID = @ArticuloID"
        Dim lstParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@AlmacenID", strAlmcacenId))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@LocalizacionID", strLocalizacionID))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ArticuloID", strArticuloID))


        'Codigo de ejecución...
        If objSql.ConectarBD = True Then
            ' Val converts the returned value; if the connection fails, the initial 0.0 is
            ' returned.
            dblCantidad = Val(objSql.ConsultarUnDato(strQuery, lstParametros))

            objSql.CerrarBD()
        End If

        Return dblCantidad
    End Function

    ''' <summary>
    ''' Runs the same stock lookup as ExistenciaArticulos but returns a Decimal. Val's Double result
    ''' is converted implicitly on assignment.
    ''' </summary>
    Friend Function ConsultarExistencia(parAlmacen As String, parLocalizacion As String, parArticulo As String) As Decimal
        Dim strSQL As String = "Select Existencia as dato from existenciasdeinventarios where AlmacenID = @AlmacenID and LocalizacionID = @LocalizacionID and ArticuloID = @ArticuloID"
        Dim lstParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@AlmacenID", parAlmacen))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@LocalizacionID", parLocalizacion))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ArticuloID", parArticulo))
        ' An unassigned Decimal starts at 0, which is what the function returns when ConectarBD
        ' fails.
        Dim dblExistencia As Decimal
        If objSql.ConectarBD Then
            ' Val turns the empty text of a place with no stock into 0.
            dblExistencia = Val(objSql.ConsultarUnDato(strSQL, lstParametros))
            objSql.CerrarBD()
        End If
        Return dblExistencia
    End Function

' -----------------------------------------------------------------------------------------------------------
' Unidad de Medidas
    Friend Sub AgregarUnidadDeMedida(ByRef buferUnidadDeMedida As ClsUnidadDeMedida)
        ' Inserts a new unit, including the SetupID carried by the object; the object itself is
        ' only read, not changed.
        Dim strQuery As String = "Insert Into UnidadesDeMedida (UnidadDeMedidaID, Descripcion, SetupID) Values (@UnidadDeMedidaID, @Descripcion, @SetupID)"

        ' Empties the shared list so parameters left over from an earlier add or update are not
        ' sent with this insert.
        ListaParametros.Clear()

        With buferUnidadDeMedida
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@UnidadDeMedidaID", .UnidadID))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Descripcion", .Descripcion))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", .SetupID))
        End With

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strQuery, ListaParametros)
            objSql.CerrarBD()
        End If

    End Sub

    Friend Sub ActualizarUnidadDeMedida(ByRef buferUnidadDeMedida As ClsUnidadDeMedida)
        ' Rewrites the ID and description of the unit matched by its ID; SetupID is not part of
        ' the update, so it keeps its stored value.
        Dim strQuery As String = "Update UnidadesDeMedida Set  UnidadDeMedidaID = @UnidadDeMedidaIDNuevo, Descripcion = @Descripcion where UnidadDeMedidaID = @UnidadDeMedidaID"

        ListaParametros.Clear()
        With buferUnidadDeMedida
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@UnidadDeMedidaIDNuevo", .UnidadID))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Descripcion", .Descripcion))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("UnidadDeMedidaID", .UnidadID))
        End With

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strQuery, ListaParametros)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Removes the unit row outright; UnidadDeMedidaReferenciadoEnOtrasTablas is the routine that
    ''' reports whether other tables still use the ID.
    ''' </summary>
    Friend Sub BorrarUnidadDeMedida(strUnidadID As String)
        Dim strQuery As String = "Delete From UnidadesDeMedida where UnidadDeMedidaID = @UnidadDeMedidaID"
        Dim Parametro As New MySql.Data.MySqlClient.MySqlParameter("@UnidadDeMedidaID", strUnidadID)

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strQuery, Parametro)
            objSql.CerrarBD()
        End If
    End Sub

    Friend Function fnDescripcionDeUnidadDeMedida(strUnidadDeMedidaID As String) As String
        ' The existence check opens and closes its own connection before the description query
        ' opens another one. An unknown ID yields an empty string without running the second
        ' query.
        If ExisteUnidadDeMedida(strUnidadDeMedidaID) = False Then
            fnDescripcionDeUnidadDeMedida = ""
        Else
            Dim strQuery As String = "Select Descripcion as Dato from UnidadesDeMedida Where UnidadDeMedidaID = @UnidadDeMedidaID"
            Dim Parametro As New MySql.Data.MySqlClient.MySqlParameter("@UnidadDeMedidaID", strUnidadDeMedidaID)
            Dim strDescripcion As String = ""

            If objSql.ConectarBD = True Then
                ' CStr turns the returned value into text; if the connection fails, the empty
                ' initial string is returned.
                strDescripcion = CStr(objSql.ConsultarUnDato(strQuery, Parametro))
                objSql.CerrarBD()
            End If

            Return strDescripcion

        End If
    End Function

    ''' <summary>
    ''' Loads a unit by ID into a new object. If no row matches or the connection fails, a freshly
    ''' created, unfilled object is returned instead. SetupID is not read from the row.
    ''' </summary>
    Friend Function ObtenerDatosDeUnidadDeMedida(strUnidadID As String) As ClsUnidadDeMedida
        Dim objTabla As New DataTable
        Dim strQuery As String = "Select * From UnidadesDeMedida Where UnidadDeMedidaID = @UnidadDeMedidaID"
        Dim Parametro As New MySql.Data.MySqlClient.MySqlParameter("@UnidadDeMedidaID", strUnidadID)

        If objSql.ConectarBD = True Then
            objTabla = objSql.ObtenerDatos(strQuery, Parametro)
            objSql.CerrarBD()
            If objTabla.Rows.Count > 0 Then
                Dim objUnidad As New ClsUnidadDeMedida

                With objUnidad
                    ' Every row writes into the same object, so if several rows matched, the
                    ' values from the last row would be the ones kept.
                    For Each objFila As DataRow In objTabla.Rows
                        .UnidadID = CStr(objFila("UnidadDeMedidaID"))
                        .Descripcion = CStr(objFila("Descripcion"))
                    Next
                End With

                Return objUnidad
            End If
        End If

        Return New ClsUnidadDeMedida
    End Function

    Friend Function ExisteUnidadDeMedida(strUnidadDeMedida As String) As Boolean
        ' Counts matching rows rather than fetching one, so the result is a plain number that
        ' converts to 0 when nothing matches.
        Dim strQuery As String = "Select Count(UnidadDeMedidaID) as Dato From UnidadesDeMedida Where UnidadDeMedidaID = @UnidadDeMedidaID"
        Dim Parametro As New MySql.Data.MySqlClient.MySqlParameter("@UnidadDeMedidaID", strUnidadDeMedida)
        Dim intCantidad As Integer = 0

        If objSql.ConectarBD = True Then
            intCantidad = Convert.ToInt32(objSql.ConsultarUnDato(strQuery, Parametro))
            objSql.CerrarBD()
        End If


        Return intCantidad > 0
    End Function

    ''' <summary>
    ''' Adds up how many rows in six tables use the unit and returns True if any do. For example, 2
    ''' articles, 1 invoice detail line and 0 everywhere else gives a total of 3, so the result is
    ''' True.
    ''' </summary>
    Friend Function UnidadDeMedidaReferenciadoEnOtrasTablas(strUnidadMedidaID As String) As Boolean
        Dim intCantidad As Integer = 0
        Dim Parametro As New MySql.Data.MySqlClient.MySqlParameter("@UnidadDeMedidaID", strUnidadMedidaID)

        If objSql.ConectarBD = True Then
            ' The same parameter object is bound to all six counts, which run on a single open
            ' connection before it is closed once.
            intCantidad = Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From Articulos Where UnidadDeMedidaID = @UnidadDeMedidaID", Parametro))
            intCantidad += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From DatosEnFacturaDet Where UnidadMedidaID = @UnidadDeMedidaID", Parametro))
            intCantidad += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From OrdenesDeServicioDet Where UnidadDeMedidaID = @UnidadDeMedidaID", Parametro))
            intCantidad += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From OrdenesDeServicioPla Where UnidadDeMedidaID = @UnidadDeMedidaID", Parametro))
            intCantidad += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From PlantillasOSDet Where UnidadDeMedidaID = @UnidadDeMedidaID", Parametro))
            intCantidad += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From TransInventarioDet Where UnidadDeMedidaID = @UnidadDeMedidaID", Parametro))
            objSql.CerrarBD()
        End If

        Return intCantidad > 0
    End Function

    ''' <summary>
    ''' Returns every unit ordered by ID. The list is empty when the table has no rows or the
    ''' connection cannot be opened.
    ''' </summary>
    Friend Function ObtenerUnidadesMedidaEnSistema() As List(Of ClsUnidadDeMedida)
        Dim objTabla As New DataTable
        Dim strQuery As String = "Select * From UnidadesDeMedida  order by UnidadDeMedidaID"
        Dim ListaUnidadesDeMedida As New List(Of ClsUnidadDeMedida)

        If objSql.ConectarBD = True Then
            objTabla = objSql.ObtenerDatos(strQuery)
            objSql.CerrarBD()
            If objTabla.Rows.Count > 0 Then
                For Each objFila As DataRow In objTabla.Rows
                    ' A new object is created for each row so that every list entry is a separate
                    ' instance rather than one object overwritten repeatedly.
                    Dim objUnidadDeMedida As New ClsUnidadDeMedida
                    With objUnidadDeMedida
                        .UnidadID = CStr(objFila("UnidadDeMedidaID"))
                        .Descripcion = CStr(objFila("Descripcion"))
                        ListaUnidadesDeMedida.Add(objUnidadDeMedida)
                    End With
                Next
            End If

        End If

        Return ListaUnidadesDeMedida
    End Function

End Module
