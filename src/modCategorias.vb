' Maintains article categories in CategoriasDeArticulos, each with an ID, a description and a
' profit percentage, and answers lookups on them. Every routine builds a parameterized statement,
' opens the module's own objSql connection, runs one call and closes it. If ConectarBD returns
' False nothing runs, and the routine returns an empty string, zero, False or a blank
' clsCategoria.
Imports MySql.Data.MySqlClient
Module modCategorias
    ''' <summary>
    ''' A separate wrapper instance from the one in modArticulos, so the two modules open and close
    ''' their connections independently.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos()
    Public Sub AgregarCategoria(categoria As clsCategoria)
        Dim strSql As String = "Insert Into CategoriasDeArticulos (CategoriaID, Descripcion, PctjeUtilidad, SetupID) Values (@CategoriaID, @Descripcion, @PctjeUtilidad, @SetupID)"
        Dim lstParams As New List(Of MySqlParameter)

        With categoria
            lstParams.Add(New MySqlParameter("@CategoriaID", .CategoriaID))
            lstParams.Add(New MySqlParameter("@Descripcion", .Descripcion))
            ' The class field PorcentajeUT is stored in the PctjeUtilidad column and read back
            ' from it in ObtenerDatosDeCategoria.
            lstParams.Add(New MySqlParameter("@PctjeUtilidad", .PorcentajeUT))
            lstParams.Add(New MySqlParameter("@SetupID", .SetupID))
        End With


        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, lstParams)
            objSql.CerrarBD()
        End If
    End Sub
    Public Sub ActualizarCategoria(categoria As clsCategoria)
        ' Only the description and percentage change; CategoriaID serves as the match key, and
        ' SetupID keeps the value it was inserted with.
        Dim strSql As String = "Update CategoriasDeArticulos Set  Descripcion = @Descripcion, PctjeUtilidad = @PctjeUtilidad where CategoriaID = @CategoriaID"
        Dim lstParams As New List(Of MySqlParameter)

        With categoria
            lstParams.Add(New MySqlParameter("@Descripcion", .Descripcion))
            lstParams.Add(New MySqlParameter("@PctjeUtilidad", .PorcentajeUT))
            lstParams.Add(New MySqlParameter("@CategoriaID", .CategoriaID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, lstParams)
            objSql.CerrarBD()
        End If
    End Sub

        Public Sub BorrarCategoria(strCategoriaID As String)
            Dim strSql As String = "Delete From CategoriasDeArticulos where CategoriaID = @CategoriaID"
            Dim Param As New MySqlParameter("@CategoriaID", strCategoriaID)
            If objSql.ConectarBD Then
                objSql.AgregarModifElimDatos(strSql, Param)
                objSql.CerrarBD()
            End If
        End Sub

        ''' <summary>
        ''' Returns a filled clsCategoria when a row is found; an empty result and a failed
        ''' connection both fall through to a new blank instance, so callers never receive Nothing.
        ''' </summary>
        Public Function ObtenerDatosDeCategoria(strCategoriaID As String) As clsCategoria
            Dim strSql As String = "Select * From CategoriasDeArticulos Where CategoriaID = @CategoriaID"
            Dim Param As New MySqlParameter("@CategoriaID", strCategoriaID)
            If objSql.ConectarBD Then
                Dim dt As DataTable = objSql.ObtenerDatos(strSql, Param)
                objSql.CerrarBD()
                If dt.Rows.Count > 0 Then
                    Dim categoria As New clsCategoria
                    With categoria
                        For Each fila As DataRow In dt.Rows
                            .CategoriaID = fila("CategoriaID")
                            .Descripcion = fila("Descripcion")
                            .PorcentajeUT = fila("PctjeUtilidad")
                        Next
                    End With
                    Return categoria

                End If
            End If
            Return New clsCategoria
        End Function

        ''' <summary>
        ''' Counts the rows with this CategoriaID; regCat stays 0 if the connection fails, which
        ''' gives False.
        ''' </summary>
        Public Function ExisteCategoria(strCategoriaID As String) As Boolean
            Dim strSql As String = "Select Count(CategoriaID) as Dato From CategoriasDeArticulos Where CategoriaID = @CategoriaID"
            Dim Param As New MySqlParameter("@CategoriaID", strCategoriaID)
            Dim regCat As Integer
            If objSql.ConectarBD Then
                regCat = Convert.ToInt32(objSql.ConsultarUnDato(strSql, Param))
                objSql.CerrarBD()
            End If

            Return regCat > 0
        End Function

    ''' <summary>
    ''' Returns True when at least one article still uses the category; Articulos is the only table
    ''' this check consults.
    ''' </summary>
    Public Function CategoriaReferenciadoEnOtrasTablas(strCategoriaID As String) As Boolean
        Dim numRegistros As Integer

        Dim strSql As String = "Select Count(*) as Dato From Articulos Where CategoriaID = @CategoriaID"
        Dim paramCategoriaID As New MySqlParameter("@CategoriaID", strCategoriaID)

        If objSql.ConectarBD Then
            numRegistros = Convert.ToInt32(objSql.ConsultarUnDato(strSql, paramCategoriaID))
            objSql.CerrarBD()
        End If

        Return numRegistros > 0
    End Function

    ''' <summary>
    ''' Returns the category's description, or an empty string when the connection fails.
    ''' </summary>
    Friend Function ObtenerNombreCategoria(strCategoriaID As String) As String
        Dim strSql As String = "Select Descripcion as Dato From CategoriasDeArticulos Where CategoriaID = @CategoriaID"
        Dim Param As New MySqlParameter("@CategoriaID", strCategoriaID)
        Dim Descripcion As String = ""
        If objSql.ConectarBD Then
            Descripcion = objSql.ConsultarUnDato(strSql, Param).ToString
            objSql.CerrarBD()
        End If
        Return Descripcion
    End Function

    ''' <summary>
    ''' Returns the category's profit percentage, or 0 when the connection fails; the value comes
    ''' from the same PctjeUtilidad column that AgregarCategoria and ActualizarCategoria write.
    ''' </summary>
    Friend Function obtenerPorcentajeUtilidad(strCategoriaID As String) As Decimal
        Dim strSql As String = "Select PctjeUtilidad as Dato From CategoriasDeArticulos Where CategoriaID = @CategoriaID"
        Dim Param As New MySqlParameter("@CategoriaID", strCategoriaID)
        Dim PctjeUtilidad As New Decimal
        PctjeUtilidad = 0.0
        If objSql.ConectarBD Then
            PctjeUtilidad = Convert.ToDecimal(objSql.ConsultarUnDato(strSql, Param))
            objSql.CerrarBD()
        End If
        Return PctjeUtilidad
    End Function

End Module
