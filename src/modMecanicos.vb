''' <summary>
''' Inserts, updates, deletes, looks up and checks mechanics in the mecanicos table. All methods
''' share one clsConexionABaseDeDatos object, and the insert and update also share the module-level
''' parameter list, clearing and refilling it on each call. Each database call sits between
''' ConectarBD and CerrarBD; when the connection cannot be opened, writes are skipped and reads
''' return a preset ID, an empty clsMecanico, or False. Deleting a mechanic removes the row rather
''' than marking a status.
''' </summary>
Module modMecanicos
    Dim objSQl As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Reused by AgregarMecanicos and ActualizaMecanicos; since both fill this one list, they must
    ''' not run at the same time or their parameters would mix.
    ''' </summary>
    Dim listaParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)

#Region "Métodos públicos"
    Public Function SigNumDeMecanico() As String
        Dim sigID As String
        ' Returned as is only when the connection fails; otherwise the database function
        ' SigNumDeMecanico() supplies the value.
        sigID = "M000001"

        If objSQl.ConectarBD Then
            sigID = objSQl.ConsultarUnDato("Select SigNumDeMecanico() as Dato")
            objSQl.CerrarBD()
        End If

        Return sigID
    End Function

    Public Sub AgregarMecanicos(ByRef mecanico As clsMecanico)
        Dim strSQL As String = "Insert Into mecanicos (MecanicosID, RFC, Nombre, Estatus, SetupID, Direccion, Ciudad, CodigoPostal, Telefono, " & _
                "PctjeMObra, ImportexTrabajo, FormaPago, Comentarios) " & _
                "Values (@MecanicosID, @RFC, @Nombre, @Estatus, @SetupID, @Direccion, @Ciudad, " & _
                "@CodigoPostal, @Telefono, @PctjeMObra, @ImportexTrabajo, @FormaPago, @Comentarios)"
        ' Without this the parameters from the previous insert or update would remain and the same
        ' names would be added a second time.
        listaParametros.Clear()

        With mecanico
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@MecanicosID", .ID))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@RFC", .RFC))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Nombre", .Nombre))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Estatus", .Status))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@SetupID", .SetupID))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Direccion", .Direccion))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Ciudad", .Ciudad))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@CodigoPostal", .CodigoPostal))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Telefono", .Telefono))
            ' The property is PctjMObra while the column and placeholder are PctjeMObra; renaming
            ' either side means changing this mapping.
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@PctjeMObra", .PctjMObra))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ImportexTrabajo", .ImporteXTrabajo))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@FormaPago", .FormaPago))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Comentarios", .Comentarios))
        End With

        If objSQl.ConectarBD Then
            objSQl.AgregarModifElimDatos(strSQL, listaParametros)
            objSQl.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Updates every column except SetupID, matched by MecanicosID; assigning MecanicosID its own
    ''' value leaves the key as it was.
    ''' </summary>
    Public Sub ActualizaMecanicos(ByRef mecanico As clsMecanico)
        Dim strSQL As String = "Update mecanicos Set MecanicosID = @MecanicosID, Nombre = @Nombre , " & _
                "RFC = @RFC, Estatus = @Estatus , Direccion = @Direccion, " & _
                "Ciudad = @Ciudad, CodigoPostal = @CodigoPostal, Telefono = @Telefono, " & _
                "PctjeMObra = @PctjeMObra, ImportexTrabajo = @ImportexTrabajo, " & _
                "FormaPago = @FormaPago, Comentarios = @Comentarios where MecanicosID = @MecanicosID"
        ' Same reason as in AgregarMecanicos: the shared list still holds the previous call's
        ' parameters.
        listaParametros.Clear()

        With mecanico
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@MecanicosID", .ID))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@RFC", .RFC))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Nombre", .Nombre))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Estatus", .Status))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Direccion", .Direccion))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Ciudad", .Ciudad))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@CodigoPostal", .CodigoPostal))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Telefono", .Telefono))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@PctjeMObra", .PctjMObra))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ImportexTrabajo", .ImporteXTrabajo))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@FormaPago", .FormaPago))
            listaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Comentarios", .Comentarios))
        End With

        If objSQl.ConectarBD Then
            objSQl.AgregarModifElimDatos(strSQL, listaParametros)
            objSQl.CerrarBD()
        End If
    End Sub

    Public Sub BorrarMecanico(strMecanicoID As String)
        ' The row is removed outright; this method does not call
        ' MecanicoReferenciadoEnOtrasTablas, so any such check happens before it is called.
        Dim strSQL As String = "Delete From mecanicos where MecanicosID = @MecanicosID"
        Dim prmMecanicoID As New MySql.Data.MySqlClient.MySqlParameter("@MecanicosID", strMecanicoID)

        If objSQl.ConectarBD Then
            objSQl.AgregarModifElimDatos(strSQL, prmMecanicoID)
            objSQl.CerrarBD()
        End If
    End Sub

    Public Function ObtenerDatosDeMecanico(strMecanicoID As String) As clsMecanico
        Dim objMecanico As clsMecanico
        Dim strSQl As String = "Select * From mecanicos Where MecanicosID = @MecanicosID"
        Dim prmMecanicoID As New MySql.Data.MySqlClient.MySqlParameter("@MecanicosID", strMecanicoID)
        Dim dtbResultado As DataTable

        If objSQl.ConectarBD Then
            dtbResultado = objSQl.ObtenerDatos(strSQl, prmMecanicoID)
            objSQl.CerrarBD()

            If dtbResultado.Rows.Count > 0 Then
                objMecanico = New clsMecanico
                With objMecanico
                    ' Every row is written into the same object, so if several rows matched, the
                    ' last row's values would remain; text columns go through CStr and the two
                    ' amounts through CDec.
                    For Each row As DataRow In dtbResultado.Rows
                        .ID = CStr(row.Item("MecanicosID"))
                        .Nombre = CStr(row.Item("Nombre"))
                        .RFC = CStr(row.Item("RFC"))
                        .Status = CStr(row.Item("Estatus"))
                        .Direccion = CStr(row.Item("Direccion"))
                        .Ciudad = CStr(row.Item("Ciudad"))
                        .CodigoPostal = CStr(row.Item("CodigoPostal"))
                        .Telefono = CStr(row.Item("Telefono"))
                        .PctjMObra = CDec(row.Item("PctjeMObra"))
                        .ImporteXTrabajo = CDec(row.Item("ImportexTrabajo"))
                        .FormaPago = CStr(row.Item("FormaPago"))
                        .Comentarios = CStr(row.Item("Comentarios"))
                    Next
                End With

                Return objMecanico
            End If
        End If

        ' Reached when no row matched or the connection failed.
        Return New clsMecanico
    End Function

    Public Function ExisteMecanico(strMecanicosID As String) As Boolean
        Dim strSQl As String = "Select Count(MecanicosID) as Dato From mecanicos Where MecanicosID = @MecanicosID"
        Dim prmMecanicosID As New MySql.Data.MySqlClient.MySqlParameter("@MecanicosID", strMecanicosID)
        Dim intResultado As Integer

        If objSQl.ConectarBD Then
            ' If ConectarBD fails, intResultado stays at its default 0 and the function returns
            ' False.
            intResultado = Convert.ToInt32(objSQl.ConsultarUnDato(strSQl, prmMecanicosID))
            objSQl.CerrarBD()
        End If

        Return (intResultado > 0)
    End Function

    Public Function MecanicoReferenciadoEnOtrasTablas(strMecanicoID As String) As Boolean
        Dim strSQL As String = "Select Count(*) as Dato From OrdenesDeServicioMec Where MecanicosID = @MecanicosID"
        Dim prmMecanicoID As New MySql.Data.MySqlClient.MySqlParameter("@MecanicosID", strMecanicoID)
        Dim intResultado As Integer

        If objSQl.ConectarBD Then
            ' Only OrdenesDeServicioMec is checked; adding to the default 0 is the same as
            ' assigning, and any count above zero gives True.
            intResultado += Convert.ToInt32(objSQl.ConsultarUnDato(strSQL, prmMecanicoID))
            objSQl.CerrarBD()
        End If

        Return (intResultado > 0)
    End Function
#End Region

End Module
