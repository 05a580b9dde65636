''' <summary>
''' Provides data access for brands stored in the Marcas table through one shared
''' clsConexionABaseDeDatos object. Each public method builds its SQL with parameters, calls
''' ConectarBD, runs the statement, then calls CerrarBD, so every call opens and closes its own
''' connection. Deleting sets Status to 'B' and keeps the row, and the list method returns only
''' Status 'A' rows. When ConectarBD returns False, writes are skipped and reads fall back to an
''' empty string, an empty clsMarca, False, or a placeholder table.
''' </summary>
Module modMarcas
    ''' <summary>
    ''' Each method opens this one connection object with ConectarBD and closes it with CerrarBD
    ''' before returning.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

#Region "Métodos públicos"
    ''' <summary>
    ''' Reads the next brand ID from the database function SigIDDeMarca(); an empty string comes
    ''' back when the connection cannot be opened.
    ''' </summary>
    Public Function SigIDDeMarca() As String
        Dim sigID As String
        sigID = ""

        If objSql.ConectarBD Then
            sigID = objSql.ConsultarUnDato("Select SigIDDeMarca() as Dato")
            objSql.CerrarBD()
        End If

        Return sigID
    End Function

    ''' <summary>
    ''' Inserts all three fields, Status included, so the caller must set Status on the clsMarca; if
    ''' the connection fails nothing is written and nothing is reported.
    ''' </summary>
    Public Sub AgregarMarca(marca As clsMarca)
        Dim strSQL As String = "Insert Into Marcas (MarcaID, Marca, Status) Values (@MarcaID, @Marca, @Status)"
        Dim lista As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        With marca
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", .MarcaID))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@Marca", .Marca))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@Status", .Status))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, lista)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Changes only the name, matched by MarcaID; Status is not touched, so a brand marked 'B'
    ''' stays marked.
    ''' </summary>
    Public Sub ActualizarMarca(marca As clsMarca)
        Dim strSQL As String = "Update Marcas Set Marca = @Marca where MarcaID = @MarcaID"
        Dim lista As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", marca.MarcaID))
        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@Marca", marca.Marca))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, lista)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' The row is kept and Status becomes 'B', which takes the brand out of ObtenerListaMarcas
    ''' because that query selects only Status 'A'.
    ''' </summary>
    Public Sub BorrarMarca(strMarcaID As String)
        Dim strSQL As String = "Update Marcas Set Status = 'B' where MarcaID = @MarcaID"
        Dim prmMarcaID As New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarcaID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, prmMarcaID)
            objSql.CerrarBD()
        End If
    End Sub

    Public Function ObtenerDatosDeMarca(strMarca As String) As clsMarca
        Dim objMarca As clsMarca
        Dim strSQL As String = "Select * From Marcas Where MarcaID = @MarcaID"
        Dim prmMarcaID As New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarca)
        Dim resultados As DataTable

        If objSql.ConectarBD Then
            resultados = objSql.ObtenerDatos(strSQL, prmMarcaID)
            objSql.CerrarBD()

            ' The loop returns on its first pass, so only the first matching row is used; no match
            ' or no connection falls through to a clsMarca from the parameterless constructor.
            If resultados.Rows.Count > 0 Then
                For Each row As DataRow In resultados.Rows
                    objMarca = New clsMarca(CStr(row.Item("MarcaID")), CStr(row.Item("Marca")), CStr(row.Item("Status")))
                    Return objMarca
                Next
            End If
        End If

        objMarca = New clsMarca
        Return objMarca
    End Function

    Public Function ExisteMarca(strMarcaID As String) As Boolean
        Dim intResultado As Integer
        ' Count(Marca) counts matching rows whose Marca is not NULL; if the connection fails
        ' intResultado keeps its default 0 and the result is False.
        Dim strSQl As String = "Select Count(Marca) as Dato From Marcas Where MarcaID = @MarcaID"
        Dim prmMarcaID As New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarcaID)

        If objSql.ConectarBD Then
            intResultado = Convert.ToInt32(objSql.ConsultarUnDato(strSQl, prmMarcaID))
            objSql.CerrarBD()
        End If

        If intResultado > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function MarcaReferenciadaEnOtrasTablas(strMarcaID As String) As Boolean
        Dim intResultado As Integer
        Dim prmMarcaID As New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarcaID)

        intResultado = 0
        If objSql.ConectarBD Then
            ' Models with status 'B' are left out, so soft-deleted models do not block the brand;
            ' the other three tables are counted whatever their status. Example: 0 active models,
            ' 2 service orders, 0 templates and 1 vehicle sum to 3, giving True.
            intResultado = Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From Modelos Where MarcaID = @MarcaID and status <> 'B'", prmMarcaID))
            intResultado += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From OrdenesDeServicioHdr Where MarcaID = @MarcaID", prmMarcaID))
            intResultado += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From PlantillasOSHdr Where MarcaID = @MarcaID", prmMarcaID))
            intResultado += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From Vehiculos Where MarcaID = @MarcaID", prmMarcaID))

            objSql.CerrarBD()
        End If

        If intResultado > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ObtenerListaMarcas() As DataTable
        Dim strSQL As String = "Select MarcaID, Marca From Marcas Where Status = 'A' order by Marca"
        Dim dtbResultado As DataTable

        If objSql.ConectarBD Then
            dtbResultado = objSql.ObtenerDatos(strSQL)
            objSql.CerrarBD()

            Return dtbResultado
        Else
            ' Without a connection, callers still get the same two columns and a single row
            ' ("000000", "Ninguna") instead of an empty table.
            dtbResultado = New DataTable
            dtbResultado.Columns.Add("MarcaID")
            dtbResultado.Columns.Add("Marca")
            dtbResultado.Rows.Add("000000", "Ninguna")
            Return dtbResultado
        End If
    End Function
#End Region

End Module
