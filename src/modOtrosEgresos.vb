Imports MySql.Data.MySqlClient

''' <summary>
''' Every routine here opens its own connection through objSql and closes it before returning, so no
''' connection stays open between calls. ListaParametros is shared by the whole module, which is why
''' each routine clears it before filling it.
''' </summary>
Module modOtrosEgresos

    'Objeto que conecta a la base de datos
    Dim objSql As New clsConexionABaseDeDatos

    'Lista que almacena los parametros que seran enviados a la consulta sql 
    Private ListaParametros As New List(Of MySqlParameter)

    'Funcion que consulta el siguiente numero de otros egresos a generar
    Function SigNumDeOtrosEgresos() As String

        ' Stays empty when the connection cannot be opened, so callers get "" instead of an error.
        ' The number is only read from SigIDDeOtrosEgresos; nothing in this routine stores it.
        SigNumDeOtrosEgresos = ""
        'Conexion a la base de datos 
        If objSql.ConectarBD = True Then

            'Obteniendo siguiente numero de id 
            SigNumDeOtrosEgresos = objSql.ConsultarUnDato("Select SigIDDeOtrosEgresos() as Dato")

            'Cerrar la conexion a la base de datos
            objSql.CerrarBD()

        End If
    End Function

    'agrega otros egresos 
    Friend Sub AgregarOtrosEgresos(ByRef buferOtrosEgresos As ClsOtrosEgresos)

        'Declaracion de cuerpo de la consulta 
        Dim sqlConsultaAgregar As String = "Insert Into OtrosEgresos (OtroEgresoID, Fecha, Status, ProveedorID, Concepto, FormaDePago, Referencia, Observaciones, Importe, SetupID) " &
                                           "Values (@OtroEgresoID, @Fecha, @Status, @ProveedorID, @Concepto, @FormaDePago, @Referencia, @Observaciones, @Importe, @SetupID)"

        ' Drops the parameters left by the previous call; without this, each name would be added a
        ' second time to the same command.
        ListaParametros.Clear()

        'Agregando los valores de cada parametro a la lista de parametros 
        With buferOtrosEgresos

            ListaParametros.Add(New MySqlParameter("@OtroEgresoID", .EgresoID))
            ' The date is sent as text with the time cut off, so a value taken at 15:30 is stored
            ' as the day alone.
            ListaParametros.Add(New MySqlParameter("@Fecha", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@ProveedorID", .ProveedorID))
            ListaParametros.Add(New MySqlParameter("@Concepto", .Concepto))
            ListaParametros.Add(New MySqlParameter("@FormaDePago", .FormaPago))
            ListaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParametros.Add(New MySqlParameter("@Observaciones", .Observaciones))
            ListaParametros.Add(New MySqlParameter("@Importe", .Importe))
            ' SetupID is written only on insert; ActualizarOtrosEgresos does not change it.
            ListaParametros.Add(New MySqlParameter("@SetupID", .SetupID))

        End With


        'Ejecutando la consula en la base de datos
        If objSql.ConectarBD = True Then

            ' When ConectarBD fails nothing is saved, and this routine raises no error of its own.
            objSql.AgregarModifElimDatos(sqlConsultaAgregar, ListaParametros)
            objSql.CerrarBD()

        End If

    End Sub

    'Borra un otro egreso 
    Friend Sub BorrarOtroEgreso(stOtroEgresoID As String)
        'Declaracion de objetos locales 
        Dim sqlConsultaBorrar As String = "Delete From OtrosEgresos where OtroEgresoID = @OtrosEgresos"
        ' The placeholder name differs from the column name; it only has to match @OtrosEgresos in
        ' the query text.
        Dim paramOtroEgreso As New MySqlParameter("@OtrosEgresos", stOtroEgresoID)

        'Ejecutando la consulta 
        If objSql.ConectarBD = True Then

            objSql.AgregarModifElimDatos(sqlConsultaBorrar, paramOtroEgreso)
            objSql.CerrarBD()

        End If

    End Sub

    'Devuelve los datos del otro egreso cuyo ID se especifica en el parametro
    Friend Function ObtenerDatosDeOtrosEgresos(strOtroEgresoID As String) As ClsOtrosEgresos

        'Declarando objetos locales 
        Dim tblOtrosEgresos As New DataTable
        Dim oOtrosEgresos As ClsOtrosEgresos

        'Declarando variables locales 
        Dim sqlConsulta As String = "Select * From OtrosEgresos Where OtroEgresoID = @OtroEgresoID"
        Dim param As New MySqlParameter("@OtroEgresoID", strOtroEgresoID)  'parametro con el numero de egreso 

        'Confirmando conexion con la base de datos
        If objSql.ConectarBD Then

            tblOtrosEgresos = objSql.ObtenerDatos(sqlConsulta, param)
            objSql.CerrarBD()

            'Instanciando el nuevo egreso 
            oOtrosEgresos = New ClsOtrosEgresos

            'Agregando los datos al objeto egreso 
            If tblOtrosEgresos.Rows.Count > 0 Then
                With oOtrosEgresos

                    ' The filter is on the ID, so one row is expected; if several came back, the
                    ' last one would overwrite the values of the earlier ones.
                    For Each DtRow As DataRow In tblOtrosEgresos.Rows

                        ' SetupID is not read back, so the returned object keeps its default for
                        ' that field.
                        .EgresoID = DtRow("OtroEgresoID")
                        .Fecha = DtRow("Fecha")
                        .ProveedorID = DtRow("ProveedorID")
                        .Concepto = DtRow("Concepto")
                        .FormaPago = DtRow("FormaDePago")
                        .Referencia = DtRow("Referencia")
                        .Observaciones = DtRow("Observaciones")
                        .Importe = DtRow("Importe")
                        .Status = DtRow("Status")

                    Next

                End With

                ' When no row matches, or the connection fails, an empty object is returned
                ' instead of Nothing. Callers cannot tell these cases apart from the result, so
                ' ExisteOtrosEgresos should be checked first.
                Return oOtrosEgresos
            End If


        End If

        'Si se ejecuta esta parte es porque no hubo datos 
        Return New ClsOtrosEgresos

    End Function

    'Determina si existe o no un otro egreso 
    Friend Function ExisteOtrosEgresos(strOtroEgresoID As String) As Boolean

        'Declaracion de varibales locales
        Dim sqlConsulta As String = "Select Count(OtroEgresoID) as Dato From OtrosEgresos Where OtroEgresoID = @OtroEgresoID"
        Dim paramNumEmpleado As New MySqlParameter("@OtroEgresoID", strOtroEgresoID)
        Dim intRegistros As Integer = 0

        'Conectar base de datos 
        If objSql.ConectarBD Then

            'Obtiene el numero de registros con parametros
            intRegistros = Convert.ToInt32(objSql.ConsultarUnDato(sqlConsulta, paramNumEmpleado))

            'Cerrar conexion a la base de datos
            objSql.CerrarBD()

        End If

        ' Also False when the connection could not be opened, so False does not prove the ID is
        ' free.
        Return intRegistros > 0

    End Function

    'actualiza un otro egreso 
    Friend Sub ActualizarOtrosEgresos(ByRef buferOtrosEgresos As ClsOtrosEgresos)

        'Declaracion de cuerpo de la consulta 
        Dim sqlConsultaActualizar As String = "Update OtrosEgresos Set " &
                                                " Fecha = @Fecha," &
                                                " Status = @Status," &
                                                " ProveedorID = @ProveedorID," &
                                                " Concepto = @Concepto," &
                                                " FormaDePago = @FormaDePago," &
                                                " Referencia = @Referencia," &
                                                " Observaciones = @Observaciones," &
                                                " Importe = @Importe" &
                                                " where OtroEgresoID = @OtroEgresoID"

        ' Parameters are bound by name, so putting @OtroEgresoID last to match the WHERE clause
        ' only helps reading. SetupID is not part of this update.
        ListaParametros.Clear()

        'Agregando los valores de cada parametro a la lista de parametros 
        With buferOtrosEgresos

            ListaParametros.Add(New MySqlParameter("@Fecha", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@ProveedorID", .ProveedorID))
            ListaParametros.Add(New MySqlParameter("@Concepto", .Concepto))
            ListaParametros.Add(New MySqlParameter("@FormaDePago", .FormaPago))
            ListaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParametros.Add(New MySqlParameter("@Observaciones", .Observaciones))
            ListaParametros.Add(New MySqlParameter("@Importe", .Importe))
            ListaParametros.Add(New MySqlParameter("@OtroEgresoID", .EgresoID))

        End With


        'Ejecutando la consula en la base de datos
        If objSql.ConectarBD = True Then

            objSql.AgregarModifElimDatos(sqlConsultaActualizar, ListaParametros)
            objSql.CerrarBD()

        End If

    End Sub


    ''' <summary>
    ''' Posting is left entirely to spRegistrarOtrosEgresos. This routine only passes the ID and
    ''' does not check that it exists.
    ''' </summary>
    Friend Sub RegistrarOtrosEgresos(strOtroEgresoID As String)
        'Declaracion de variables locales 
        Dim stQuery As String = "Call spRegistrarOtrosEgresos(@EgresoID)"
        Dim param As New MySqlParameter("@EgresoID", strOtroEgresoID)

        'Realizar la consulta 
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(stQuery, param)
            objSql.CerrarBD()

        End If

    End Sub



End Module
