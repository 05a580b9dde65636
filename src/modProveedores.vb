Module modProveedores
    ''' <summary>
    ''' Every routine in the module shares this one connection object, and each pairs its ConectarBD
    ''' with a CerrarBD so the object is closed between calls.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos
    ''' <summary>
    ''' AgregarProveedor and ActualizarProveedor both reuse this list and clear it first, so
    ''' parameters from an earlier call are not sent again. The query functions declare a local of
    ''' the same name that holds a single parameter and hides this list.
    ''' </summary>
    Dim ListaParametros As New List(Of MySql.Data.MySqlClient.MySqlParameter)

    ''' <summary>
    ''' Returns the single value produced by the database function SigNumDeProveedor(), or an empty
    ''' string when the connection cannot be opened; nothing is written here.
    ''' </summary>
    Public Function SigNumDeProveedor() As String
        Dim strProveedorID As String = ""
        If objSql.ConectarBD Then
            strProveedorID = objSql.ConsultarUnDato("Select SigNumDeProveedor() as Dato")
            objSql.CerrarBD()
        End If
        Return strProveedorID
    End Function


    Public Sub AgregarProveedor(ByRef objProveedor As clsProveedor)
        Dim strSQL As String = "Insert Into proveedores " &
                "(ProveedorID, Nombre, Email, RegContribuyente, Status, Contacto, Direccion1, Direccion2, Ciudad, Estado, CodigoPostal, Pais, Telefono1, Telefono2, PctjeDescuento, DiasDeCredito, LimiteDeCredito, CreditoDisponible, Comentarios) " &
                "Values (@ProveedorID, @Nombre, @Email, @RegContribuyente, @Status, @Contacto, @Direccion, @Direccion2, @Ciudad, @Estado, @CodigoPostal, @Pais, @Telefono, @Telefono2, @PctjeDecuento, @DiasCredito, @LimiteCredito, @CreditoDisponible, @Comentarios)"
        ' After clearing, the list holds exactly the 19 parameters that this insert names.
        ListaParametros.Clear()
        With objProveedor
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ProveedorID", .ProveedorID))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Nombre", .Nombre))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Email", .Email))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@RegContribuyente", .RegContribuyente))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Contacto", .Contacto))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Direccion", .Direccion))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Direccion2", .Direccion2))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Ciudad", .Ciudad))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Estado", .Estado))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@CodigoPostal", .CodigoPostal))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Pais", .Pais))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Telefono", .Telefono))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Telefono2", .Telefono2))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@PctjeDecuento", .PctjeDecuento))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@DiasCredito", .DiasCredito))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@LimiteCredito", .LimiteCredito))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@CreditoDisponible", .CreditoDisponible))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Comentarios", .Comentarios))
        End With
        ' If the connection fails, the insert is skipped and the caller gets no signal.
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, ListaParametros)
            objSql.CerrarBD()
        End If
    End Sub


    ''' <summary>
    ''' Overwrites every column except ProveedorID, which only picks the row in the Where clause, so
    ''' an unknown ID changes nothing. The statement uses the same placeholder names as
    ''' AgregarProveedor, so a column change must be made in both routines.
    ''' </summary>
    Public Sub ActualizarProveedor(ByRef objProveedor As clsProveedor)
        Dim strSQL As String = "Update proveedores Set " &
            " Nombre = @Nombre," &
            "Email = @Email," &
            "RegContribuyente = @RegContribuyente," &
            "Status = @Status," &
            "Contacto = @Contacto," &
            "Direccion1 = @Direccion," &
            "Direccion2 = @Direccion2," &
            "Ciudad = @Ciudad," &
            "Estado = @Estado," &
            "CodigoPostal = @CodigoPostal," &
            "Pais = @Pais," &
            "Telefono1 = @Telefono," &
            "Telefono2 = @Telefono2," &
            "PctjeDescuento = @PctjeDecuento," &
            "DiasDeCredito = @DiasCredito," &
            "LimiteDeCredito = @LimiteCredito," &
            "CreditoDisponible = @CreditoDisponible, " &
            "Comentarios = @Comentarios where ProveedorID = @ProveedorID"
        ListaParametros.Clear()
        With objProveedor
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Nombre", .Nombre))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Email", .Email))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@RegContribuyente", .RegContribuyente))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Status", .Status))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Contacto", .Contacto))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Direccion", .Direccion))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Direccion2", .Direccion2))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Ciudad", .Ciudad))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Estado", .Estado))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@CodigoPostal", .CodigoPostal))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Pais", .Pais))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Telefono", .Telefono))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Telefono2", .Telefono2))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@PctjeDecuento", .PctjeDecuento))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@DiasCredito", .DiasCredito))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@LimiteCredito", .LimiteCredito))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@CreditoDisponible", .CreditoDisponible))
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@Comentarios", .Comentarios))
            ' This value feeds only the Where clause, so this routine cannot change a supplier's
            ' key.
            ListaParametros.Add(New MySql.Data.MySqlClient.MySqlParameter("@ProveedorID", .ProveedorID))
        End With
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, ListaParametros)
            objSql.CerrarBD()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the row with the given key, and an unknown ID deletes nothing. The single parameter
    ''' is passed directly, leaving the shared list untouched.
    ''' </summary>
    Public Sub BorrarProveedor(ByVal strProveedorID As String)
        Dim strSQL As String = "Delete From proveedores where ProveedorID = @ProveedorID"
        Dim objParSelect As New MySql.Data.MySqlClient.MySqlParameter("@ProveedorID", strProveedorID)
        If objSql.ConectarBD Then
            objSql.AgregarModifElimDatos(strSQL, objParSelect)
            objSql.CerrarBD()
        End If
    End Sub


    ''' <summary>
    ''' Fills a new clsProveedor from the row whose ProveedorID matches. With no matching row, or no
    ''' connection, the object comes back with its default values. The Direccion1 and Telefono1
    ''' columns feed the Direccion and Telefono properties.
    ''' </summary>
    Friend Function ObtenerDatosDeProveedor(strProveedorID As String) As clsProveedor
        Dim objDatos As New DataTable
        Dim strSQL As String = "Select * From proveedores Where ProveedorID = @ProveedorID"
        ' Despite its name, this local holds one parameter and hides the module-level list, which
        ' stays unchanged.
        Dim ListaParametros As New MySql.Data.MySqlClient.MySqlParameter("@ProveedorID", strProveedorID)
        Dim objProveedor As New clsProveedor
        If objSql.ConectarBD Then
            objDatos = objSql.ObtenerDatos(strSQL, ListaParametros)
            objSql.CerrarBD()
        End If
        With objProveedor
            ' Text columns use ToString, so a NULL reads as an empty string. CDec throws on DBNull,
            ' so the numeric columns must hold a value.
            For Each objFila As DataRow In objDatos.Rows
                ' Each pass overwrites the same properties, so if several rows came back, the last
                ' row's values are kept. CStr throws on a DBNull key, unlike the ToString reads
                ' below.
                .ProveedorID = CStr(objFila("ProveedorID"))
                .Nombre = objFila("Nombre").ToString
                .Email = objFila("Email").ToString
                .RegContribuyente = objFila("RegContribuyente").ToString
                .Status = objFila("Status").ToString
                .Contacto = objFila("Contacto").ToString
                .Direccion = objFila("Direccion1").ToString
                .Direccion2 = objFila("Direccion2").ToString
                .Ciudad = objFila("Ciudad").ToString
                .Estado = objFila("Estado").ToString
                .CodigoPostal = objFila("CodigoPostal").ToString
                .Pais = objFila("Pais").ToString
                .Telefono = objFila("Telefono1").ToString
                .Telefono2 = objFila("Telefono2").ToString
                .PctjeDecuento = CDec(objFila("PctjeDescuento"))
                .DiasCredito = CDec(objFila("DiasDeCredito"))
                .LimiteCredito = CDec(objFila("LimiteDeCredito"))
                .CreditoDisponible = CDec(objFila("CreditoDisponible"))
                .Comentarios = objFila("Comentarios").ToString
            Next
        End With
        Return objProveedor
    End Function

    ''' <summary>
    ''' Counts the rows with this key. A count of 0, or a failed connection that leaves intResult at
    ''' 0, gives False; for example, one matching row gives 1 &gt; 0, so True.
    ''' </summary>
    Friend Function ExisteProveedor(strProveedorID As String) As Boolean
        Dim intResult As Integer
        Dim strSQL As String = "Select count(*) as Dato From proveedores Where ProveedorID = @ProveedorID"
        Dim ListaParametros As New MySql.Data.MySqlClient.MySqlParameter("@ProveedorID", strProveedorID)
        If objSql.ConectarBD Then
            intResult = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, ListaParametros))
            objSql.CerrarBD()
        End If
        If intResult > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the Nombre of the matching supplier as text, or an empty string when the connection
    ''' fails. What comes back for an unknown ID depends on ConsultarUnDato.
    ''' </summary>
    Public Function ObtenerNombreProveedor(ProvID As String) As String
        Dim nombreProveedor As String = ""
        Dim strSQL As String = "select Nombre as dato from proveedores where ProveedorID = @ProveedorID"
        Dim ListaParametros As New MySql.Data.MySqlClient.MySqlParameter("@ProveedorID", ProvID)
        If objSql.ConectarBD Then
            nombreProveedor = objSql.ConsultarUnDato(strSQL, ListaParametros).ToString
            objSql.CerrarBD()
        End If
        Return nombreProveedor
    End Function


    ''' <summary>
    ''' Reads DiasDeCredito through Convert.ToInt32 and returns 0 when the connection cannot be
    ''' opened.
    ''' </summary>
    Friend Function fnObtenerDiasCreditoDeProveedor(strProveedorID As String) As Integer
        Dim DiasCreditoProveedor As Integer = 0
        Dim strSQL As String = "select DiasDeCredito as dato from Proveedores where ProveedorID = @ProveedorID"
        Dim ListaParametros As New MySql.Data.MySqlClient.MySqlParameter("@ProveedorID", strProveedorID)
        If objSql.ConectarBD Then
            DiasCreditoProveedor = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, ListaParametros))
            objSql.CerrarBD()
        End If
        Return DiasCreditoProveedor
    End Function

    ''' <summary>
    ''' Reads PctjeDescuento through Convert.ToDecimal and returns 0D when the connection cannot be
    ''' opened; the stored value is returned as is, without scaling.
    ''' </summary>
    Friend Function fnObtenerDescuentoDeProveedor(strProveedorID As String) As Decimal
        Dim strSQL As String = "select PctjeDescuento as dato from Proveedores where ProveedorID = @ProveedorID"
        Dim ListaParametros As New MySql.Data.MySqlClient.MySqlParameter("@ProveedorID", strProveedorID)
        Dim PctDescuento As Decimal = 0D
        If objSql.ConectarBD Then
            PctDescuento = Convert.ToDecimal(objSql.ConsultarUnDato(strSQL, ListaParametros))
            objSql.CerrarBD()
        End If
        Return PctDescuento
    End Function

End Module
