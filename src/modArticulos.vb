' Reads and writes article records, their inventory references, stock levels and attached images
' in a MySQL database through the connection wrapper held in objSql. Every routine follows the
' same pattern: build parameterized SQL, call ConectarBD, run one query or command, then call
' CerrarBD, so no connection stays open between calls. When ConectarBD returns False nothing is
' executed and the routine returns its starting value, such as an empty string, zero, False, an
' empty table or a blank clsArticulo. Routines with several parameters reuse the module-level
' ListaParametros list, so each one clears it before adding its own.
Imports MySql.Data.MySqlClient
Module modArticulos
    ''' <summary>
    ''' Single connection wrapper shared by every routine in this module; each routine opens and
    ''' closes it around its own work.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' Shared list for calls with several parameters; its contents hold only until the next routine
    ''' clears it, so it must be filled and consumed within one routine.
    ''' </summary>
    Dim ListaParametros As New List(Of MySqlParameter)

    ''' <summary>
    ''' Asks the database function SigNumDeArticulo for the next article number within the given
    ''' category, and returns an empty string if the connection could not be opened.
    ''' </summary>
    Friend Function SigNumDeArticulo(strCategoriaID As String) As String
        Dim Cat As New MySqlParameter("@CategoriaID", strCategoriaID)
        Dim strSigNum As String = ""
        If objSql.ConectarBD Then
            strSigNum = objSql.ConsultarUnDato("Select SigNumDeArticulo(@CategoriaID) as Dato", Cat)
            objSql.CerrarBD()
        End If

        Return strSigNum
    End Function

    ''' <summary>
    ''' Returns the description of one article by ID, or an empty string when the connection fails.
    ''' </summary>
    Friend Function fnDescripcionDeArticulo(strArticulo As String) As String

        Dim strSql As String = "Select Descripcion as Dato from Articulos Where ArticuloID = @Descripcion"
        ' The parameter is named @Descripcion but carries the article ID, which the WHERE clause
        ' matches against ArticuloID.
        Dim desc As New MySqlParameter("@Descripcion", strArticulo)
        Dim descripcion As String = ""

        If objSql.ConectarBD Then
            descripcion = objSql.ConsultarUnDato(strSql, desc).ToString
            objSql.CerrarBD()
        End If

        Return descripcion
    End Function
    ''' <summary>
    ''' Inserts a new article with all sixteen columns, including SetupID, taken from the
    ''' clsArticulo fields; the object is only read, never reassigned.
    ''' </summary>
    Friend Sub AgregarArticulo(ByRef bufArticulo As clsArticulo)
        Dim strSql As String = "Insert Into Articulos (ArticuloID, Descripcion, CategoriaID, UnidadDeMedidaID, AlmacenDefault, LocalizacionDefault, CodigoDeBarras, CodigoDeFabrica, Costo, AplicarPctjeUtil, PctjeDeUtilidad, Precio, Minimo, Maximo, Status, SetupID) Values (@ArticuloID, @Descripcion, @CategoriaID, @UnidadDeMedidaID, @AlmacenDefault, @LocalizacionDefault, @CodigoDeBarras, @CodigoDeFabrica, @Costo, @AplicarPctjeUtil, @PctjeDeUtilidad, @Precio, @Minimo, @Maximo, @Status, @SetupID)"
        ' Clearing first drops the parameters left by whichever routine used the shared list last,
        ' so only this statement's sixteen parameters reach the command.
        ListaParametros.Clear()

        With bufArticulo
            ListaParametros.Add(New MySqlParameter("@ArticuloID", .ArticuloID))
            ListaParametros.Add(New MySqlParameter("@Descripcion", .Descripcion))
            ListaParametros.Add(New MySqlParameter("@CategoriaID", .CategoriaID))
            ListaParametros.Add(New MySqlParameter("@UnidadDeMedidaID", .UnidadDeMedidaID))
            ListaParametros.Add(New MySqlParameter("@AlmacenDefault", .AlmacenDefault))
            ListaParametros.Add(New MySqlParameter("@LocalizacionDefault", .LocalizacionDefault))
            ListaParametros.Add(New MySqlParameter("@CodigoDeBarras", .CodigoDeBarras))
            ListaParametros.Add(New MySqlParameter("@CodigoDeFabrica", .CodigoDeFabrica))
            ListaParametros.Add(New MySqlParameter("@Costo", .Costo))
            ListaParametros.Add(New MySqlParameter("@AplicarPctjeUtil", .AplicarPctjeUtil))
            ListaParametros.Add(New MySqlParameter("@PctjeDeUtilidad", .PctjeDeUtilidad))
            ListaParametros.Add(New MySqlParameter("@Precio", .Precio))
            ListaParametros.Add(New MySqlParameter("@Minimo", .Minimo))
            ListaParametros.Add(New MySqlParameter("@Maximo", .Maximo))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@SetupID", .SetupID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the stored article whose ArticuloID matches the object's, replacing its
    ''' description, category, unit, default warehouse and location, codes, pricing and stock
    ''' limits.
    ''' </summary>
    Friend Sub ActualizarArticulo(ByRef bufArticulo As clsArticulo)
        ' ArticuloID is set to the same value it is matched on, so this update can change the
        ' other listed columns but never the article's key.
        Dim strSql As String = "Update Articulos Set ArticuloID = @ArticuloID, Descripcion = @Descripcion, CategoriaID = @CategoriaID, UnidadDeMedidaID = @UnidadDeMedidaID, AlmacenDefault = @AlmacenDefault, LocalizacionDefault = @LocalizacionDefault, CodigoDeBarras = @CodigoDeBarras, CodigoDeFabrica = @CodigoDeFabrica, Costo = @Costo, AplicarPctjeUtil = @AplicarPctjeUtil, PctjeDeUtilidad = @PctjeDeUtilidad, Precio = @Precio, Minimo = @Minimo, Maximo = @Maximo, Status = @Status where ArticuloID = @ArticuloID"
        ListaParametros.Clear()

        With bufArticulo

            ListaParametros.Add(New MySqlParameter("@Descripcion", .Descripcion))
            ListaParametros.Add(New MySqlParameter("@CategoriaID", .CategoriaID))
            ListaParametros.Add(New MySqlParameter("@UnidadDeMedidaID", .UnidadDeMedidaID))
            ListaParametros.Add(New MySqlParameter("@AlmacenDefault", .AlmacenDefault))
            ListaParametros.Add(New MySqlParameter("@LocalizacionDefault", .LocalizacionDefault))
            ListaParametros.Add(New MySqlParameter("@CodigoDeBarras", .CodigoDeBarras))
            ListaParametros.Add(New MySqlParameter("@CodigoDeFabrica", .CodigoDeFabrica))
            ListaParametros.Add(New MySqlParameter("@Costo", .Costo))
            ListaParametros.Add(New MySqlParameter("@AplicarPctjeUtil", .AplicarPctjeUtil))
            ListaParametros.Add(New MySqlParameter("@PctjeDeUtilidad", .PctjeDeUtilidad))
            ListaParametros.Add(New MySqlParameter("@Precio", .Precio))
            ListaParametros.Add(New MySqlParameter("@Minimo", .Minimo))
            ListaParametros.Add(New MySqlParameter("@Maximo", .Maximo))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@SetupID", .SetupID))
            ListaParametros.Add(New MySqlParameter("@ArticuloID", .ArticuloID))
        End With

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the article row by ID using the single-parameter form of AgregarModifElimDatos;
    ''' ArticuloReferenciadoEnOtrasTablas reports whether other tables still point at the article.
    ''' </summary>
    Friend Sub BorrarArticulo(stArticuloID As String)
        Dim strSql As String = "Delete From Articulos where ArticuloID = @ArticuloID"
        Dim Param As New MySqlParameter("@ArticuloID", stArticuloID)

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, Param)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Loads one article into a new clsArticulo; when no row matches or the connection fails, the
    ''' returned object keeps its default field values, and SetupID is never filled from the row.
    ''' </summary>
    Friend Function ObtenerDatosDeArticulo(strArticulo As String) As clsArticulo
        Dim datos As New DataTable
        Dim strSql As String = "Select * From Articulos Where ArticuloID = @ArticuloID"
        Dim dato As New MySqlParameter("@ArticuloID", strArticulo)
        Dim bufArt As New clsArticulo

        If objSql.ConectarBD Then
            datos = objSql.ObtenerDatos(strSql, dato)
            ' The connection can be closed before mapping because the DataTable already holds the
            ' results in memory.
            objSql.CerrarBD()

            With bufArt
                ' Each row overwrites the same fields, so with several matching rows the last one
                ' read would remain; with no rows the loop does nothing.
                For Each fila As DataRow In datos.Rows
                    .ArticuloID = fila("ArticuloID")
                    .Descripcion = fila("Descripcion")
                    .CategoriaID = fila("CategoriaID")
                    .UnidadDeMedidaID = fila("UnidadDeMedidaID")
                    .AlmacenDefault = fila("AlmacenDefault")
                    .LocalizacionDefault = fila("LocalizacionDefault")
                    .CodigoDeBarras = fila("CodigoDeBarras")
                    .CodigoDeFabrica = fila("CodigoDeFabrica")
                    .Costo = fila("Costo")
                    .AplicarPctjeUtil = fila("AplicarPctjeUtil")
                    .PctjeDeUtilidad = fila("PctjeDeUtilidad")
                    .Precio = fila("Precio")
                    .Minimo = fila("Minimo")
                    .Maximo = fila("Maximo")
                    .Status = fila("Status")
                Next
            End With
        End If

        Return bufArt
    End Function

    ''' <summary>
    ''' Returns True when at least one Articulos row has this ID; a failed connection leaves the
    ''' count at 0 and so yields False.
    ''' </summary>
    Friend Function ExisteArticulo(strArticuloID As String) As Boolean

        Dim param As New MySqlParameter("@ArticuloID", strArticuloID)

        Dim strSql As String = "Select Count(*) as Dato From Articulos Where ArticuloID = @ArticuloID"

        Dim dato As Integer

        If objSql.ConectarBD Then
            dato = Convert.ToInt32(objSql.ConsultarUnDato(strSql, param))
            objSql.CerrarBD()
        End If
        If dato > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sums the rows in datosenfacturadet, existenciasdeinventarios, ordenesdeserviciodet and
    ''' transinventariodet that mention the article; for example, counts of 0, 3, 0 and 1 add up to
    ''' 4, so it returns True. A failed connection leaves the total at 0 and returns False.
    ''' </summary>
    Friend Function ArticuloReferenciadoEnOtrasTablas(strArticuloID As String) As Boolean
        Dim numRegistros As Integer = 0
        Dim paramArticuloID As New MySqlParameter("@ArticuloID", strArticuloID)

        If objSql.ConectarBD Then
            numRegistros += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From datosenfacturadet Where ArticuloID = @ArticuloID", paramArticuloID))
            numRegistros += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From existenciasdeinventarios Where ArticuloID = @ArticuloID", paramArticuloID))
            ' This table stores the article under CveDeRecurso rather than ArticuloID, so the same
            ' parameter is compared against that column.
            numRegistros += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From ordenesdeserviciodet Where CveDeRecurso = @ArticuloID", paramArticuloID))
            numRegistros += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From transinventariodet Where ArticuloID = @ArticuloID", paramArticuloID))
            objSql.CerrarBD()
        End If

        If numRegistros > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the stock quantity of one article at one warehouse and location, or 0 when the
    ''' connection fails.
    ''' </summary>
    Friend Function ExistenciaActualEnInventario(strArticuloID As String, strAlmacen As String, strLocalizacion As String) As Decimal

        ' The CASE maps a NULL Existencia to 0, so a matching row with no stock recorded still
        ' converts to a Decimal.
        Dim strSql As String = "Select Case When Existencia is Null Then 0 Else Existencia End as Dato From ExistenciasDeInventarios Where ArticuloID = @ArticuloID And AlmacenID = @AlmacenID And LocalizacionID = @LocalizacionID"
        Dim intExistencia As New Decimal

        intExistencia = 0

        ListaParametros.Clear()

        ListaParametros.Add(New MySqlParameter("@ArticuloID", strArticuloID))
        ListaParametros.Add(New MySqlParameter("@AlmacenID", strAlmacen))
        ListaParametros.Add(New MySqlParameter("@LocalizacionID", strLocalizacion))

        If objSql.ConectarBD Then
            intExistencia = Convert.ToDecimal(objSql.ConsultarUnDato(strSql, ListaParametros))
            objSql.CerrarBD()
        End If
        Return intExistencia

    End Function

    ''' <summary>
    ''' Removes one image; both ArticuloID and ImagenID must match, so the article's other images
    ''' remain.
    ''' </summary>
    Friend Sub EliminarImagenDeArticulo(strArticuloID As String, intImagenID As Integer)
        Dim strSql As String = "Delete From ArticulosImg Where ArticuloID = @IdArticulo And ImagenID = @IdImagen"

        ListaParametros.Clear()

        ListaParametros.Add(New MySqlParameter("@IdArticulo", strArticuloID))
        ListaParametros.Add(New MySqlParameter("@IdImagen", intImagenID))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Returns ImagenID, NombreDeArchivo and Descripcion for every image of the article, sorted by
    ''' description, or an empty DataTable without columns if the connection fails.
    ''' </summary>
    Friend Function ObtenerDetalleImagenesArticulo(strArticuloID As String) As DataTable
        Dim detImagen As New DataTable
        Dim strSql As String = "Select ImagenID, NombreDeArchivo, Descripcion From ArticulosImg Where ArticuloID = @ArticuloID ORder by Descripcion"
        Dim Param As New MySqlParameter("@ArticuloID", strArticuloID)

        If objSql.ConectarBD Then
            detImagen = objSql.ObtenerDatos(strSql, Param)
            objSql.CerrarBD()
        End If

        Return detImagen
    End Function

    ''' <summary>
    ''' Gets the next image number for the article from the database function SigNumDeImagenParaArt.
    ''' </summary>
    Friend Function ObtenerSigNumImagenArticulo(strArticuloID As String) As Integer

        Dim StrIdImagen As String = ""
        Dim strSql As String = "Select SigNumDeImagenParaArt(@ArticuloID) as Dato"
        Dim dato As New MySqlParameter("@ArticuloID", strArticuloID)

        If objSql.ConectarBD Then
            ' The Int32 result is stored in a String variable through implicit conversion, and
            ' CInt turns it back into an Integer on return; for example, 5 becomes "5" and then 5
            ' again.
            StrIdImagen = Convert.ToInt32(objSql.ConsultarUnDato(strSql, dato))
            objSql.CerrarBD()
        End If
        Return CInt(StrIdImagen)

    End Function

    ''' <summary>
    ''' Adds an image record through the stored procedure spAgregarImagenAArticulo, passing the
    ''' image ID as text together with the file path and description.
    ''' </summary>
    Friend Sub AgregarImagenArticulo(strArticuloID As String, strIdImagen As String, strRuta As String, strDescripcion As String)
        Dim strSql As String = "Call spAgregarImagenAArticulo(@ArticuloID, @ImagenID, @RutaImagen, @Desc)"
        ListaParametros.Clear()

        ListaParametros.Add(New MySqlParameter("@ArticuloID", strArticuloID))
        ListaParametros.Add(New MySqlParameter("@ImagenID", strIdImagen))
        ListaParametros.Add(New MySqlParameter("@RutaImagen", strRuta))
        ListaParametros.Add(New MySqlParameter("@Desc", strDescripcion))

        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSql, ListaParametros)
            objSql.CerrarBD()
        End If

    End Sub

End Module
