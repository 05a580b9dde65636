''' <summary>
''' Stores labor items (ManoDeObra rows with ID, description, cost and SetupID) and attaches them to
''' service orders through a stored procedure. Each method opens the module's own connection, runs
''' its statement and closes it. When ConectarBD returns False, nothing is written and queries fall
''' back to False or an empty clsManoDeObra. Methods with several parameters share the module-level
''' listaParametros and clear it first, so leftovers from an earlier call never reach the next
''' statement; single-parameter methods build their own MySqlParameter instead.
''' </summary>
Module modManoDeObra
    Private objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Shared by the insert, update and service-order methods; each one clears it before adding its
    ''' own parameters.
    ''' </summary>
    Private listaParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)
    Public Sub AgregarManoDeObra(ByRef manoObra As clsManoDeObra)

        Dim sentencia As String

        sentencia = "Insert Into ManoDeObra (ManoDeObraID, Descripcion, Costo, SetupID) Values " &
                    "(@ManoDeObraID, @Descripcion, @Costo, @SetupID)"

        listaParametros.Clear()

        With manoObra
            ' .ID fills ManoDeObraID. Nothing here checks for a duplicate ID, so ExisteManoDeObra
            ' can be called first.
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ManoDeObraID", .ID))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Descripcion", .Descripcion))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Costo", .Costo))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", .SetupID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(sentencia, listaParametros)
            objSql.CerrarBD()
        End If

    End Sub
    Public Sub ActualizarManoDeObra(ByRef manoObra As clsManoDeObra)

        Dim sentencia As String

        ' ManoDeObraID is both set and matched with the same value, so this changes only
        ' Descripcion and Costo. @SetupID is bound, but the statement does not use it, so the
        ' stored SetupID stays as it was.
        sentencia = "Update ManoDeObra Set " &
                    " ManoDeObraID = @ManoDeObraID," &
                    " Descripcion = @Descripcion," &
                    " Costo = @Costo" &
                    " where ManoDeObraID = @ManoDeObraID"

        listaParametros.Clear()

        With manoObra
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ManoDeObraID", .ID))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Descripcion", .Descripcion))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Costo", .Costo))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", .SetupID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(sentencia, listaParametros)
            objSql.CerrarBD()
        End If

    End Sub
    Public Sub BorrarManoDeObra(ByVal strManoDeObraID As String)

        Dim soloParametro As New MySql.Data.MySqlClient.MySqlParameter("@ManoDeObraID", strManoDeObraID)
        Dim sentencia As String

        sentencia = "Delete From ManoDeObra where ManoDeObraID = @ManoDeObraID"

        If objSql.ConectarBD Then
            ' Passes the single parameter directly rather than a list.
            objSql.AgregarModifElimDatos(sentencia, soloParametro)
            objSql.CerrarBD()
        End If

    End Sub
    Public Function ObtenerDatosDeManoDeObra(ByVal strManoDeObraID As String) As clsManoDeObra

        Dim manoDeObra As clsManoDeObra
        Dim sentencia As String
        Dim tblDatos As DataTable
        Dim soloParametro As New MySql.Data.MySqlClient.MySqlParameter("@ManoDeObraID", strManoDeObraID)

        sentencia = "Select * From ManoDeObra Where ManoDeObraID = @ManoDeObraID"

        If objSql.ConectarBD Then
            tblDatos = objSql.ObtenerDatos(sentencia, soloParametro)
            objSql.CerrarBD()
            If tblDatos.Rows.Count > 0 Then
                manoDeObra = New clsManoDeObra
                With manoDeObra
                    ' Each matching row is copied in turn, so with more than one match the last
                    ' row wins. SetupID is not read, which leaves whatever the clsManoDeObra
                    ' constructor set.
                    For Each r As DataRow In tblDatos.Rows
                        .ID = r.Item("ManoDeObraID")
                        .Descripcion = r.Item("Descripcion")
                        .Costo = Convert.ToDecimal(r.Item("Costo"))
                    Next
                End With
                Return manoDeObra
            End If
        End If
        ' Reached when nothing matches or the connection fails. Callers receive an empty object
        ' rather than Nothing and need ExisteManoDeObra to tell the cases apart.
        Return New clsManoDeObra
    End Function
    Public Function ExisteManoDeObra(ByVal strManoDeObraID As String) As Boolean

        Dim sentencia As String
        Dim soloParametro As New MySql.Data.MySqlClient.MySqlParameter("@ManoDeObraID", strManoDeObraID)
        Dim intContadorManoDeObra As Integer

        sentencia = "Select Count(ManoDeObraID) as Dato From ManoDeObra Where ManoDeObraID = @ManoDeObraID"

        If objSql.ConectarBD Then
            intContadorManoDeObra = Convert.ToInt32(objSql.ConsultarUnDato(sentencia, soloParametro))
            objSql.CerrarBD()
        End If

        Return intContadorManoDeObra > 0

    End Function
    Public Function ManoDeObraReferenciadaEnOtrasTablas(ByVal strManoDeObraID As String) As Boolean

        Dim intReferenciasAArticulo As Integer
        Dim soloParametro As New MySql.Data.MySqlClient.MySqlParameter("@CveDeRecurso", strManoDeObraID)

        If objSql.ConectarBD Then
            ' Counts from the three tables are added: for example, 1 order line plus 2 template
            ' lines give 3 and return True. PlantillasOSDet names its column CveRecurso but takes
            ' the same parameter.
            intReferenciasAArticulo = Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From OrdenesDeServicioDet Where CveDeRecurso = @CveDeRecurso", soloParametro))
            intReferenciasAArticulo += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From OrdenesDeServicioPla Where CveDeRecurso = @CveDeRecurso", soloParametro))
            intReferenciasAArticulo += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From PlantillasOSDet Where CveRecurso = @CveDeRecurso", soloParametro))
            objSql.CerrarBD()
        End If

        If intReferenciasAArticulo > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    Public Sub AgregarManoDeObraAOrdenDeServicio(ByVal ordenServicio As String,
                                                 ByVal idManoObra As String,
                                                 ByVal unidMedida As String,
                                                 ByVal descr As String,
                                                 ByVal almacen As String,
                                                 ByVal localizaion As String,
                                                 ByVal cantidad As Decimal,
                                                 ByVal costo As Decimal,
                                                 ByVal precioUnit As Decimal,
                                                 ByVal importe As Decimal)

        Dim strSentencia As String

        ' The resource type is fixed to the literal 'Mano de Obra', and a constant 0 is passed in
        ' the eighth position. importe is sent as received, not computed here from cantidad and
        ' precioUnit.
        strSentencia = "Call spAgregarRecursoAOrdenDeServicio(@ordenServicio, 'Mano de Obra', @idManoObra," &
                                                             "@unidMedida, @descr, @almacen, @localizaion, 0, @cantidad, @costo, @precioUnit, @importe)"

        listaParametros.Clear()
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ordenServicio", ordenServicio))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@idManoObra", idManoObra))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@unidMedida", unidMedida))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@descr", descr))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@almacen", almacen))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@localizaion", localizaion))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@cantidad", cantidad))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@costo", costo))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@precioUnit", precioUnit))
        listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@importe", importe))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSentencia, listaParametros)
            objSql.CerrarBD()
        End If

    End Sub
End Module
