' Wraps one MySqlConnection and one reused MySqlCommand for running text queries. Callers call
' ConectarBD first, then any of the query methods, then CerrarBD. Only ObtenerDatos can work on a
' closed connection, because its data adapter opens and closes the connection on its own. Every
' query method swallows exceptions and returns a default instead, so an empty string, zero, False
' or an empty table can mean either no data or a failure.
Imports MySql.Data.MySqlClient
''' <summary>
''' Connection to the remote licence database. Its server is the ServidorLicencias setting; database
''' and credentials are compile-time constants.
''' </summary>
Public Class clsMySQLRemoto
    'Definición de las constantes de conexxión a la BD
    ReadOnly strServidor As String = My.MySettings.Default.ServidorLicencias   'Servidor ubicado en la matriz
    Const strBase As String = "licenciasAdminStore"
    Const strUsuario As String = "dbuser"
    Const strPass As String = "PASSWORD_PLACEHOLDER"
    'Fin de las constantes
    Dim comando As MySqlCommand
    Dim conexion As MySqlConnection
    Dim reader As MySqlDataReader

    Public Sub New()
        comando = New MySqlCommand
        conexion = New MySqlConnection

    End Sub

    ''' <summary>
    ''' Returns True only when it opened a closed connection. A connection that is already open, or
    ''' any error while opening, gives False.
    ''' </summary>
    Public Function ConectarBD() As Boolean
        Try
            conexion.ConnectionString = "server=" & strServidor & ";" & "database=" & strBase & ";" & "user=" & strUsuario & ";" & "password=" & strPass & ""
            If conexion.State = ConnectionState.Closed Then
                conexion.Open()
                Return True

            End If
        Catch ex As Exception


        End Try
        Return False

    End Function
    Public Sub CerrarBD()
        Try
            If conexion.State = ConnectionState.Open Then
                conexion.Close()

            End If
        Catch ex As Exception
            MsgBox("Error al cerrar la conexión")

        End Try

    End Sub

    Public Function ConsultarUnDato(strConsulta As String) As String
        Dim strValor As String = ""
        Try
            comando.Connection = Me.conexion
            comando.CommandText = strConsulta
            reader = comando.ExecuteReader
            ' Reads every row and keeps the dato column of the last one, so a query that returns
            ' several rows yields the last row's value.
            While reader.Read
                strValor = reader.GetString("dato")

            End While
        Catch ex As Exception
        End Try
        If reader IsNot Nothing Then reader.Close()
        comando.Dispose()
        Return strValor

    End Function
    Public Function ConsultarUnDatoNumerico(strConsulta As String) As Double
        Dim dblValor As Integer = 0
        Try
            comando.Connection = Me.conexion
            comando.CommandText = strConsulta
            reader = comando.ExecuteReader
            While reader.Read
                ' CInt rounds halves to the even number, so 2.5 gives 2 and 3.5 gives 4. The
                ' Integer result is then widened to Double on return.
                dblValor = CInt(reader("dato"))

            End While
        Catch ex As Exception
        End Try
        If reader IsNot Nothing Then reader.Close()
        comando.Dispose()
        Return dblValor
    End Function
    Public Function AgregarModifElimDatos(strQuery As String) As Boolean
        Try
            comando.CommandText = strQuery
            comando.Connection = conexion
            ' True only when at least one row was affected; a statement that matches no rows
            ' returns False, the same as a failure.
            If comando.ExecuteNonQuery > 0 Then
                Return True

            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Public Function ObtenerDatos(strConsulta As String) As DataTable
        Dim tablaDatos As DataTable = New DataTable
        Try
            Dim adaptadoDatos As MySqlDataAdapter = New MySqlDataAdapter(strConsulta, Me.conexion)
            adaptadoDatos.Fill(tablaDatos)
        Catch ex As Exception
        End Try
        Return tablaDatos
    End Function


End Class
