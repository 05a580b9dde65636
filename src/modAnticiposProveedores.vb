' Handles supplier advances stored in anticiposdeprov in the same way the customer-advance
' routines do: next ID, insert, update, delete, load, existence check, and posting through a
' stored procedure. Each routine wraps one parameterized statement between ConectarBD and CerrarBD
' on the module's connection object. It falls back to an empty or False result when the connection
' fails. Insert and update reuse one module-level parameter list, cleared on entry. Unlike
' modAnticipos, the registration date is passed as the raw value instead of a yyyy-MM-dd string.
Imports MySql.Data.MySqlClient
Module modAnticiposProveedores
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Shared by AgregarAnticipoProveedor and ActualizarAnticipoProveedor; the Clear call in each
    ''' keeps earlier parameters from being sent again.
    ''' </summary>
    Dim ListaParamentros As New List(Of MySqlParameter)
    Friend Function SigNumDeAnticipoProveedor() As String
        ' Esta funcion retorna el num. de serie que corresponde al siguiente 
        ' anticipo de proveedor a registrar

        Dim strSigAnticipo As String = ""

        If objSql.ConectarBD Then
            ' Empty string when the connection fails.
            strSigAnticipo = objSql.ConsultarUnDato("Select SigIDDeAntiProveedor() as Dato")
            objSql.CerrarBD()
        End If

        Return strSigAnticipo
    End Function

    Friend Sub AgregarAnticipoProveedor(ByRef buferAnticipo As ClsAnticipoProv)
        ' Este procedimiento registra un nuevo anticipoa un proveedor

        Dim strSQL As String

        strSQL = "Insert Into anticiposdeprov (AnticipoID, FechaDeRegistro, ProveedorID, FormaDePago, Referencia, Importe, Saldo, Status, SetupID) " _
            & "Values (@AnticipoID, @FechaDeRegistro, @ProveedorID, @FormaDePago, @Referencia, @Importe, @Saldo, @Status, @SetupID)"

        ListaParamentros.Clear()

        With buferAnticipo
            ListaParamentros.Add(New MySqlParameter("@AnticipoID", .AnticipoID))
            ' Passed as the date value itself, so any time portion reaches the driver, and whether
            ' it is kept depends on the column type.
            ListaParamentros.Add(New MySqlParameter("@FechaDeRegistro", .FechaRegistro))
            ListaParamentros.Add(New MySqlParameter("@ProveedorID", .ProveedorID))
            ListaParamentros.Add(New MySqlParameter("@FormaDePago", .FormaDePago))
            ListaParamentros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParamentros.Add(New MySqlParameter("@Importe", .Importe))
            ListaParamentros.Add(New MySqlParameter("@Saldo", .Saldo))
            ListaParamentros.Add(New MySqlParameter("@Status", .Status))
            ListaParamentros.Add(New MySqlParameter("@SetupID", .SetupID))

            If objSql.ConectarBD Then
                objSql.AgregarModifElimDatos(strSQL, ListaParamentros)
                objSql.CerrarBD()
            End If
        End With
    End Sub

    Friend Sub BorrarAnticipoProveedor(stAnticipoID As String)
        ' Esta funcion elimina un anticipo registrado en el sistema

        Dim prmParameter As MySqlParameter
        Dim strSQL As String

        prmParameter = New MySqlParameter("@AnticipoID", stAnticipoID)

        ' An ID that does not exist deletes nothing and raises no error here.
        strSQL = "Delete From anticiposdeprov where AnticipoID = @AnticipoID"

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, prmParameter)
            objSql.CerrarBD()
        End If

    End Sub

    Friend Function ObtenerDatosDeAnticipoProveedor(strAnticipoID As String) As ClsAnticipoProv
        ' Esta funcion retorna los datos del anticipo solicitado
        Dim dtAnticipoProveedor As New DataTable
        Dim strSQL As String
        Dim prmParameter As MySqlParameter

        strSQL = "Select * From anticiposdeprov Where AnticipoID = @AnticipoID"
        prmParameter = New MySqlParameter("@AnticipoID", strAnticipoID)

        If objSql.ConectarBD Then
            dtAnticipoProveedor = objSql.ObtenerDatos(strSQL, prmParameter)
            objSql.CerrarBD()

            ' There is no row-count check: with zero rows the loop never runs and this blank
            ' object is returned, the same result as a failed connection.
            Dim buferAnticipoProveedor As New ClsAnticipoProv
            With buferAnticipoProveedor
                ' Filtered by AnticipoID; if several rows matched, the last row's values would be
                ' kept.
                For Each objRow As DataRow In dtAnticipoProveedor.Rows
                    .AnticipoID = objRow("AnticipoID")
                    .FechaRegistro = objRow("FechaDeRegistro")
                    .ProveedorID = objRow("ProveedorID")
                    .FormaDePago = objRow("FormaDePago")
                    .Referencia = objRow("Referencia")
                    .Importe = objRow("Importe")
                    .Saldo = objRow("Saldo")
                    .Status = objRow("Status")
                Next
            End With

            Return buferAnticipoProveedor
        End If


        Return New ClsAnticipoProv
    End Function

    Friend Function ExisteAnticipoProveedor(strAnticipoID As String) As Boolean
        Dim strSQL As String
        Dim intCantidad As Integer
        Dim prmParameter As MySqlParameter

        strSQL = "Select Count(AnticipoID) as Dato From anticiposdeprov Where AnticipoID = @AnticipoID"
        prmParameter = New MySqlParameter("@AnticipoID", strAnticipoID)

        If objSql.ConectarBD Then
            intCantidad = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, prmParameter))
            objSql.CerrarBD()
        End If

        ' intCantidad defaults to 0, so a failed connection gives False.
        Return intCantidad > 0
    End Function

    Friend Sub ActualizarAnticipoProveedor(ByRef buferAnticipo As ClsAnticipoProv)
        ' Este procedimiento actualiza los datos de un anticipo previamente registrado
        Dim strSQL As String

        ' Overwrites every column except SetupID, including ProveedorID; AnticipoID only selects
        ' the row.
        strSQL = "Update anticiposdeprov Set " _
            & "FechaDeRegistro = @FechaDeRegistro, FormaDePago = @FormaDePago, ProveedorID = @ProveedorID, Referencia = @Referencia, Importe = @Importe, Saldo = @Saldo, Status = @Status where AnticipoID = @AnticipoID"

        ListaParamentros.Clear()

        With buferAnticipo
            ListaParamentros.Add(New MySqlParameter("@FechaDeRegistro", .FechaRegistro))
            ListaParamentros.Add(New MySqlParameter("@FormaDePago", .FormaDePago))
            ListaParamentros.Add(New MySqlParameter("@ProveedorID", .ProveedorID))
            ListaParamentros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParamentros.Add(New MySqlParameter("@Importe", .Importe))
            ListaParamentros.Add(New MySqlParameter("@Saldo", .Saldo))
            ListaParamentros.Add(New MySqlParameter("@Status", .Status))
            ListaParamentros.Add(New MySqlParameter("@AnticipoID", .AnticipoID))

            If objSql.ConectarBD Then
                objSql.AgregarModifElimDatos(strSQL, ListaParamentros)
                objSql.CerrarBD()
            End If
        End With
    End Sub

    Friend Sub RegistrarAnticipoAProveedor(strAinticipoID As String)
        ' Esta funcion genera el movimiento correspondiente para reflejar el pago realizado
        Dim strSQL As String
        Dim objParameter As MySqlParameter

        ' Posting is done by the stored procedure spRegistrarAnticipoAProveedor, sent through the
        ' same non-query call as inserts.
        strSQL = "Call spRegistrarAnticipoAProveedor(@AnticipoID)"
        objParameter = New MySqlParameter("@AnticipoID", strAinticipoID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, objParameter)
            objSql.CerrarBD()
        End If

    End Sub

End Module
