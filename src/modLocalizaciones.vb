''' <summary>
''' Reads and writes warehouse locations, which the localizaciones table keys by AlmacenID plus
''' LocalizacionID, and lists an article's stock per location. Each method opens the module's own
''' connection object, runs one or more parameterized statements and closes it again. That object is
''' built with the parameterless constructor and is separate from the one in modMain. When
''' ConectarBD returns False, a method does nothing and returns a neutral value: an empty string, an
''' empty DataTable or False. BorrarLocalizacion checks neither ExisteLocalizacion nor
''' LocalizacionReferenciadaEnOtrasTablas, so any such check is a separate call made before it.
''' </summary>
Module modLocalizaciones

    Private objSql As New clsConexionABaseDeDatos

    Public Sub AgregarActualizarLocalizacion(ByRef bufferLoc As DataGridView, ByVal srtAlmID As String)

        Dim sentencia As String
        Dim parameters As List(Of MySql.Data.MySqlClient.MySqlParameter)

        If objSql.ConectarBD Then

            sentencia = "Call spInsertaLoc(@LocID,@Nombre,@AlmID)"

            parameters = New List(Of MySql.Data.MySqlClient.MySqlParameter)
            Try
                ' Each grid row produces one call of spInsertaLoc with that row's CveLoc and
                ' Nombre cells and the warehouse ID shared by all rows. The list is emptied after
                ' every call, so the next call carries exactly three parameters.
                For Each rw As DataGridViewRow In bufferLoc.Rows
                    parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@LocID", rw.Cells("CveLoc").Value.ToString()))
                    parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@Nombre", rw.Cells("Nombre").Value.ToString()))
                    parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@AlmID", srtAlmID))
                    objSql.AgregarModifElimDatos(sentencia, parameters)
                    parameters.Clear()
                Next

            Finally
                ' Closing in Finally means an exception from any row still releases the
                ' connection. Rows sent before the failure are not undone here.
                objSql.CerrarBD()
            End Try
        End If

    End Sub

    Public Sub BorrarLocalizacion(ByVal strLocID As String, ByVal strAlmacenID As String)

        Dim parameters As New List(Of MySql.Data.MySqlClient.MySqlParameter)
        Dim sentencia As String

        ' Both keys are matched, so a location ID deleted here disappears only from the given
        ' warehouse.
        sentencia = "Delete From localizaciones where LocalizacionID = @LocID and AlmacenID = @AlmID"
        parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@LocID", strLocID))
        parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@AlmID", strAlmacenID))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(sentencia, parameters)
            objSql.CerrarBD()
        End If

    End Sub

    Public Function fnDescripcionDeLocalizacion(ByVal strAlmacenID As String, ByVal strLocalizacionID As String) As String

        Dim strDescripcion As String = ""
        Dim strSentencia As String
        Dim parameters As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        strSentencia = "Select Descripcion as Dato from Localizaciones Where AlmacenID = @AlmID And LocalizacionID = @LocID"

        parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@AlmID", strAlmacenID))
        parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@LocID", strLocalizacionID))


        If objSql.ConectarBD Then
            ' If the connection fails, the initial empty string is returned unchanged.
            strDescripcion = objSql.ConsultarUnDato(strSentencia, parameters)
            objSql.CerrarBD()
        End If

        Return strDescripcion
    End Function

    Public Function ObtenerDatosLocalizaciones(ByVal strAlmacenID As String) As DataTable

        Dim strSentencia As String
        Dim parameter As New MySql.Data.MySqlClient.MySqlParameter("@AlmID", strAlmacenID)

        strSentencia = "Select * from localizaciones where AlmacenID = @AlmID"

        If objSql.ConectarBD Then
            Dim DatosLoc As DataTable = objSql.ObtenerDatos(strSentencia, parameter)
            objSql.CerrarBD()
            Return DatosLoc
        Else
            ' A new DataTable without columns is returned on a failed connection, so callers get
            ' zero rows instead of Nothing.
            Return New DataTable
        End If

    End Function

    Public Function ExisteLocalizacion(ByVal strAlmacenID As String, ByVal strLocalizacion As String) As Boolean

        Dim intExisteLoc As Integer
        Dim strSentencia As String
        Dim parameters As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        strSentencia = "Select Count(LocalizacionID) as Dato From localizaciones Where AlmacenID = @AlmID and LocalizacionID = @LocID"
        parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@AlmID", strAlmacenID))
        parameters.Add(New MySql.Data.MySqlClient.MySqlParameter("@LocID", strLocalizacion))

        If objSql.ConectarBD Then
            ' The count comes back through ConsultarUnDato and is converted: for example, a count
            ' of 2 becomes 2 and the method returns True. If the connection fails, intExisteLoc
            ' keeps its default 0 and the result is False.
            intExisteLoc = Convert.ToInt32(objSql.ConsultarUnDato(strSentencia, parameters))
            objSql.CerrarBD()
        End If

        Return intExisteLoc > 0

    End Function

    Public Function LocalizacionReferenciadaEnOtrasTablas(ByVal strLocalizacionID As String) As Boolean

        ' One parameter object serves all five counts below.
        Dim parameters As New MySql.Data.MySqlClient.MySqlParameter("@LocId", strLocalizacionID)
        Dim intVecesReferenciadas As Integer = 0

        If objSql.ConectarBD Then
            ' The five counts are summed. For example, 2 articles using it as default location
            ' plus 1 inventory row give 3, which returns True. Matching uses the location ID
            ' alone, with no warehouse filter.
            intVecesReferenciadas = Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From Articulos Where LocalizacionDefault = @LocId", parameters))
            intVecesReferenciadas += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From datosenfacturadet Where LocalizacionID = @LocId", parameters))
            intVecesReferenciadas += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From existenciasdeinventarios Where LocalizacionID = @LocId", parameters))
            intVecesReferenciadas += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From ordenesdeserviciodet Where LocalizacionID = @LocId", parameters))
            ' A line counts once whether the ID appears in LocalizacionID, in ALocalizacionID or
            ' in both.
            intVecesReferenciadas += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From transinventariodet Where LocalizacionID = @LocId or ALocalizacionID = @LocId", parameters))

            objSql.CerrarBD()
        End If

        If intVecesReferenciadas > 0 Then
            Return True
        Else
            Return False
        End If


    End Function

    Friend Function ObtenerExistenciasInventarioPorArticulo(strArticuloID As String) As DataTable

        ' Only rows with positive stock are listed. A failed connection leaves the empty table
        ' created below.
        Dim strSentencia = "Select AlmacenID, LocalizacionID, Existencia From ExistenciasDeInventarios Where Existencia > 0 And ArticuloID = @ArticuloID"
        Dim parameter As New MySql.Data.MySqlClient.MySqlParameter("@ArticuloID", strArticuloID)
        Dim tblExistencias As New DataTable

        If objSql.ConectarBD Then
            tblExistencias = objSql.ObtenerDatos(strSentencia, parameter)
            objSql.CerrarBD()
        End If

        Return tblExistencias

    End Function
End Module
