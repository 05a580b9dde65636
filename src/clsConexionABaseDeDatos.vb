' Wraps one MySqlConnection whose settings come either from the saved configuration or from the
' caller. Each query method builds a command on that connection with NuevoComando, runs it, then
' calls LiberarComando, which closes any reader, clears the parameters and disposes the command.
' The comando and reader fields are shared by all calls, so an object runs one query at a time.
' Errors are swallowed: callers get "", 0, False or an empty table instead of an exception. Reader
' and non-query calls need the connection opened first with ConectarBD.
Imports MySql.Data.MySqlClient
''' <summary>
''' Connection to the program's database. The constructor with no arguments takes the settings saved
''' by the connection dialog (ClsConfiguracionBDXML); the other one takes them as given.
''' </summary>
Public Class clsConexionABaseDeDatos
    Dim strServidor As String = ""
    Dim strPuerto As String = ""
    Dim strBase As String = ""
    Dim strUsuario As String = ""
    Dim strPass As String = ""
    Dim blnDeArchivoDeConfiguracion As Boolean
    Dim comando As MySqlCommand
    Dim conexion As MySqlConnection
    Dim reader As MySqlDataReader

    Public Sub New()
        conexion = New MySqlConnection
        ' True makes every getter and ConectarBD reload the saved settings through
        ' LeerConfiguracion.
        blnDeArchivoDeConfiguracion = True
    End Sub

    Public Sub New(strHost As String, strPort As String, strDataBase As String, strUser As String, strPassword As String)
        conexion = New MySqlConnection
        EstableceParametrosConexion(strHost, strPort, strDataBase, strUser, strPassword)
    End Sub

    Public Sub EstableceParametrosConexion(strHost As String, strPort As String, strDataBase As String, strUser As String, strPassword As String)
        ' Once explicit values are set, the saved settings are ignored from then on, even on an
        ' object built with the first constructor.
        blnDeArchivoDeConfiguracion = False
        strServidor = strHost
        strPuerto = strPort
        strBase = strDataBase
        strUsuario = strUser
        strPass = strPassword
    End Sub

    ''' <summary>
    ''' The saved settings are read again on each use, so an object made before the connection
    ''' dialog saved them takes them afterwards.
    ''' </summary>
    Private Sub LeerConfiguracion()
        Dim objConfiguracion As New ClsConfiguracionBDXML
        ' If the settings can't be read, the previous values stay, which start as empty strings.
        If blnDeArchivoDeConfiguracion AndAlso objConfiguracion.leerArchivoConfiguracion Then
            strServidor = objConfiguracion.Host
            strPuerto = objConfiguracion.Port
            strBase = objConfiguracion.DataBase
            strUsuario = objConfiguracion.User
            strPass = objConfiguracion.Password
        End If
    End Sub

    Public Function getServidor() As String
        LeerConfiguracion()
        Return strServidor
    End Function

    Public Function getUsuario() As String
        LeerConfiguracion()
        Return strUsuario
    End Function

    Public Function getPassword() As String
        LeerConfiguracion()
        Return strPass
    End Function

    Public Function getBaseDeDatos() As String
        LeerConfiguracion()
        Return strBase
    End Function

    Public ReadOnly Property Puerto As String
        Get
            LeerConfiguracion()
            Return strPuerto
        End Get
    End Property

    Public Function ConectarBD() As Boolean
        Try
            ' Returns True only when this call opened the connection; one already open, or a
            ' failed Open, gives False.
            If conexion.State = ConnectionState.Closed Then
                LeerConfiguracion()
                conexion.ConnectionString = "server=" & strServidor & ";" & "port=" & strPuerto & ";" & "database=" & strBase & ";" & "user=" & strUsuario & ";" & "password=" & strPass & ""
                conexion.Open()
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Public Sub CerrarBD()
        Try
            ' Close is attempted only when the state is Open, so calling this twice, or before
            ' connecting, does nothing.
            If conexion.State = ConnectionState.Open Then
                conexion.Close()
            End If
        Catch ex As Exception
            MsgBox("Error al cerrar la conexión")
        End Try
    End Sub

    Private Function NuevoComando(strConsulta As String, lstParametros As IEnumerable(Of MySqlParameter)) As MySqlCommand
        ' Replaces the shared comando field, so LiberarComando disposes whichever command was
        ' built last.
        comando = New MySqlCommand(strConsulta, conexion)
        If lstParametros IsNot Nothing Then
            For Each parametro As MySqlParameter In lstParametros
                comando.Parameters.Add(parametro)
            Next
        End If
        Return comando
    End Function

    ''' <summary>
    ''' Detaches the parameters so the callers can pass them again to another command.
    ''' </summary>
    Private Sub LiberarComando()
        ' reader is set only by the reader queries; after a fill or a non-query it is Nothing and
        ' only the command is released.
        If reader IsNot Nothing Then reader.Close()
        reader = Nothing
        comando.Parameters.Clear()
        comando.Dispose()
    End Sub

    Public Function ConsultarUnDato(strConsulta As String, Optional lstParametros As List(Of MySqlParameter) = Nothing) As String
        Dim strValor As String = ""
        Try
            reader = NuevoComando(strConsulta, lstParametros).ExecuteReader
            ' Each row overwrites strValor, so the last row's "dato" column wins; rows "A" then
            ' "B" return "B", and no rows return "". An error partway through keeps what was read
            ' before it.
            While reader.Read
                strValor = reader.GetString("dato")
            End While
        Catch ex As Exception
        End Try
        LiberarComando()
        Return strValor
    End Function

    Public Function ConsultarUnDato(strConsulta As String, parametro As MySqlParameter) As String
        ' Wraps the single parameter in a one-item list for the general overload.
        Return ConsultarUnDato(strConsulta, New List(Of MySqlParameter) From {parametro})
    End Function

    Public Function ConsultarUnDatoNumerico(strConsulta As String) As Double
        Dim dblValor As Double = 0
        Try
            reader = NuevoComando(strConsulta, Nothing).ExecuteReader
            While reader.Read
                ' Same rule as ConsultarUnDato: the last row wins, and no rows or an error return
                ' 0.
                dblValor = CDbl(reader("dato"))
            End While
        Catch ex As Exception
        End Try
        LiberarComando()
        Return dblValor
    End Function

    Public Function AgregarModifElimDatos(strQuery As String, Optional lstParametros As List(Of MySqlParameter) = Nothing) As Boolean
        Dim blnResultado As Boolean = False
        Try
            ' True only when at least one row is affected, so a statement matching no rows returns
            ' False just like an error.
            blnResultado = NuevoComando(strQuery, lstParametros).ExecuteNonQuery > 0
        Catch ex As Exception
        End Try
        LiberarComando()
        Return blnResultado
    End Function

    Public Function AgregarModifElimDatos(strQuery As String, parametro As MySqlParameter) As Boolean
        Return AgregarModifElimDatos(strQuery, New List(Of MySqlParameter) From {parametro})
    End Function

    ''' <summary>
    ''' On error the table comes back empty, never Nothing.
    ''' </summary>
    Public Function ObtenerDatos(strConsulta As String, Optional lstParametros As List(Of MySqlParameter) = Nothing) As DataTable
        Dim tablaDatos As DataTable = New DataTable
        Try
            ' Fill opens a closed connection itself and closes it again, so this works without
            ' ConectarBD.
            Dim adaptadoDatos As MySqlDataAdapter = New MySqlDataAdapter(NuevoComando(strConsulta, lstParametros))
            adaptadoDatos.Fill(tablaDatos)
        Catch ex As Exception
        End Try
        LiberarComando()
        Return tablaDatos
    End Function

    Public Function ObtenerDatos(strConsulta As String, parametro As MySqlParameter) As DataTable
        Return ObtenerDatos(strConsulta, New List(Of MySqlParameter) From {parametro})
    End Function

    ''' <summary>
    ''' Fills the table strNombreTabla of the data set with the query's rows and returns the same
    ''' data set.
    ''' </summary>
    Public Function SetDeDatos(strConsulta As String, strNombreTabla As String, dsDatos As DataSet) As DataSet
        Try
            Dim adaptadoDatos As MySqlDataAdapter = New MySqlDataAdapter(NuevoComando(strConsulta, Nothing))
            ' Rows are added to any already in the named table; a table not yet in the set is
            ' created with that name.
            adaptadoDatos.Fill(dsDatos, strNombreTabla)
        Catch ex As Exception
        End Try
        LiberarComando()
        Return dsDatos
    End Function

End Class
