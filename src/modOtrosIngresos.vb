Imports MySql.Data.MySqlClient

''' <summary>
''' Same layout as the expenses module. Each routine connects and disconnects on its own, and the
''' module-wide ListaParametros is cleared at the start of every routine that uses it.
''' </summary>
Module modOtrosIngresos

    'Objeto que conecta a la base de datos
    Dim objSql As New clsConexionABaseDeDatos

    'Lista que almacena los parametros que seran enviados a la consulta sql 
    Private ListaParametros As New List(Of MySqlParameter)

    'Funcion que consulta el siguiente numero de otros ingresos a generar
    Function SigNumDeOtrosIngresos() As String

        ' Returns "" if the database cannot be reached. The value comes from SigIDDeOtrosIngresos
        ' and is only read here, not saved.
        SigNumDeOtrosIngresos = ""
        'Conexion a la base de datos 
        If objSql.ConectarBD = True Then

            'Obteniendo siguiente numero de id 
            SigNumDeOtrosIngresos = objSql.ConsultarUnDato("Select SigIDDeOtrosIngresos() as Dato")

            'Cerrar la conexion a la base de datos
            objSql.CerrarBD()

        End If
    End Function

    'agrega otros ingresos 
    Friend Sub AgregarOtrosIngresos(ByRef buferOtrosIngresos As ClsOtrosIngresos)

        'Declaracion de cuerpo de la consulta 
        Dim sqlConsultaAgregar As String = "Insert Into OtrosIngresos (OtroIngresoID, Fecha, Status, ClienteID, Concepto, FormaDePago, Referencia, Observaciones, Importe, SetupID) " &
                                           "Values (@OtroIngresoID, @Fecha, @Status, @ClienteID, @Concepto, @FormaDePago, @Referencia, @Observaciones, @Importe, @SetupID)"

        ' Clears what the last insert or update left, so this command gets exactly the ten
        ' parameters below.
        ListaParametros.Clear()

        'Agregando los valores de cada parametro a la lista de parametros 
        With buferOtrosIngresos

            ListaParametros.Add(New MySqlParameter("@OtroIngresoID", .IngresoID))
            ' Only the date part is sent, in yyyy-MM-dd form. Any time of day on Fecha is lost on
            ' save.
            ListaParametros.Add(New MySqlParameter("@Fecha", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@ClienteID", .ClienteID))
            ListaParametros.Add(New MySqlParameter("@Concepto", .Concepto))
            ListaParametros.Add(New MySqlParameter("@FormaDePago", .FormaPago))
            ListaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParametros.Add(New MySqlParameter("@Observaciones", .Observaciones))
            ListaParametros.Add(New MySqlParameter("@Importe", .Importe))
            ' SetupID is set only here; ActualizarOtrosIngresos does not send it, so it keeps its
            ' first value.
            ListaParametros.Add(New MySqlParameter("@SetupID", .SetupID))

        End With


        'Ejecutando la consula en la base de datos
        If objSql.ConectarBD = True Then

            ' If the connection fails, the record is not saved and no exception is raised by this
            ' routine.
            objSql.AgregarModifElimDatos(sqlConsultaAgregar, ListaParametros)
            objSql.CerrarBD()

        End If

    End Sub

    'Borra un otro ingreso 
    Friend Sub BorrarOtroIngreso(stOtroIngresoID As String)
        'Declaracion de objetos locales 
        Dim sqlConsultaBorrar As String = "Delete From OtrosIngresos where OtroIngresoID = @OtroIngresoID"
        ' The parameter name must match @OtroIngresoID in the DELETE text exactly, or the command
        ' has nothing to bind.
        Dim paramOtroIngreso As New MySqlParameter("@OtroIngresoID", stOtroIngresoID)

        'Ejecutando la consulta 
        If objSql.ConectarBD = True Then

            objSql.AgregarModifElimDatos(sqlConsultaBorrar, paramOtroIngreso)
            objSql.CerrarBD()

        End If

    End Sub

    'Devuelve los datos del otro ingreso cuyo ID se especifica en el parametro
    Friend Function ObtenerDatosDeOtrosIngresos(strOtroIngresoID As String) As ClsOtrosIngresos

        'Declarando objetos locales 
        Dim tblOtrosIngresos As New DataTable
        Dim oOtrosIngresos As ClsOtrosIngresos

        'Declarando variables locales 
        Dim sqlConsulta As String = "Select * From OtrosIngresos Where OtroIngresoID = @OtroIngresoID"
        Dim param As New MySqlParameter("@OtroIngresoID", strOtroIngresoID)  'parametro con el numero de ingreso 

        'Confirmando conexion con la base de datos
        If objSql.ConectarBD Then

            tblOtrosIngresos = objSql.ObtenerDatos(sqlConsulta, param)
            objSql.CerrarBD()

            'Instanciando el nuevo ingreso 
            oOtrosIngresos = New ClsOtrosIngresos

            'Agregando los datos al objeto ingreso 
            If tblOtrosIngresos.Rows.Count > 0 Then
                With oOtrosIngresos

                    ' The WHERE clause targets a single ID. If more rows came back, only the
                    ' values of the last one would remain.
                    For Each DtRow As DataRow In tblOtrosIngresos.Rows

                        ' SetupID is not copied from the row, so it stays at the default of a new
                        ' ClsOtrosIngresos.
                        .IngresoID = DtRow("OtroIngresoID")
                        .Fecha = DtRow("Fecha")
                        .ClienteID = DtRow("ClienteID")
                        .Concepto = DtRow("Concepto")
                        .FormaPago = DtRow("FormaDePago")
                        .Referencia = DtRow("Referencia")
                        .Observaciones = DtRow("Observaciones")
                        .Importe = DtRow("Importe")
                        .Status = DtRow("Status")

                    Next

                End With

                ' If there are no rows, or the connection fails, the caller gets a new empty
                ' ClsOtrosIngresos rather than Nothing. Use ExisteOtrosIngresos to tell "not
                ' found" from a real record.
                Return oOtrosIngresos
            End If


        End If

        'Si se ejecuta esta parte es porque no hubo datos 
        Return New ClsOtrosIngresos

    End Function

    'Determina si existe o no un otro ingreso 
    Friend Function ExisteOtrosIngresos(strOtroIngresoID As String) As Boolean

        'Declaracion de varibales locales
        Dim sqlConsulta As String = "Select count(OtroIngresoID) as Dato From OtrosIngresos Where OtroIngresoID = @OtroIngresoID"
        Dim paramNumEmpleado As New MySqlParameter("@OtroIngresoID", strOtroIngresoID)
        Dim intRegistros As Integer = 0

        'Conectar base de datos 
        If objSql.ConectarBD Then

            'Obtiene el numero de registros con parametros
            intRegistros = Convert.ToInt32(objSql.ConsultarUnDato(sqlConsulta, paramNumEmpleado))

            'Cerrar conexion a la base de datos
            objSql.CerrarBD()

        End If

        ' A failed connection leaves the count at 0, so this returns False without the table being
        ' checked.
        Return intRegistros > 0

    End Function

    'actualiza un otro ingreso 
    Friend Sub ActualizarOtrosIngresos(ByRef buferOtrosIngresos As ClsOtrosIngresos)

        'Declaracion de cuerpo de la consulta 
        Dim sqlConsultaActualizar As String = "Update OtrosIngresos Set " &
                                                " Fecha = @Fecha," &
                                                " Status = @Status," &
                                                " ClienteID = @ClienteID," &
                                                " Concepto = @Concepto," &
                                                " FormaDePago = @FormaDePago," &
                                                " Referencia = @Referencia," &
                                                " Observaciones = @Observaciones," &
                                                " Importe = @Importe" &
                                                " where OtroIngresoID = @OtroIngresoID"

        ' Binding is by name, so the order of Add calls does not have to follow the SET list.
        ' SetupID is left out on purpose and is never updated here.
        ListaParametros.Clear()

        'Agregando los valores de cada parametro a la lista de parametros 
        With buferOtrosIngresos

            ListaParametros.Add(New MySqlParameter("@Fecha", .Fecha.ToString("yyyy-MM-dd")))
            ListaParametros.Add(New MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySqlParameter("@ClienteID", .ClienteID))
            ListaParametros.Add(New MySqlParameter("@Concepto", .Concepto))
            ListaParametros.Add(New MySqlParameter("@FormaDePago", .FormaPago))
            ListaParametros.Add(New MySqlParameter("@Referencia", .Referencia))
            ListaParametros.Add(New MySqlParameter("@Observaciones", .Observaciones))
            ListaParametros.Add(New MySqlParameter("@Importe", .Importe))
            ListaParametros.Add(New MySqlParameter("@OtroIngresoID", .IngresoID))

        End With


        'Ejecutando la consula en la base de datos
        If objSql.ConectarBD = True Then

            objSql.AgregarModifElimDatos(sqlConsultaActualizar, ListaParametros)
            objSql.CerrarBD()

        End If

    End Sub


    ''' <summary>
    ''' All posting work is done by spRegistrarOtrosIngresos; this routine only forwards the ID and
    ''' does no existence check.
    ''' </summary>
    Friend Sub RegistrarOtrosIngresos(strOtroIngresoID As String)
        'Declaracion de variables locales 
        Dim stQuery As String = "Call spRegistrarOtrosIngresos(@ingresoID)"
        Dim param As New MySqlParameter("@ingresoID", strOtroIngresoID)

        'Realizar la consulta 
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(stQuery, param)
            objSql.CerrarBD()

        End If

    End Sub

End Module
