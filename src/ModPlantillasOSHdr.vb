''' <summary>
''' Saves and loads service-order templates in MySQL: one header row in PlantillasOSHdr and resource
''' detail rows in PlantillasOSDet, both keyed by PlantillaID, mapped to and from a ClsPlantillaOS
''' and its ListaDetallePlantilla. Each method opens the connection on the shared objSql, runs its
''' statements and closes it again, so the detail helpers are called only after the header's
''' connection has been closed, and each helper opens its own. Saving writes the header first and
''' then deletes and reinserts the detail rows from the in-memory list. Separate checks report
''' whether a template exists, whether one matches a vehicle, and whether OrdenesDeServicioHdr rows
''' point to it. The module-level parameter list is shared by the methods that fill it, and each of
''' them clears it first.
''' </summary>
Module ModPlantillasOSHdr
    ''' <summary>
    ''' One connection object shared by every method here; each method opens it with ConectarBD and
    ''' closes it with CerrarBD before returning or before calling another method that does the
    ''' same.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Reused parameter list; its contents belong to whichever method last cleared and filled it,
    ''' so two of these calls must not fill it at the same time.
    ''' </summary>
    Private lstParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)

    ''' <summary>
    ''' Asks the database function SigNumDePlantillaOS for the next template number and returns it
    ''' as text, or an empty string when the connection cannot be opened.
    ''' </summary>
    Friend Function SigNumDePlantillaOS() As String
        Dim respuesta As String = ""

        If objSql.ConectarBD Then
            respuesta = objSql.ConsultarUnDato("Select SigNumDePlantillaOS() as Dato")
            objSql.CerrarBD()
        End If

        Return respuesta
    End Function
    ''' <summary>
    ''' Inserts the header row, then writes the details only if that insert reports success.
    ''' </summary>
    Friend Sub AgregarPlantillaOS(ByRef buferPlantillaOSHdr As ClsPlantillaOS)
        Dim strSql As String = "Insert Into PlantillasOSHdr " &
            "(PlantillaID, Nombre, MarcaID, ModeloID, Ano, Descripcion, SeguimientoCte, SigServicioEn, SecuenciaID, SetupID) " &
            "Values (@PlantillaID, @Nombre, @MarcaID, @ModeloID, @Ano, @Descripcion, @SeguimientoCte, @SigServicioEn, @SecuenciaID, @SetupID)"

        ' Clearing is needed because the shared list may still hold parameters from an earlier
        ' call; leftovers would be sent with this insert.
        lstParametros.Clear()
        With buferPlantillaOSHdr
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@PlantillaID", .PlantillaId))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Nombre", .Nombre))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", .MarcaID))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ModeloID", .ModeloID))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Ano", .Anio))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Descripcion", .Descripcion))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SeguimientoCte", .Seguimiento))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SigServicioEn", .SiguienteServicioEn))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SecuenciaID", .SecuenciaID))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", .SetupID))
        End With

        If objSql.ConectarBD Then
            ' The header connection is closed before the detail helpers run because each of them
            ' opens and closes the connection itself.
            If objSql.AgregarModifElimDatos(strSql, lstParametros) Then
                objSql.CerrarBD()
                ' With an empty detail list no detail rows are deleted or written; otherwise any
                ' existing details for this PlantillaID are deleted first, so a reused ID does not
                ' keep old rows.
                If buferPlantillaOSHdr.ListaDetallePlantilla.Count > 0 Then
                    BorrarDetalleDePLantilla(buferPlantillaOSHdr.PlantillaId)
                    AgregarDetallePlantillaOS(buferPlantillaOSHdr)
                End If
            Else : objSql.CerrarBD()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens one connection for the whole loop and runs one insert per detail row; each insert's
    ''' result is ignored, so a row that fails does not stop the rows after it. PlantillaID comes
    ''' from the header object and SetupID from each row.
    ''' </summary>
    Private Sub AgregarDetallePlantillaOS(objPlantillas As ClsPlantillaOS)
        Dim strSql As String = "Insert Into PlantillasOSDet " &
            "(PlantillaID, TipoDeRecurso, CveRecurso, NombreRecurso, UnidadDeMedidaID, CantidadRequerida, SetupID) " &
            "Values (@PlantillaID, @TipoDeRecurso, @CveRecurso, @NombreRecurso, @UnidadDeMedidaID, @CantidadRequerida, @SetupID)"

        If objSql.ConectarBD Then
            For Each fila In objPlantillas.ListaDetallePlantilla
                ' Cleared on every iteration so each insert carries exactly the seven parameters
                ' of its own row.
                lstParametros.Clear()
                lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@PlantillaID", objPlantillas.PlantillaId))
                lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@TipoDeRecurso", fila.TipoRecurso))
                lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@CveRecurso", fila.ClaveRecurso))
                lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@NombreRecurso", fila.NombreRecurso))
                lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@UnidadDeMedidaID", fila.UnidadMediaID))
                lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@CantidadRequerida", fila.CantidadRequerida))
                lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", fila.SetupID))

                objSql.AgregarModifElimDatos(strSql, lstParametros)
            Next
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Updates every header column except SetupID, which keeps the value it was inserted with, and
    ''' then replaces the details.
    ''' </summary>
    Friend Sub ActualizarPlantillaOS(ByRef buferPlantillaOSHdr As ClsPlantillaOS)
        Dim strSql As String = "Update PlantillasOSHdr Set " &
            " Nombre = @Nombre," &
            "MarcaID = @MarcaID," &
            "ModeloID = @ModeloID," &
            "Ano = @Ano," &
            "Descripcion = @Descripcion," &
            "SeguimientoCte = @SeguimientoCte," &
            "SigServicioEn = @SigServicioEn," &
            "SecuenciaID = @SecuenciaID" &
            " where PlantillaID = @PlantillaID"

        lstParametros.Clear()
        With buferPlantillaOSHdr
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Nombre", .Nombre))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", .MarcaID))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ModeloID", .ModeloID))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Ano", .Anio))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Descripcion", .Descripcion))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SeguimientoCte", .Seguimiento))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SigServicioEn", .SiguienteServicioEn))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SecuenciaID", .SecuenciaID))
            lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@PlantillaID", .PlantillaId))
        End With

        If objSql.ConectarBD Then
            ' Unlike the insert path, the details are deleted and rewritten even when the list is
            ' empty, so saving a template with zero detail rows removes all of its stored details.
            If objSql.AgregarModifElimDatos(strSql, lstParametros) = True Then
                objSql.CerrarBD()
                BorrarDetalleDePLantilla(buferPlantillaOSHdr.PlantillaId)
                AgregarDetallePlantillaOS(buferPlantillaOSHdr)
            Else : objSql.CerrarBD()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes only the header row; detail rows are removed through BorrarDetalleDePLantilla.
    ''' </summary>
    Friend Sub BorrarPlantillaOS(strPlantillaID As String)
        Dim strSQl As String = "Delete From PlantillasOSHdr where PlantillaID = @PlantillaID"

        Dim parmPlantillaId As New MySql.Data.MySqlClient.MySqlParameter("@PlantillaID", strPlantillaID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQl, parmPlantillaId)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Removes every PlantillasOSDet row of the template, using its own connection; both save
    ''' methods call it before reinserting details.
    ''' </summary>
    Friend Sub BorrarDetalleDePLantilla(strPlantillaID As String)
        Dim parmPlantillaID As New MySql.Data.MySqlClient.MySqlParameter("@PlantillaID", strPlantillaID)
        Dim strSql As String = "Delete From PlantillasOSDet where PlantillaID = @PlantillaID"

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, parmPlantillaID)
            objSql.CerrarBD()
        End If
    End Sub
    ''' <summary>
    ''' Reads the header and, only if it exists, its detail rows on the same open connection, and
    ''' returns the filled object.
    ''' </summary>
    Friend Function ObtenerDatosDePlantillaOSHdr(strPlantillaID As String) As ClsPlantillaOS
        Dim strSql As String = "Select * From PlantillasOSHdr Where PlantillaID = @PlantillaID"
        Dim parmPlantillaId As New MySql.Data.MySqlClient.MySqlParameter("@PlantillaID", strPlantillaID)
        Dim listaDatos As New DataTable

        If objSql.ConectarBD Then
            listaDatos = objSql.ObtenerDatos(strSql, parmPlantillaId)
            If listaDatos.Rows.Count > 0 Then
                Dim datosPlantillaOS As New ClsPlantillaOS

                With datosPlantillaOS
                    ' If several header rows matched, the values of the last row are the ones
                    ' kept.
                    For Each fila As DataRow In listaDatos.Rows
                        .PlantillaId = fila.Item("PLantillaID")
                        .Nombre = fila.Item("Nombre")
                        .MarcaID = fila.Item("MarcaID")
                        .ModeloID = fila.Item("ModeloID")
                        .Anio = fila.Item("Ano")
                        .Descripcion = fila.Item("Descripcion")
                        .Seguimiento = fila.Item("SeguimientoCte")
                        .SecuenciaID = fila.Item("SecuenciaID")
                        .SiguienteServicioEn = fila.Item("SigServicioEn")
                    Next
                End With

                ' The same parameter object is reused for the second query while the connection is
                ' still open, so only one connect and close happens for both reads.
                strSql = "Select * From PlantillasOSDet Where PlantillaID = @PlantillaID"
                listaDatos.Clear()
                listaDatos = objSql.ObtenerDatos(strSql, parmPlantillaId)
                objSql.CerrarBD()

                If listaDatos.Rows.Count > 0 Then
                    For Each fila As DataRow In listaDatos.Rows
                        ' SetupID is not read back into the detail; CantidadRequerida goes through
                        ' CDec, so the stored value must convert to Decimal.
                        Dim detallePlantilla As New ClsPlantillaOS.ClsPlantillaOSDetalle
                        With detallePlantilla
                            .RecursoID = fila.Item("RecursoID")
                            .PlantillaID = datosPlantillaOS.PlantillaId
                            .NombreRecurso = fila.Item("NombreRecurso")
                            .ClaveRecurso = fila.Item("CveRecurso")
                            .TipoRecurso = fila.Item("TipoDeRecurso")
                            .UnidadMediaID = fila.Item("UnidadDeMedidaID")
                            .CantidadRequerida = CDec(fila.Item("CantidadRequerida"))
                        End With
                        datosPlantillaOS.ListaDetallePlantilla.Add(detallePlantilla)
                    Next
                End If

                Return datosPlantillaOS
            Else : objSql.CerrarBD()
            End If
        End If

        ' Reached when the connection fails or no header row matches: the caller gets a new
        ' ClsPlantillaOS instead of Nothing.
        Return New ClsPlantillaOS
    End Function
    ''' <summary>
    ''' Counts header rows with this PlantillaID; if the connection cannot be opened, conteo stays 0
    ''' and the result is False.
    ''' </summary>
    Friend Function ExistePlantillaOS(strPlantillaID As String) As Boolean
        Dim conteo As Integer

        Dim strSql As String = "Select Count(PlantillaID) as Dato " &
            "From PlantillasOSHdr " &
            "Where PlantillaID = @PlantillaID"

        Dim parmPlantillasId As New MySql.Data.MySqlClient.MySqlParameter("@PlantillaID", strPlantillaID)

        If objSql.ConectarBD Then
            conteo = Convert.ToInt32(objSql.ConsultarUnDato(strSql, parmPlantillasId))
            objSql.CerrarBD()
        End If

        Return conteo > 0
    End Function
    ''' <summary>
    ''' True only when one header row matches the ID, brand, model and year all together; the year
    ''' is passed as a string.
    ''' </summary>
    Friend Function ExistePlantillaOSParaTipoDeVehiculo(strPlantillaID As String, strMarcaID As String,
                                                        strModeloID As String, strAno As String) As Boolean
        Dim conteo As Integer

        Dim strSql As String = "Select Count(PlantillaID) as Dato " &
            "From PlantillasOSHdr " &
            "Where  PlantillaID = @PlantillaID And " &
            " MarcaID = @MarcaID And " &
            " ModeloID = @ModeloID And " &
            " Ano = @Ano"
        lstParametros.Clear()
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@PlantillaID", strPlantillaID))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarcaID))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ModeloID", strModeloID))
        lstParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Ano", strAno))

        If objSql.ConectarBD Then
            conteo = Convert.ToInt32(objSql.ConsultarUnDato(strSql, lstParametros))
            objSql.CerrarBD()
        End If

        Return conteo > 0
    End Function
    ''' <summary>
    ''' Counts OrdenesDeServicioHdr rows whose PlantillaOSID equals the given ID; one or more gives
    ''' True, and a failed connection gives False.
    ''' </summary>
    Friend Function PlantillaReferenciadaEnOtrasTablas(strPlantillaID As String) As Boolean
        Dim conteo As Integer

        Dim strSql As String = "Select Count(*) as Dato " &
            "From OrdenesDeServicioHdr " &
            "Where PlantillaOSID = @PlantillaOSID"

        Dim parmPlantillaId As New MySql.Data.MySqlClient.MySqlParameter("@PlantillaOSID", strPlantillaID)

        If objSql.ConectarBD Then
            conteo = Convert.ToInt32(objSql.ConsultarUnDato(strSql, parmPlantillaId))
            objSql.CerrarBD()
        End If

        Return conteo > 0
    End Function
End Module
