''' <summary>
''' Stores scheduled e-mail batches for customers: one header row in ProgEnvCorreoACtesHdr holding
''' status, creation date, SecuenciaID and the OpFechaEspecifica, FechaEspecifica and
''' OpCumpleanosDeCte values, plus one ProgEnvCorreoACtesDet row per recipient customer, both keyed
''' by LoteDeEnvioID. Adding and updating write the header, close the connection, and then pass the
''' recipient list to GrabarDatosDetalle, which deletes the batch's detail rows and reinserts the
''' list. Every method opens and closes its own connection on the shared objSql, and ListaParametros
''' is a module-level list cleared before each fill. Loading rebuilds a ClsCorreosAClientes from
''' both tables and returns a new, unfilled one when the batch is not found.
''' </summary>
Module modProgEnvCorreoACtes
    Private objSql As New clsConexionABaseDeDatos
    Private ListaParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)

    ''' <summary>
    ''' Returns the text from the database function SigNumDeProgEnvCorreoACtes, or an empty string
    ''' when the connection cannot be opened.
    ''' </summary>
    Friend Function SigNumDeLoteDeProgEnvCorreoACtes() As String
        Dim respuesta As String = ""

        If objSql.ConectarBD Then
            respuesta = objSql.ConsultarUnDato("Select SigNumDeProgEnvCorreoACtes() as Dato")
            objSql.CerrarBD()
        End If

        Return respuesta
    End Function
    ''' <summary>
    ''' The insert's result is not checked, and the details are saved in every case, even when the
    ''' header connection failed, because GrabarDatosDetalle opens its own connection.
    ''' </summary>
    Friend Sub AgregarLoteDeProgEnvCorreoACtesHdr(ByRef buferProgEnvCorreoACtes As ClsCorreosAClientes)
        Dim strSql As String = "Insert Into ProgEnvCorreoACtesHdr " &
            "(LoteDeEnvioID, Status, FechaCreacion, SecuenciaID, OpFechaEspecifica, FechaEspecifica, OpCumpleanosDeCte, SetupID) " &
            "Values (@LoteDeEnvioID, @Status, @FechaCreacion, @SecuenciaID, @OpFechaEspecifica, @FechaEspecifica, @OpCumpleanosDeCte, @SetupID)"

        ListaParametros.Clear()
        With buferProgEnvCorreoACtes
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@LoteDeEnvioID", .LoteEnvioID))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Status", .Status))
            ' Here Fecha is passed unchanged, while the update method formats both dates as
            ' yyyy-MM-dd text.
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@FechaCreacion", .Fecha))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SecuenciaID", .SecuenciaSeguimiento))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@OpFechaEspecifica", .OpcionFechaEspecifica))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@FechaEspecifica", .FechaEspecifica))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@OpCumpleanosDeCte", .OpcionCumpleCliente))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", .SetupID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If
        GrabarDatosDetalle(buferProgEnvCorreoACtes.LoteEnvioID, buferProgEnvCorreoACtes.DetalleCorreosClientes)
    End Sub
    ''' <summary>
    ''' Rewrites every header column except the key, SetupID included, and then replaces the
    ''' recipient rows as the insert does.
    ''' </summary>
    Friend Sub ActualizarLoteDeProgEnvCorreoACtesHdr(ByRef buferProgEnvCorreoACtes As ClsCorreosAClientes)
        Dim strSql As String =
            "Update ProgEnvCorreoACtesHdr Set " &
            " Status = @Status, " &
            "FechaCreacion = @FechaCreacion, " &
            "SecuenciaID = @SecuenciaID, " &
            "OpFechaEspecifica = @OpFechaEspecifica, " &
            "FechaEspecifica = @FechaEspecifica, " &
            "OpCumpleanosDeCte = @OpCumpleanosDeCte, " &
            "SetupID = @SetupID" &
            " where LoteDeEnvioID = @LoteDeEnvioID"

        ListaParametros.Clear()
        With buferProgEnvCorreoACtes
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Status", .Status))
            ' Both dates are sent as yyyy-MM-dd strings, so any time-of-day part of Fecha or
            ' FechaEspecifica is dropped on update.
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@FechaCreacion", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SecuenciaID", .SecuenciaSeguimiento))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@OpFechaEspecifica", .OpcionFechaEspecifica))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@FechaEspecifica", .FechaEspecifica.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@OpCumpleanosDeCte", .OpcionCumpleCliente))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", .SetupID))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@LoteDeEnvioID", .LoteEnvioID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If
        GrabarDatosDetalle(buferProgEnvCorreoACtes.LoteEnvioID, buferProgEnvCorreoACtes.DetalleCorreosClientes)
    End Sub
    ''' <summary>
    ''' Replaces the batch's recipients: the delete runs on its own connection, then one connection
    ''' is opened for all inserts. An empty list leaves the batch with no detail rows.
    ''' </summary>
    Private Sub GrabarDatosDetalle(strLoteEnvioID As String, listaDetalles As List(Of ClsCorreosAClientes.ClsCorreosAClientesDetalle))
        BorrarDetallesCorreos(strLoteEnvioID) '1ro borrar todos los detalles anteriores

        Dim strSql As String = "Insert Into ProgEnvCorreoACtesDet (LoteDeEnvioID, ClienteID, Nombre, SetupID) Values (@LoteDeEnvioID, @ClienteID, @Nombre, @SetupID)"

        If objSql.ConectarBD Then
            For Each fila In listaDetalles
                ListaParametros.Clear()
                With fila
                    ' The key comes from the argument, not from each detail's own LoteEnvioID, so
                    ' every row is attached to the batch being saved.
                    ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@LoteDeEnvioID", strLoteEnvioID))
                    ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ClienteID", .ClienteID))
                    ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Nombre", .Nombre))
                    ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", .SetupId))

                    ' Each insert's result is ignored, so a failed row does not stop the remaining
                    ' recipients.
                    objSql.AgregarModifElimDatos(strSql, ListaParametros)
                End With
            Next
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Deletes every detail row of the batch; GrabarDatosDetalle relies on it running first so
    ''' recipients are not duplicated.
    ''' </summary>
    Private Sub BorrarDetallesCorreos(strLoteID As String)
        Dim strSql As String = "Delete From ProgEnvCorreoACtesDet where LoteDeEnvioID = @LoteDeEnvioID"
        Dim parmLoteEnvioID As New MySql.Data.MySqlClient.MySqlParameter("@LoteDeEnvioID", strLoteID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, parmLoteEnvioID)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Deletes only the header row; the recipient rows are not touched here.
    ''' </summary>
    Friend Sub BorrarLoteDeProgEnvCorreoACtesHdr(strLoteDeEnvioID As String)
        Dim strSql As String = "Delete From ProgEnvCorreoACtesHdr where LoteDeEnvioID = @LoteDeEnvioID"
        Dim parmLoteDeEnvioID As New MySql.Data.MySqlClient.MySqlParameter("@LoteDeEnvioID", strLoteDeEnvioID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, parmLoteDeEnvioID)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Reads the header and the details on one connection and closes it before mapping, so building
    ''' the object needs no open connection.
    ''' </summary>
    Friend Function ObtenerDatosDeProgEnvCorreoACtesHdr(strLoteDeEnvioID As String) As ClsCorreosAClientes
        Dim ListaDatosHdr As New DataTable
        Dim listaDatosDet As New DataTable

        Dim strSqlHdr As String = "Select * From ProgEnvCorreoACtesHdr Where LoteDeEnvioID = @LoteDeEnvioID"
        Dim strSqlDet As String = "Select * From progenvcorreoactesdet Where LoteDeEnvioID = @LoteDeEnvioID"

        Dim parLoteDeEnvioID As New MySql.Data.MySqlClient.MySqlParameter("@LoteDeEnvioID", strLoteDeEnvioID)

        If objSql.ConectarBD Then
            ListaDatosHdr = objSql.ObtenerDatos(strSqlHdr, parLoteDeEnvioID)
            ' The details are fetched even when no header exists, but they are only used when the
            ' header query returned a row.
            listaDatosDet = objSql.ObtenerDatos(strSqlDet, parLoteDeEnvioID)

            objSql.CerrarBD()
            If ListaDatosHdr.Rows.Count > 0 Then
                Dim datosLoteCorreosAClientes As New ClsCorreosAClientes
                With datosLoteCorreosAClientes
                    ' If several header rows matched, the last row's values win; SetupID is not
                    ' read back.
                    For Each fila As DataRow In ListaDatosHdr.Rows
                        .LoteEnvioID = fila.Item("LoteDeEnvioID")
                        .Status = fila.Item("Status")
                        .Fecha = CDate(fila.Item("FechaCreacion"))
                        .SecuenciaSeguimiento = fila.Item("SecuenciaID")
                        .OpcionFechaEspecifica = CInt(fila.Item("OpFechaEspecifica"))
                        .FechaEspecifica = CDate(fila.Item("FechaEspecifica"))
                        .OpcionCumpleCliente = CInt(fila.Item("OpCumpleanosDeCte"))
                    Next
                End With

                If listaDatosDet.Rows.Count > 0 Then
                    For Each filaDet As DataRow In listaDatosDet.Rows
                        Dim objDetalles As New ClsCorreosAClientes.ClsCorreosAClientesDetalle
                        With objDetalles
                            ' SetupId of each detail is not loaded, so saving this object again
                            ' sends whatever its default value is.
                            .LoteEnvioID = filaDet.Item("LoteDeEnvioID")
                            .ClienteID = filaDet.Item("ClienteID")
                            .Nombre = filaDet.Item("Nombre")
                        End With
                        datosLoteCorreosAClientes.DetalleCorreosClientes.Add(objDetalles)
                    Next
                End If

                Return datosLoteCorreosAClientes
            End If
        End If
        ' Reached when the connection fails or the batch is not found; the caller gets an unfilled
        ' ClsCorreosAClientes, never Nothing.
        Return New ClsCorreosAClientes
    End Function
    ''' <summary>
    ''' Counts header rows with this LoteDeEnvioID; a failed connection leaves conteo at 0, so the
    ''' answer is False.
    ''' </summary>
    Function ExisteProgEnvCorreoACtesHdr(strLoteDeEnvioID As String) As Boolean
        Dim strSql As String = "Select Count(LoteDeEnvioID) as Dato From ProgEnvCorreoACtesHdr Where LoteDeEnvioID = @LoteDeEnvioID"
        Dim parLoteDeEnvioID As New MySql.Data.MySqlClient.MySqlParameter("@LoteDeEnvioID", strLoteDeEnvioID)
        Dim conteo As Integer = 0

        If objSql.ConectarBD Then
            conteo = Convert.ToInt32(objSql.ConsultarUnDato(strSql, parLoteDeEnvioID))
            objSql.CerrarBD()
        End If

        Return conteo > 0
    End Function
End Module
