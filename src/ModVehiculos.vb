' Handles reading and writing vehicle records. Each routine opens the connection held in the
' module-wide objSql, runs one parameterized statement, and closes the connection before
' returning. Inserts, updates and deletes target Vehiculos, and one check reads
' OrdenesDeServicioHdr. When ConectarBD fails, the write routines do nothing and the lookups
' return their starting values: an empty string, False, or a blank clsVehiculo.
Imports MySql.Data.MySqlClient

Module ModVehiculos
    ''' <summary>
    ''' One connection helper is shared by every routine here, so opening and closing it are paired
    ''' inside each call.
    ''' </summary>
    Dim objSql As New clsConexionABaseDeDatos

    Public Function SigNumDeVehiculo() As String
        Dim Dato As String = ""
        If objSql.ConectarBD Then
            ' The next vehicle number is computed by the database function SigNumDeVehiculo. The
            ' result is an empty string if the connection fails.
            Dato = objSql.ConsultarUnDato("Select SigNumDeVehiculo() as Dato")
            objSql.CerrarBD()
        End If
        Return Dato
    End Function

    Public Sub AgregarVehiculo(vehiculo As clsVehiculo)
        ' All eight columns are written, including SetupID and a VehiculoID supplied by the
        ' caller, for example one taken from SigNumDeVehiculo.
        Dim strQuery As String = "Insert Into Vehiculos (VehiculoID, Placas, MarcaID, ModeloID, Ano, Color, VIN, SetupID) " &
            "Values (@VehiculoID, @Placas, @MarcaID, @ModeloID, @Ano, @Color, @VIN, @SetupID)"

        Dim Parametros As New List(Of MySqlParameter) From {
        New MySqlParameter("@VehiculoID", vehiculo.VehiculoID),
        New MySqlParameter("@Placas", vehiculo.Placas),
        New MySqlParameter("@MarcaID", vehiculo.MarcaID),
        New MySqlParameter("@ModeloID", vehiculo.ModeloID),
        New MySqlParameter("@Ano", vehiculo.Ano),
        New MySqlParameter("@Color", vehiculo.Color),
        New MySqlParameter("@VIN", vehiculo.VIN),
        New MySqlParameter("@SetupID", vehiculo.SetupID)
    }

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strQuery, Parametros)
            objSql.CerrarBD()
        End If
    End Sub

    Public Sub ActualizarVehiculo(vehiculo As clsVehiculo)
        ' SetupID is left out of the update, so it keeps the value set at insert. An ID with no
        ' matching row changes nothing.
        Dim strQuery As String = "Update Vehiculos Set Placas = @Placas, MarcaID = @MarcaID, ModeloID = @ModeloID, " &
            "Ano = @Ano, Color = @Color, VIN = @VIN" &
            " where VehiculoID = @VehiculoID"

        Dim Parametros As New List(Of MySqlParameter) From {
        New MySqlParameter("@Placas", vehiculo.Placas),
        New MySqlParameter("@MarcaID", vehiculo.MarcaID),
        New MySqlParameter("@ModeloID", vehiculo.ModeloID),
        New MySqlParameter("@Ano", vehiculo.Ano),
        New MySqlParameter("@Color", vehiculo.Color),
        New MySqlParameter("@VIN", vehiculo.VIN),
        New MySqlParameter("@VehiculoID", vehiculo.VehiculoID)
    }

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strQuery, Parametros)
            objSql.CerrarBD()
        End If
    End Sub

    Public Sub BorrarVehiculo(stVehiculoID As String)
        ' The delete does not look at service orders itself; VehiculoReferenciadoEnOtrasTablas
        ' performs that check separately.
        Dim strQuery As String = "Delete From Vehiculos where VehiculoID = @VehiculoID"
        Dim Parametro As New MySqlParameter("@VehiculoID", stVehiculoID)

        If objSql.ConectarBD = True Then
            objSql.AgregarModifElimDatos(strQuery, Parametro)
            objSql.CerrarBD()
        End If
    End Sub

    Public Function ObtenerDatosDeVehiculo(strVehiculo As String) As clsVehiculo
        Dim strQuery As String = "Select * From Vehiculos Where VehiculoID = @VehiculoID"
        Dim Parametro As New MySqlParameter("@VehiculoID", strVehiculo)
        If objSql.ConectarBD = True Then
            Dim d As DataTable
            d = objSql.ObtenerDatos(strQuery, Parametro)
            objSql.CerrarBD()

            Dim objVehiculo As New clsVehiculo
            With objVehiculo
                ' If no row matches, the loop never runs and the returned object is blank. Because
                ' the filter is on VehiculoID, at most the last row read fills the object.
                For Each fila As DataRow In d.Rows
                    .VehiculoID = fila("VehiculoID")
                    .Placas = fila("Placas")
                    .MarcaID = fila("MarcaID")
                    .ModeloID = fila("ModeloID")
                    .Ano = fila("Ano")
                    .Color = fila("Color")
                    ' SetupID is not read back, so it stays at its default in the returned object.
                    .VIN = fila("VIN")
                Next
            End With

            Return objVehiculo
        Else
            Dim objVehiculo As New clsVehiculo
            Return objVehiculo
        End If
    End Function

    Public Function ExisteVehiculo(strVehiculoID As String) As Boolean
        Dim strSQL As String = "Select Count(VehiculoID) as Dato From Vehiculos Where VehiculoID = @VehiculoID"
        Dim Dato As Integer
        Dim Parametro As New MySqlParameter("@VehiculoID", strVehiculoID)

        If objSql.ConectarBD Then
            ' Dato stays 0 when the connection fails, so the function answers False instead of
            ' raising an error.
            Dato = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, Parametro))
            objSql.CerrarBD()
        End If
        Return Dato > 0
    End Function

    Public Function PlacasYaExisten(strPlacas As String) As Boolean
        ' The count covers every vehicle with these plates. For example, one existing row gives 1
        ' > 0, so the function returns True.
        Dim strSQL As String = "Select Count(*) as Dato From Vehiculos Where Placas = @Placas"
        Dim Dato As Integer
        Dim Parametro As New MySqlParameter("@Placas", strPlacas)

        If objSql.ConectarBD Then
            Dato = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, Parametro))
            objSql.CerrarBD()
        End If
        Return Dato > 0
    End Function

    Public Function VehiculoDePlacas(strPlacas As String) As String
        ' If the same plates appear on several vehicles, the ID returned is whichever row the
        ' query yields first.
        Dim strSQL As String = "Select VehiculoID as Dato From Vehiculos Where Placas = @Placas"
        Dim Parametro As New MySqlParameter("@Placas", strPlacas)
        Dim Dato As String = ""

        If objSql.ConectarBD Then
            Dato = objSql.ConsultarUnDato(strSQL, Parametro).ToString
            objSql.CerrarBD()
        End If
        Return Dato
    End Function

    Public Function VehiculoReferenciadoEnOtrasTablas(strVehiculoID As String) As Boolean
        ' Only service order headers are counted, so a vehicle counts as referenced when at least
        ' one order carries its ID.
        Dim strSQL As String = "Select Count(*) as Dato From OrdenesDeServicioHdr Where VehiculoID = @VehiculoID"
        Dim Dato As Integer
        Dim Parametro As New MySqlParameter("@VehiculoID", strVehiculoID)
        If objSql.ConectarBD Then
            Dato = Convert.ToInt32(objSql.ConsultarUnDato(strSQL, Parametro))
            objSql.CerrarBD()
        End If
        Return Dato > 0
    End Function
End Module
