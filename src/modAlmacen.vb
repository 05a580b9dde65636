' Reads and writes warehouse rows in the almacenes table and counts references to a warehouse in
' related tables. Every routine calls ConectarBD on the module's one connection object, runs one
' parameterized statement or a batch of counts, then calls CerrarBD. When ConectarBD returns False
' nothing is run, and the routine falls back to a default: an empty string, a blank clsAlmacen,
' False, or the fixed first code. BorrarAlmacen, BorrarLocalizacionesDeAlmacen and
' AlmacenReferenciadoEnOtrasTablas each do one part of a removal; the module itself imposes no
' order between them.
Imports MySql.Data.MySqlClient
Module modAlmacen
    ''' <summary>
    ''' Shared by every routine here; each one pairs ConectarBD with CerrarBD on this single object,
    ''' so the routines are written to run one at a time.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

    Function SigNumDeAlmacen() As String
        ' Esta funcion retorna el numero para el siguiente id de almacen
        Dim strSigAlmacen As String = ""
        ' Fallback returned unchanged when ConectarBD fails; otherwise it is replaced by whatever
        ' the database function SigNumDeAlmacen yields.
        strSigAlmacen = "A000001"
        If objSql.ConectarBD Then
            strSigAlmacen = objSql.ConsultarUnDato("Select SigNumDeAlmacen() as Dato")
            objSql.CerrarBD()
        End If

        Return strSigAlmacen
    End Function

    Public Sub AgregarAlmacen(ByVal almacen As clsAlmacen)
        ' Este procedimiento agrega un nuevo almacen
        Dim strSQL As String
        Dim lstParameter As List(Of MySqlParameter)
        With almacen

            ' SetupID is written only here; ActualizaAlmacen never changes it afterwards.
            strSQL = "Insert Into almacenes (AlmacenID, Nombre, Status, SetupID) " _
                & "Values (@AlmacenID, @Nombre, @Status, @SetupID)"

            lstParameter = New List(Of MySqlParameter)
            lstParameter.Add(New MySqlParameter("@AlmacenID", .AlmacenID))
            lstParameter.Add(New MySqlParameter("@Nombre", .Nombre))
            lstParameter.Add(New MySqlParameter("@Status", .Status))
            lstParameter.Add(New MySqlParameter("@SetupID", .SetupID))

            ' If the connection cannot be opened the insert is skipped, and the caller gets no
            ' error or return value to show it.
            If objSql.ConectarBD Then
                objSql.AgregarModifElimDatos(strSQL, lstParameter)
                objSql.CerrarBD()
            End If
        End With
    End Sub

    Public Function fnDescripcionDeAlmacen(strAlmacenID As String) As String
        ' Esta funcion retorna la descripcion de un almacen solicitado
        Dim strDescripcion As String = ""
        Dim strSQL As String
        Dim prmParameter As MySqlParameter

        ' Same query as ObtenerDescripcionAlmacen; the column is aliased Dato, as in every
        ' single-value query in these modules.
        strSQL = "Select Nombre as Dato from Almacenes Where AlmacenID = @AlmacenID"
        prmParameter = New MySqlParameter("@AlmacenID", strAlmacenID)

        If objSql.ConectarBD Then
            ' Stays an empty string when the connection fails.
            strDescripcion = objSql.ConsultarUnDato(strSQL, prmParameter).ToString
            objSql.CerrarBD()
        End If

        Return strDescripcion
    End Function

    Public Sub ActualizaAlmacen(ByRef almacen As clsAlmacen)
        ' Este procedimiento actualiza los datos de un almacen
        Dim strSQL As String
        Dim lstParameter As New List(Of MySqlParameter)

        With almacen

            ' Only Nombre and Status change; AlmacenID only selects the row, and SetupID keeps its
            ' inserted value.
            strSQL = "Update almacenes Set Nombre = @Nombre, Status = @Status where AlmacenID = @AlmacenID"

            lstParameter.Add(New MySqlParameter("@Nombre", .Nombre))
            lstParameter.Add(New MySqlParameter("@Status", .Status))
            lstParameter.Add(New MySqlParameter("@AlmacenID", .AlmacenID))

            If objSql.ConectarBD Then
                objSql.AgregarModifElimDatos(strSQL, lstParameter)
                objSql.CerrarBD()
            End If
        End With
    End Sub

    Public Sub BorrarAlmacen(ByVal strAlmacenID As String)
        ' Este procedimiento borra un almacen registrado en el sistema
        Dim strSQL As String
        Dim prmParameter As MySqlParameter

        ' Removes only the almacenes row; locations are cleared by BorrarLocalizacionesDeAlmacen,
        ' and AlmacenReferenciadoEnOtrasTablas counts the other tables that still hold this ID.
        strSQL = "Delete From almacenes where AlmacenID = @AlmacenID"
        prmParameter = New MySqlParameter("@AlmacenID", strAlmacenID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, prmParameter)
            objSql.CerrarBD()
        End If
    End Sub

    Public Sub BorrarLocalizacionesDeAlmacen(strAlmacenID As String)
        ' Este procedimiento se encarga de borrar las localizaciones en las que esta 
        ' registrado el almacen a borrar
        Dim strSQL As String
        Dim objParameter As MySqlParameter

        ' Deletes every Localizaciones row for the warehouse, one of the tables
        ' AlmacenReferenciadoEnOtrasTablas counts.
        strSQL = "Delete From Localizaciones where AlmacenID = @AlmacenID"
        objParameter = New MySqlParameter("@AlmacenID", strAlmacenID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, objParameter)
            objSql.CerrarBD()
        End If

    End Sub

    Public Function ObtenerDatosDeAlmacen(ByVal strAlmacenID As String) As clsAlmacen
        ' Esta funcion retorna un objeto tipo almacen con sus datos
        ' Para usar esta funcion se requiere el Id del almacen

        Dim objAlmacen As New clsAlmacen
        ' Starts empty so that, if the connection fails, the row check below finds zero rows and a
        ' blank clsAlmacen is returned.
        Dim dtDatosAlmacen As New DataTable
        Dim strSQL As String
        Dim objParameter As MySqlParameter

        strSQL = "Select * From almacenes Where AlmacenID = @AlmacenID"

        objParameter = New MySqlParameter("@AlmacenID", strAlmacenID)

        If objSql.ConectarBD Then
            dtDatosAlmacen = objSql.ObtenerDatos(strSQL, objParameter)
            objSql.CerrarBD()
        End If

        If dtDatosAlmacen.Rows.Count > 0 Then
            With objAlmacen
                ' Filtered by AlmacenID, so normally one row; if several came back, the last row's
                ' values would be the ones kept.
                For Each objRow As DataRow In dtDatosAlmacen.Rows
                    .AlmacenID = objRow("AlmacenID")
                    .Nombre = objRow("Nombre")

                    .Status = objRow("Status")
                Next

            End With
        End If

        Return objAlmacen
    End Function

    Public Function ExisteAlmacen(strAlmacenID As String) As Boolean
        ' Esta funcion verifica si el almacen esta registrado en el sistema
        ' Para usar esta funcion requiere el ID del almacen

        Dim strSQL As String
        Dim prmPametros As MySqlParameter
        Dim intRegitros As Integer
        strSQL = "Select count(AlmacenID) as Dato From almacenes Where AlmacenID = @AlmacenID"
        prmPametros = New MySqlParameter("@AlmacenID", strAlmacenID)
        ' Default result; intRegitros also starts at 0, so a failed connection yields False.
        ExisteAlmacen = False
        If objSql.ConectarBD Then
            intRegitros = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, prmPametros))
            objSql.CerrarBD()
        End If

        If intRegitros > 0 Then
            ExisteAlmacen = True
        End If
    End Function

    Public Function AlmacenReferenciadoEnOtrasTablas(strAlmacenID As String) As Boolean
        ' Este procedimiento comprueba que el almacen este referenciado en otras tablas
        ' de lo contrario impide la eliminacion del almacen

        Dim prmParametro As MySqlParameter
        Dim intRegistros As Integer

        prmParametro = New MySqlParameter("@AlmacenID", strAlmacenID)

        intRegistros = 0

        If objSql.ConectarBD Then
            ' Seven counts over tables that can hold this ID, with transfers matched on both the
            ' source and the destination column. The running total is only tested for being above
            ' zero, so one matching row in any table gives True, for example 0 articles and 1
            ' location.
            intRegistros = Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From Articulos Where AlmacenDefault =  @AlmacenID", prmParametro))
            intRegistros = intRegistros +
                           Convert.ToInt32(intRegistros + objSql.ConsultarUnDato("Select Count(*) as Dato From localizaciones Where AlmacenID =  @AlmacenID", prmParametro))
            intRegistros = intRegistros +
                           Convert.ToInt32(intRegistros + objSql.ConsultarUnDato("Select Count(*) as Dato From datosenfacturadet Where AlmacenID = @AlmacenID", prmParametro))
            intRegistros = intRegistros +
                           Convert.ToInt32(intRegistros + objSql.ConsultarUnDato("Select Count(*) as Dato From existenciasdeinventarios Where AlmacenID = @AlmacenID", prmParametro))
            intRegistros = intRegistros +
                           Convert.ToInt32(intRegistros + objSql.ConsultarUnDato("Select Count(*) as Dato From ordenesdeserviciodet Where AlmacenID =  @AlmacenID", prmParametro))
            intRegistros = intRegistros +
                           Convert.ToInt32(intRegistros + objSql.ConsultarUnDato("Select Count(*) as Dato From transinventariodet Where AlmacenID = @AlmacenID or AAlmacenID = @AlmacenID", prmParametro))
            intRegistros = intRegistros +
                           Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From transinventariohdr Where DeAlmacen = @AlmacenID or AAlmacen = @AlmacenID", prmParametro))

            objSql.CerrarBD()
        End If

        ' Stays False when the connection fails, because intRegistros was set to 0 beforehand.
        AlmacenReferenciadoEnOtrasTablas = (intRegistros > 0)

    End Function

    Public Function ObtenerDescripcionAlmacen(strID As String) As String
        ' Esta funcion se usa para obtener la description de un almacen,
        ' para ejecutar esta funcion se requiere el ID

        Dim strDescripcion As String = ""
        Dim strSQL As String
        Dim prmParameter As MySqlParameter

        strSQL = "Select Nombre as Dato From Almacenes Where AlmacenID = @AlmacenID"
        prmParameter = New MySqlParameter("@AlmacenID", strID)

        If objSql.ConectarBD Then
            ' Returns the Nombre column, or an empty string if ConectarBD fails.
            strDescripcion = objSql.ConsultarUnDato(strSQL, prmParameter).ToString
            objSql.CerrarBD()
        End If

        Return strDescripcion

    End Function

End Module
