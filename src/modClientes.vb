' Manages rows of the Clientes table in MySQL: it adds, updates, deletes and reads customers, and
' looks up single fields by customer key. Every public method follows the same steps on the one
' shared objSql: open the connection with ConectarBD, run one or more parameterised statements,
' then close it with CerrarBD. When ConectarBD returns False, nothing runs against the database
' and the method returns its default instead: an empty string, 0, False, an empty clsCliente, or
' no action for the subs. clsCliente carries the field values in both directions.
Imports MySql.Data.MySqlClient

Module modClientes

    ''' <summary>
    ''' The module creates this connection object once and every method uses it, so one method's
    ''' CerrarBD must come before the next method's ConectarBD.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

    ''' <summary>
    ''' Returns the next customer number as computed by the database function SigNumDeCliente(). The
    ''' value comes back as that function produces it. The result is an empty string when the
    ''' connection cannot be opened.
    ''' </summary>
    Public Function SigNumDeCliente() As String
        Dim strSql As String
        SigNumDeCliente = ""

        If objSql.ConectarBD Then

            ' The number is generated on the server, so this module keeps no counter of its own.
            SigNumDeCliente = objSql.ConsultarUnDato("Select SigNumDeCliente() as Dato")

            objSql.CerrarBD()

        End If

    End Function

    ''' <summary>
    ''' Inserts one row built from the clsCliente fields. ByRef is not used to hand anything back,
    ''' because the object is only read.
    ''' </summary>
    Public Sub AgregarCliente(ByRef objCliente As clsCliente)
        Dim strSql As String
        Dim listOfParam As New List(Of MySqlParameter)

        ' Column names and @placeholders appear in the same order. A column added here needs a
        ' matching placeholder and a matching parameter below.
        strSql = "Insert Into Clientes " &
                 "(ClienteID, Nombre, Email, RegContribuyente, SetupID, Status, Contacto, Direccion1, Direccion2, Ciudad, Estado, CodigoPostal, " &
                 "Pais, Telefono1, Telefono2, PctjeDescuento, DiasDeCredito, LimiteDeCredito, CreditoDisponible, Comentarios)" &
                 " Values " &
                 "(@ClienteID, @Nombre, @Email, @RegContribuyente, @SetupID, @Status, @Contacto, @Direccion1, @Direccion2, @Ciudad, @Estado, @CodigoPostal, " &
                 "@Pais, @Telefono1, @Telefono2, @PctjeDescuento, @DiasDeCredito, @LimiteDeCredito, @CreditoDisponible, @Comentarios)"

        With objCliente
            listOfParam.Add(New MySqlParameter("@ClienteID", .ClienteID))
            listOfParam.Add(New MySqlParameter("@Nombre", .Nombre))
            listOfParam.Add(New MySqlParameter("@Email", .Email))
            listOfParam.Add(New MySqlParameter("@RegContribuyente", .RegContribuyente))
            listOfParam.Add(New MySqlParameter("@SetupID", .SetupID))
            listOfParam.Add(New MySqlParameter("@Status", .Status))
            listOfParam.Add(New MySqlParameter("@Contacto", .Contacto))
            listOfParam.Add(New MySqlParameter("@Direccion1", .Direccion1))
            listOfParam.Add(New MySqlParameter("@Direccion2", .Direccion2))
            listOfParam.Add(New MySqlParameter("@Ciudad", .Ciudad))
            listOfParam.Add(New MySqlParameter("@Estado", .Estado))
            listOfParam.Add(New MySqlParameter("@CodigoPostal", .CodigoPostal))
            listOfParam.Add(New MySqlParameter("@Pais", .Pais))
            listOfParam.Add(New MySqlParameter("@Telefono1", .Telefono1))
            listOfParam.Add(New MySqlParameter("@Telefono2", .Telefono2))
            listOfParam.Add(New MySqlParameter("@PctjeDescuento", .PctjeDescuento))
            listOfParam.Add(New MySqlParameter("@DiasDeCredito", .DiasDeCredito))
            ' The clsCliente property is named LimiteCredito, while the column and the parameter
            ' are named LimiteDeCredito. ActualizarCliente and ObtenerDatosDeCliente keep the same
            ' mapping.
            listOfParam.Add(New MySqlParameter("@LimiteDeCredito", .LimiteCredito))
            listOfParam.Add(New MySqlParameter("@CreditoDisponible", .CreditoDisponible))
            listOfParam.Add(New MySqlParameter("@Comentarios", .Comentarios))

        End With 'objCliente

        ' If the connection fails, the insert is skipped and the caller is given no sign of it.
        If objSql.ConectarBD Then

            objSql.AgregarModifElimDatos(strSql, listOfParam)

            objSql.CerrarBD()

        End If

    End Sub

    ''' <summary>
    ''' Overwrites every editable column of the row whose ClienteID matches. SetupID is not in the
    ''' SET list, so it keeps the value written at insert. ClienteID appears only in the WHERE
    ''' clause, so this method cannot change a customer's key.
    ''' </summary>
    Public Sub ActualizarCliente(ByRef cliente As clsCliente)

        Dim strSql As String
        Dim listOfParam As New List(Of MySqlParameter)

        strSql = "Update Clientes Set " &
                 " Nombre = @Nombre, " &
                 "Email = @Email, " &
                 "RegContribuyente = @RegContribuyente, " &
                 "Status = @Status, " &
                 "Contacto = @Contacto, " &
                 "Direccion1 = @Direccion1, " &
                 "Direccion2 = @Direccion2, " &
                 "Ciudad = @Ciudad, " &
                 "Estado = @Estado," &
                 "CodigoPostal = @CodigoPostal, " &
                 "Pais = @Pais, " &
                 "Telefono1 = @Telefono1, " &
                 "Telefono2 = @Telefono2, " &
                 "PctjeDescuento = @PctjeDescuento, " &
                 "DiasDeCredito = @DiasDeCredito, " &
                 "LimiteDeCredito = @LimiteDeCredito, " &
                 "CreditoDisponible = @CreditoDisponible, " &
                 "Comentarios = @Comentarios" &
                 " where ClienteID = @ClienteID"

        With cliente
            listOfParam.Add(New MySqlParameter("@Nombre", .Nombre))
            listOfParam.Add(New MySqlParameter("@Email", .Email))
            listOfParam.Add(New MySqlParameter("@RegContribuyente", .RegContribuyente))
            listOfParam.Add(New MySqlParameter("@Status", .Status))
            listOfParam.Add(New MySqlParameter("@Contacto", .Contacto))
            listOfParam.Add(New MySqlParameter("@Direccion1", .Direccion1))
            listOfParam.Add(New MySqlParameter("@Direccion2", .Direccion2))
            listOfParam.Add(New MySqlParameter("@Ciudad", .Ciudad))
            listOfParam.Add(New MySqlParameter("@Estado", .Estado))
            listOfParam.Add(New MySqlParameter("@CodigoPostal", .CodigoPostal))
            listOfParam.Add(New MySqlParameter("@Pais", .Pais))
            listOfParam.Add(New MySqlParameter("@Telefono1", .Telefono1))
            listOfParam.Add(New MySqlParameter("@Telefono2", .Telefono2))
            listOfParam.Add(New MySqlParameter("@PctjeDescuento", .PctjeDescuento))
            listOfParam.Add(New MySqlParameter("@DiasDeCredito", .DiasDeCredito))
            listOfParam.Add(New MySqlParameter("@LimiteDeCredito", .LimiteCredito))
            listOfParam.Add(New MySqlParameter("@CreditoDisponible", .CreditoDisponible))
            listOfParam.Add(New MySqlParameter("@Comentarios", .Comentarios))
            ' ClienteID is added last but is matched to @ClienteID in the WHERE clause by name,
            ' not by its position in the list.
            listOfParam.Add(New MySqlParameter("@ClienteID", .ClienteID))

        End With

        If objSql.ConectarBD Then

            objSql.AgregarModifElimDatos(strSql, listOfParam)

            objSql.CerrarBD()

        End If

    End Sub

    ''' <summary>
    ''' Deletes the row with the given key through the overload of AgregarModifElimDatos that takes
    ''' a single parameter. It does not call ClienteReferenciadoEnOtrasTablas itself.
    ''' </summary>
    Public Sub BorrarCliente(strClienteID As String)
        Dim strSql As String
        Dim MySqlParam As MySqlParameter

        strSql = "Delete From Clientes where ClienteID = @ClienteID"

        MySqlParam = New MySqlParameter("@ClienteID", strClienteID)

        If objSql.ConectarBD Then

            objSql.AgregarModifElimDatos(strSql, MySqlParam)

            objSql.CerrarBD()

        End If

    End Sub

    ''' <summary>
    ''' Reads the full row for one key into a new clsCliente. If no row matches, or the connection
    ''' fails, it returns a fresh clsCliente with default values, so callers cannot tell those two
    ''' cases apart from the result.
    ''' </summary>
    Public Function ObtenerDatosDeCliente(strClienteID As String) As clsCliente
        Dim strSql As String
        Dim objCliente As clsCliente
        Dim dtResults As DataTable
        Dim MySqlParam As MySqlParameter

        strSql = "Select * From Clientes Where ClienteID = @ClienteID"

        MySqlParam = New MySqlParameter("@ClienteID", strClienteID)

        If objSql.ConectarBD Then

            dtResults = objSql.ObtenerDatos(strSql, MySqlParam)

            ' The DataTable already holds the fetched rows, so the connection is closed before
            ' they are read.
            objSql.CerrarBD()

            If dtResults.Rows.Count > 0 Then

                objCliente = New clsCliente

                With objCliente

                    ' Each row overwrites the same object. If several rows matched, the values of
                    ' the last row would be the ones returned.
                    For Each Registro As DataRow In dtResults.Rows

                        ' Each CType expects the column to hold a value of the target type. Text
                        ' columns use ToString, so a NULL reads as an empty string.
                        .ClienteID = CType(Registro.Item("ClienteID"), String)
                        .Nombre = Registro.Item("Nombre").ToString
                        .Email = Registro.Item("Email").ToString
                        .RegContribuyente = Registro.Item("RegContribuyente").ToString
                        .Status = Registro.Item("Status").ToString
                        .Contacto = Registro.Item("Contacto").ToString
                        .Direccion1 = Registro.Item("Direccion1").ToString
                        .Direccion2 = Registro.Item("Direccion2").ToString
                        .Ciudad = Registro.Item("Ciudad").ToString
                        .Estado = Registro.Item("Estado").ToString
                        .CodigoPostal = Registro.Item("CodigoPostal").ToString
                        .Pais = Registro.Item("Pais").ToString
                        .Telefono1 = Registro.Item("Telefono1").ToString
                        .Telefono2 = Registro.Item("Telefono2").ToString
                        .PctjeDescuento = CType(Registro.Item("PctjeDescuento"), Decimal)
                        .DiasDeCredito = CType(Registro.Item("DiasDeCredito"), Integer)
                        .LimiteCredito = CType(Registro.Item("LimiteDeCredito"), Decimal)
                        .CreditoDisponible = CType(Registro.Item("CreditoDisponible"), Decimal)
                        .Comentarios = Registro.Item("Comentarios").ToString

                    Next 'Registro

                End With 'objCliente

                Return objCliente

            End If

        End If

        ' Reached both when no row matched and when ConectarBD failed.
        Return New clsCliente

    End Function

    ''' <summary>
    ''' Counts the rows that have the key. intConteo is left at 0 when the connection fails, so a
    ''' failed connection reports False, the same as an unknown customer.
    ''' </summary>
    Public Function ExisteCLiente(strClienteID As String) As Boolean
        ' Regresa true si el código de cliente ya esta registrado.
        Dim strSql As String
        Dim MySqlParam As MySqlParameter
        Dim intConteo As Integer

        strSql = "Select Count(ClienteID) as Dato From Clientes Where ClienteID = @ClienteID"

        MySqlParam = New MySqlParameter("@ClienteID", strClienteID)

        If objSql.ConectarBD Then
            intConteo = Convert.ToInt32(objSql.ConsultarUnDato(strSql, MySqlParam))
            objSql.CerrarBD()
        End If

        ExisteCLiente = (intConteo > 0)

    End Function

    ''' <summary>
    ''' Returns the Nombre column for the key, or an empty string if the connection cannot be
    ''' opened.
    ''' </summary>
    Public Function fnObtenerNombreCliente(strClienteID As String) As String
        Dim strSql As String
        Dim MySqlParam As MySqlParameter
        Dim strResult As String

        strSql = "select Nombre as dato from clientes where ClienteID = @ClienteID"

        MySqlParam = New MySqlParameter("@ClienteID", strClienteID)

        strResult = ""

        If objSql.ConectarBD Then
            strResult = objSql.ConsultarUnDato(strSql, MySqlParam)
            objSql.CerrarBD()
        End If

        Return strResult

    End Function

    ''' <summary>
    ''' Reads DiasDeCredito, turns it into text, then parses the text as an Integer. The result
    ''' stays 0 when ConectarBD fails.
    ''' </summary>
    Public Function fnObtenerDiasCredito(strClienteID As String) As Integer
        Dim strSql As String
        Dim MySqlParam As MySqlParameter
        Dim strResult As Integer

        strSql = "select DiasDeCredito as dato from clientes where ClienteID = @ClienteID"

        MySqlParam = New MySqlParameter("@ClienteID", strClienteID)

        If objSql.ConectarBD Then
            strResult = Integer.Parse(objSql.ConsultarUnDato(strSql, MySqlParam).ToString)
            objSql.CerrarBD()
        End If

        Return strResult

    End Function

    ''' <summary>
    ''' Returns PctjeDescuento as a Decimal. If the connection fails, the result is 0, which is the
    ''' same as a customer with no discount.
    ''' </summary>
    Public Function fnObtenerDescuentoCliente(strClienteID As String) As Decimal
        Dim strSql As String
        Dim MySqlParam As MySqlParameter
        Dim decResult As Decimal

        strSql = "select PctjeDescuento as dato from clientes where ClienteID = @ClienteID"

        MySqlParam = New MySqlParameter("@ClienteID", strClienteID)

        If objSql.ConectarBD Then

            decResult = Convert.ToDecimal(objSql.ConsultarUnDato(strSql, MySqlParam))

            objSql.CerrarBD()

        End If

        Return decResult

    End Function


    ''' <summary>
    ''' Adds up the rows that carry this ClienteID across six dependent tables and reports True if
    ''' the total is above zero. For example, 2 rows in AnticiposDeCtes plus 1 row in
    ''' DatosEnFacturaHdr and none elsewhere gives 3, so the result is True. A failed connection
    ''' leaves the total at 0 and returns False.
    ''' </summary>
    Public Function ClienteReferenciadoEnOtrasTablas(strClienteID As String) As Boolean
        Dim strSql As String
        Dim MySqlParam As MySqlParameter
        Dim intTotalRegReferen As Integer

        MySqlParam = New MySqlParameter("@ClienteID", strClienteID)

        If objSql.ConectarBD Then

            ' The same parameter object is passed to all six count queries, so all six are
            ' filtered by the same customer key.
            intTotalRegReferen = Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From AnticiposDeCtes Where ClienteID = @ClienteID", MySqlParam))

            intTotalRegReferen += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From AplicPagosHdr Where ClienteID = @ClienteID", MySqlParam))

            intTotalRegReferen += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From CorreosPorEnviar Where ClienteID = @ClienteID", MySqlParam))

            intTotalRegReferen += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From DatosEnFacturaHdr Where ClienteID = @ClienteID", MySqlParam))

            intTotalRegReferen += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From OrdenesDeServicioHdr Where ClienteID = @ClienteID", MySqlParam))

            intTotalRegReferen += Convert.ToInt32(objSql.ConsultarUnDato("Select Count(*) as Dato From ProgEnvCorreoACtesDet Where ClienteID = @ClienteID", MySqlParam))

            objSql.CerrarBD()

        End If

        Return (intTotalRegReferen > 0)

    End Function

    ''' <summary>
    ''' Has no As clause, so callers receive the e-mail text typed as Object. If the connection
    ''' fails, that value is an empty string.
    ''' </summary>
    Public Function ObtenerCuentaDeCorreoDeCLiente(strClienteID As String)

        Dim strSql As String
        Dim strResult As String
        Dim MySqlParam As MySqlParameter

        strSql = "Select Email as Dato From Clientes Where ClienteID = @ClienteID"

        strResult = ""

        MySqlParam = New MySqlParameter("@ClienteID", strClienteID)

        If objSql.ConectarBD Then

            strResult = objSql.ConsultarUnDato(strSql, MySqlParam).ToString

            objSql.CerrarBD()

        End If

        Return strResult

    End Function

End Module
