' Manages customer advances in the AnticiposDeCtes table: it fetches the next ID, inserts,
' updates, deletes, loads and checks whether an advance exists, and posts an advance through a
' stored procedure. Each routine calls ConectarBD on the module's one connection object, runs a
' single parameterized statement and calls CerrarBD. When the connection fails it does nothing and
' returns a default. Insert and update share one module-level parameter list that is cleared
' before each use, so the two must not run at the same time.
Imports MySql.Data.MySqlClient
Module modAnticipos
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Reused by AgregarAnticipo and ActualizarAnticipo; without the Clear at their start,
    ''' parameters from the previous call would stay in the list and be sent again.
    ''' </summary>
    Dim listaParametros As New List(Of MySqlParameter)
    Friend Function SigNumDeAnticipo() As String
        ' Esta funcion retorna el siguiente numero disponible para asignar
        ' a un nuevo anticipo
        Dim strSigAnticipo As String = ""

        If objSql.ConectarBD Then
            ' Returns an empty string, not a default ID, when the connection fails.
            strSigAnticipo = objSql.ConsultarUnDato("Select SigIDDeAnticipo() as Dato")
            objSql.CerrarBD()
        End If
        Return strSigAnticipo
    End Function

    Friend Sub AgregarAnticipo(ByRef buferAnticipo As ClsAnticiposClientes)
        ' Esta funcion registra un nuevo anticipo
        Dim strSQL As String

        listaParametros.Clear()

        With buferAnticipo
            strSQL = "Insert Into AnticiposDeCtes (AnticipoID, FechaDeRegistro, ClienteID, FormaDePago, Referencia, Importe, Saldo, Status, SetupID) " _
                & "Values (@AnticipoID, @FechaDeRegistro, @ClienteID, @FormaDePago, @Referencia, @Importe, @Saldo, @Status, @SetupID)"

            listaParametros.Add(New MySqlParameter("@AnticipoID", .AnticipoID))
            ' Sent as a yyyy-MM-dd string, so only the date part is stored; a registration at
            ' 15:30 on some day is saved as that day with no time.
            listaParametros.Add(New MySqlParameter("@FechaDeRegistro", .FechaRegistro.ToString("yyyy-MM-dd")))
            listaParametros.Add(New MySqlParameter("@ClienteID", .ClienteID))
            listaParametros.Add(New MySqlParameter("@FormaDePago", .FormaPago))
            listaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            listaParametros.Add(New MySqlParameter("@Importe", .Importe))
            ' Saldo is taken from the object as given; nothing here derives it from Importe.
            listaParametros.Add(New MySqlParameter("@Saldo", .Saldo))
            listaParametros.Add(New MySqlParameter("@Status", .Status))
            listaParametros.Add(New MySqlParameter("@SetupID", .SetupID))

            If objSql.ConectarBD Then
                objSql.AgregarModifElimDatos(strSQL, listaParametros)
                objSql.CerrarBD()
            End If
        End With
    End Sub

    Friend Sub BorrarAnticipo(stAnticipoID As String)
        ' Esta funcion elimina un anticipo registrado en el sistema

        Dim prmParameter As MySqlParameter
        Dim strSQL As String

        prmParameter = New MySqlParameter("@AnticipoID", stAnticipoID)

        ' An ID that does not exist simply deletes nothing, and no error is raised here.
        strSQL = "Delete From AnticiposDeCtes where AnticipoID = @AnticipoID"

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, prmParameter)
            objSql.CerrarBD()
        End If
    End Sub

    Friend Function ObtenerDatosDeAnticipo(strAnticipoID As String) As ClsAnticiposClientes
        ' Esta funcion retorna los datos del anticipo solicitado

        Dim strSQL As String
        Dim prmParameter As MySqlParameter
        Dim dtAnticipo As New DataTable

        strSQL = "Select * From AnticiposDeCtes Where AnticipoID = @AnticipoID"
        prmParameter = New MySqlParameter("@AnticipoID", strAnticipoID)

        ' Re-created here; if the connection fails the function goes straight to the blank result
        ' at the end.
        dtAnticipo = New DataTable

        If objSql.ConectarBD Then

            dtAnticipo = objSql.ObtenerDatos(strSQL, prmParameter)

            objSql.CerrarBD()

            If dtAnticipo.Rows.Count > 0 Then
                Dim buferAnticipo As New ClsAnticiposClientes
                With buferAnticipo
                    ' Filtered by AnticipoID; if more than one row matched, the last row's values
                    ' would remain.
                    For Each objRow As DataRow In dtAnticipo.Rows
                        .AnticipoID = objRow("AnticipoID")
                        .FechaRegistro = objRow("FechaDeRegistro")
                        .ClienteID = objRow("ClienteID")
                        .FormaPago = objRow("FormaDePago")
                        .Referencia = objRow("Referencia")
                        .Importe = objRow("Importe")
                        .Saldo = objRow("Saldo")
                        .Status = objRow("Status")
                    Next
                End With

                Return buferAnticipo
            End If
        End If

        ' A blank object comes back both for a missing ID and for a failed connection, so callers
        ' cannot tell these apart; ExisteAnticipo answers the first case.
        Return New ClsAnticiposClientes
    End Function

    Friend Function ExisteAnticipo(strAnticipoID As String) As Boolean
        Dim strSQL As String
        Dim prmParameter As MySqlParameter
        Dim intCantidad As Integer

        strSQL = "Select count(AnticipoID) as Dato From AnticiposDeCtes Where AnticipoID = @AnticipoID"
        prmParameter = New MySqlParameter("@AnticipoID", strAnticipoID)

        If objSql.ConectarBD Then
            intCantidad = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, prmParameter))
            objSql.CerrarBD()
        End If

        ' intCantidad keeps its default 0 when the connection fails, so the result is False.
        If intCantidad > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Friend Sub ActualizarAnticipo(ByRef buferAnticipo As ClsAnticiposClientes)
        ' Este procedimiento actualiza los datos del anticipo
        Dim strSQL As String
        ' Every column except SetupID is overwritten, and AnticipoID only selects the row; the
        ' date uses the same yyyy-MM-dd formatting as the insert.
        strSQL = "Update AnticiposDeCtes Set " _
            & " FechaDeRegistro = @FechaDeRegistro, ClienteID = @ClienteID, FormaDePago = @FormaDePago, Referencia = @Referencia, Importe = @Importe, Saldo = @Saldo, Status = @Status where AnticipoID = @AnticipoID"

        listaParametros.Clear()

        With buferAnticipo
            listaParametros.Add(New MySqlParameter("@FechaDeRegistro", .FechaRegistro.ToString("yyyy-MM-dd")))
            listaParametros.Add(New MySqlParameter("@ClienteID", .ClienteID))
            listaParametros.Add(New MySqlParameter("@FormaDePago", .FormaPago))
            listaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            listaParametros.Add(New MySqlParameter("@Importe", .Importe))
            listaParametros.Add(New MySqlParameter("@Saldo", .Saldo))
            listaParametros.Add(New MySqlParameter("@Status", .Status))
            listaParametros.Add(New MySqlParameter("@AnticipoID", .AnticipoID))

            If objSql.ConectarBD Then
                objSql.AgregarModifElimDatos(strSQL, listaParametros)
                objSql.CerrarBD()
            End If
        End With
    End Sub

    Friend Sub RegistrarAnticipoACliente(ByVal strAnticipoID As String)
        ' Esta funcion genera el movimiento correspondiente para reflejar el pago realizado
        Dim strSQL As String
        Dim prmParameter As MySqlParameter

        ' Delegates the posting to the stored procedure spRegistrarAnticipoACliente, run through
        ' the same non-query call used for inserts and deletes.
        strSQL = "Call spRegistrarAnticipoACliente(@AnticipoID)"
        prmParameter = New MySqlParameter("@AnticipoID", strAnticipoID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, prmParameter)
            objSql.CerrarBD()
        End If

    End Sub
End Module
