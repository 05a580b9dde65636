''' <summary>
''' Manages models in the Modelos table, each identified by the pair MarcaID and ModeloID, through
''' one private clsConexionABaseDeDatos object. Methods follow the same open, run, close steps, and
''' deleting sets Status to 'B' instead of removing the row. ObtenerRangoAnos first calls
''' ObtenerDatosDeModelo to read a model's start and end year, then lists the rows of the Anos table
''' in that range, so its two connections open one after the other. On a failed connection, writes
''' are skipped and reads return an empty string, an empty clsModelo, False, or a fallback table.
''' </summary>
Module modModelos
    ''' <summary>
    ''' Each method opens and closes this connection itself, so no connection is held open between
    ''' calls.
    ''' </summary>
    Private objSql As New clsConexionABaseDeDatos()

#Region "Métodos públicos"
    ''' <summary>
    ''' Reads the next model ID from the database function SigIDDeModelo(); returns an empty string
    ''' when the connection fails.
    ''' </summary>
    Public Function SigIDDeModelo() As String
        Dim sigID As String
        sigID = ""

        If objSql.ConectarBD Then
            sigID = objSql.ConsultarUnDato("Select SigIDDeModelo() as Dato")
            objSql.CerrarBD()
        End If

        Return sigID
    End Function

    Public Sub AgregarModelo(modelo As clsModelo)
        ' Inserts six columns including Status, which the caller must set; each method builds its
        ' own parameter list, so a name only has to match the placeholder in its own statement.
        Dim strSQL As String = "Insert Into Modelos (MarcaID, ModeloID, Modelo, AnoInicial, AnoFinal, Status) " & _
            "Values (@MarcaID, @ModeloId, @Modelo, @AnoInicial, @AnoFinal, @Status)"
        Dim lista As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        With modelo
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", .MarcaID))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@ModeloId", .ModeloID))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@Modelo", .Modelo))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@AnoInicial", .AnoInicial))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@AnoFinal", .AnoFinal))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@Status", .Status))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, lista)
            objSql.CerrarBD()
        End If
    End Sub

    Public Sub ActualizarModelo(modelo As clsModelo)
        ' Changes only the name and the year range; the key pair and Status stay as they were.
        Dim strSQL As String = "Update Modelos Set Modelo = @Modelo, AnoInicial = @AnoInicial, AnoFinal = @AnoFinal " & _
            "where MarcaID = @MarcaID And ModeloID = @ModeloID"
        Dim lista As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        With modelo
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", .MarcaID))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@ModeloID", .ModeloID))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@Modelo", .Modelo))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@AnoInicial", .AnoInicial))
            lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@AnoFinal", .AnoFinal))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, lista)
            objSql.CerrarBD()
        End If
    End Sub

    Public Sub BorrarModelo(strMarcaID As String, strModeloID As String)
        ' Marks the model with Status 'B' for the given key pair; MarcaReferenciadaEnOtrasTablas
        ' skips models in that state when it counts a brand's references.
        Dim strSQL As String = "Update Modelos Set Status = 'B' where MarcaID = @MarcaID And ModeloID = @ModeloID"
        Dim lista As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarcaID))
        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@ModeloID", strModeloID))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, lista)
            objSql.CerrarBD()
        End If
    End Sub

    Public Function ObtenerDatosDeModelo(strMarcaID As String, strModeloID As String) As clsModelo
        Dim objModelo As clsModelo
        Dim strSQL As String = "Select * From Modelos Where MarcaID = @MarcaID and ModeloID = @ModeloID"
        Dim lista As New List(Of MySql.Data.MySqlClient.MySqlParameter)
        Dim resultados As DataTable

        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarcaID))
        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@ModeloID", strModeloID))

        If objSql.ConectarBD Then
            resultados = objSql.ObtenerDatos(strSQL, lista)
            objSql.CerrarBD()

            If resultados.Rows.Count > 0 Then
                objModelo = New clsModelo
                With objModelo
                    ' Both keys must match; the loop writes into one object, so with several rows
                    ' the last one's values would remain, and the years are kept as strings
                    ' through CStr.
                    For Each row As DataRow In resultados.Rows
                        .MarcaID = CStr(row.Item("MarcaID"))
                        .ModeloID = CStr(row.Item("ModeloID"))
                        .Modelo = CStr(row.Item("Modelo"))
                        .AnoInicial = CStr(row.Item("AnoInicial"))
                        .AnoFinal = CStr(row.Item("AnoFinal"))
                    Next
                End With

                Return objModelo
            End If
        End If

        ' Reached when no row matched or the connection failed.
        Return New clsModelo
    End Function

    Public Function ExisteModelo(strMarcaID As String, strModeloID As String) As Boolean
        Dim intResultado As Integer
        ' count(Modelo) counts matching rows whose Modelo is not NULL; if the connection fails
        ' intResultado keeps its default 0 and the result is False.
        Dim strSQl As String = "Select count(Modelo) as Dato From Modelos Where MarcaID = @MarcaID and ModeloID = @ModeloID"
        Dim lista As New List(Of MySql.Data.MySqlClient.MySqlParameter)

        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarcaID))
        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@ModeloID", strModeloID))

        If objSql.ConectarBD Then
            intResultado = Convert.ToInt32(objSql.ConsultarUnDato(strSQl, lista))
            objSql.CerrarBD()
        End If

        Return intResultado > 0
    End Function

    Public Function ModeloReferenciadoEnOtrasTablas(strModeloID As String) As Boolean
        Dim intResultado As Integer
        Dim prmModeloID As New MySql.Data.MySqlClient.MySqlParameter("@ModeloID", strModeloID)

        If objSql.ConectarBD Then
            ' Matches on ModeloID alone and sums three counts, e.g. 1 order, 0 templates and 0
            ' vehicles give 1 and so True; with no connection the sum stays 0 and the result is
            ' False.
            intResultado = Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From OrdenesDeServicioHdr Where ModeloID = @ModeloID", prmModeloID))
            intResultado += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From PlantillasOSHdr Where ModeloID = @ModeloID", prmModeloID))
            intResultado += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From Vehiculos Where ModeloID = @ModeloID", prmModeloID))

            objSql.CerrarBD()
        End If

        Return intResultado > 0
    End Function

    Public Function ObtenerListaModelos(strMarcaID As String) As DataTable
        Dim dtbResultado As DataTable
        Dim strSQL As String = "Select ModeloID, Modelo From Modelos Where MarcaID = @MarcaID order by Modelo"
        Dim prmMarcaID As New MySql.Data.MySqlClient.MySqlParameter("@MarcaID", strMarcaID)

        If objSql.ConectarBD Then
            dtbResultado = objSql.ObtenerDatos(strSQL, prmMarcaID)
            objSql.CerrarBD()

            Return dtbResultado
        Else
            ' Without a connection, callers still receive the two columns and one row ("000000",
            ' "Ninguno").
            dtbResultado = New DataTable
            dtbResultado.Columns.Add("ModeloID")
            dtbResultado.Columns.Add("Modelo")
            dtbResultado.Rows.Add("000000", "Ninguno")
            Return dtbResultado
        End If
    End Function

    Public Function ObtenerRangoAnos(strMarcaID As String, strModeloID As String) As DataTable
        ' This lookup opens and closes its own connection before the one below is opened, so the
        ' two never overlap; when no model matches, the bounds come from a new clsModelo.
        Dim objModelo As clsModelo = ObtenerDatosDeModelo(strMarcaID, strModeloID)
        ' Both bounds are inclusive, so a model whose AnoInicial equals AnoFinal yields at most
        ' one row, and only years present in Anos are returned.
        Dim strSQL As String = "Select Ano From Anos Where Ano >= @AnoIni And Ano <= @AnoFIn order by Ano"
        Dim lista As New List(Of MySql.Data.MySqlClient.MySqlParameter)
        Dim dtbResultado As DataTable

        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@AnoIni", objModelo.AnoInicial))
        lista.Add(New MySql.Data.MySqlClient.MySqlParameter("@AnoFIn", objModelo.AnoFinal))

        If objSql.ConectarBD Then
            dtbResultado = objSql.ObtenerDatos(strSQL, lista)
            objSql.CerrarBD()

            Return dtbResultado
        Else
            ' With no connection the result keeps the Ano column but has zero rows.
            dtbResultado = New DataTable
            dtbResultado.Columns.Add("Ano")
            Return dtbResultado
        End If
    End Function
#End Region

End Module
